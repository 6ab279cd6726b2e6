/*
 * Holds the data for one workspace entry. Each instance receives a new random Guid as its identity
 * when constructed, which callers can replace through the public setter.
 */
using System;
using Manager.ViewModels;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.DataObjects;
using System.Windows.Media;
using Manager.UIModels;
using Cyrinex.Expertis.Engine.UI;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.Models
{
    public class WorkspaceItemModel
    {
        public WorkspaceItemModel()
        {
            this.Id = Guid.NewGuid();
        }

        public Guid Id
        {
            get;
            set;
        }

        public ViewModelBase ViewModel
        {
            get;
            set;
        }

        public string DisplayName
        {
            get;
            set;
        }

        public ImageSource Image
        {
            get;
            set;
        }

        public Type ModelType
        {
            get;
            set;
        }

        public int NavPanelIndex
        {
            get;
            set;
        }

        /// <summary>
        /// Typed as object, so no filter shape is enforced here.
        /// </summary>
        public object Filter
        {
            get;
            set;
        }

        public override string ToString()
        {
            // List controls that show items through ToString display the caption. The result is
            // null until DisplayName is set.
            return DisplayName;
        }

        public BasicCommand ExecuteCommand
        {
            get;
            set;
        }
    }
}
