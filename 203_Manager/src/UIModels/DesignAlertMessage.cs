/*
 * Holds an alert message: a template string that notifies on change, plus the tables the message
 * draws on.
 */
using System.Collections.ObjectModel;
using System.Linq.Expressions;
using Manager.util;
using Cyrinex.Expertis.Engine;

namespace Manager.UIModels
{
    public class DesignAlertMessage : NotificationObject
    {
        public DesignAlertMessage()
        {
            // Created here, so Tables is never null after construction, and the private setter
            // keeps other classes from replacing the list.
            this.Tables = new ObservableCollection<DesignAlertTable>();
        }

        public ObservableCollection<DesignAlertTable> Tables { get; private set; }
        private string _template;

        public string Template
        {
            get { return _template; }
            set
            {
                _template = value;
                OnPropertyChanged(() => this.Template);
            }
        }
    }
}
