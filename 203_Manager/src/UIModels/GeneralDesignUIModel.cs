/*
 * Wraps a ManagerLayout data object, which holds a layout ID, a name, grid and layout text, and a
 * program ID. Getters return Guid.Empty or empty text when Data is missing, and setters then do
 * nothing. A Layout change raises only OnPropertyChanged. SetLayoutChanged is a separate call that
 * forwards to AppManager.ForceSaveNotification.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;

namespace Manager.UIModels
{
    public class GeneralDesignUIModel : UIModelBase<ManagerLayout>
    {
        public GeneralDesignUIModel(ManagerLayout data) : base(data) { }

        public GeneralDesignUIModel() : base() { }

        public Guid LayoutID
        {
            get
            {
                if (Data != null)
                    return Data.IDLayout;
                else
                    return Guid.Empty;
            }
            set
            {
                if (Data == null)
                    return;
                
                // There is no equality check here, so any assignment made while Data is present is
                // written and notified.
                Data.IDLayout = value;
                NotifyDataChanged(() => LayoutID);
            }
        }

        public string Grid
        {
            get
            {
                if (Data != null)
                    return Data.Grid;
                else
                    return string.Empty;
            }
            set
            {
                if (Data == null)
                    return;

                Data.Grid = value;
                NotifyDataChanged(() => Grid);
            }

        }

        public string LayoutName
        {
            get
            {
                if (Data != null)
                    return Data.LayoutName;
                else
                    return string.Empty;
            }
            set
            {
                if (Data == null)
                    return;

                Data.LayoutName = value;
                NotifyDataChanged(() => LayoutName);
            }
        }

        public string Layout
        {
            get
            {
                if (Data != null)
                    return Data.Layout;
                else
                    return string.Empty;
            }
            set 
            {
                if (Data == null)
                    return;

                // Unlike the other setters, Layout writes only on a real change and uses
                // OnPropertyChanged instead of NotifyDataChanged.
                if (Data.Layout != value)
                {
                    Data.Layout = value;
                    OnPropertyChanged(() => Layout);
                }
            }
        }

        public Guid ProgramID
        {
            get 
            {
                if (Data != null)
                    return Data.IDPrograma;
                else
                    return Guid.Empty;
            }
            set
            {
                if (Data == null)
                    return;

                Data.IDPrograma = value;
                NotifyDataChanged(() => ProgramID);
                // ProgramDisplay is derived from IDPrograma, so it is announced after the ID
                // changes.
                this.OnPropertyChanged(() => ProgramDisplay);
            }
        }

        public string ProgramDisplay
        {
            get 
            {
                // Looks up the program with this IDPrograma on every get and returns its Caption.
                Program program = ModelRepository.GetModel<Program>(p => p.IDPrograma.Equals(Data.IDPrograma));
                return program.Caption;
            }
        }

        public override string Name
        {
            get
            {
                if (Data != null)
                    return Data.LayoutName;
                else
                    return string.Empty;
            }
        }

        public override void InitialiseNewData()
        {
            base.InitialiseNewData();
            // After the base initialisation, the layout gets a new random Guid, so each new layout
            // has its own ID.
            Data.IDLayout = Guid.NewGuid();
        }

        public void SetLayoutChanged()
        {
            // Changes no data itself and only calls AppManager.ForceSaveNotification, which the
            // Layout setter does not do.
            AppManager.ForceSaveNotification();
        }
    }
}
