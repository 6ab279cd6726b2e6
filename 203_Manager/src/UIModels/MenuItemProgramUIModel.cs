/*
 * Represents one program entry inside a menu: its menu item, parent menu item, program, order and
 * hidden flag. All of these are stored in the wrapped MenuItemProgram, and the setters notify only
 * on a real change. An empty program id marks the entry as a separator. The Guid, int and bool
 * getters read Data without a null check. Depth, IsDesignable, IsHideable and HideButtonVisibility
 * are UI-only state kept in this object's own fields.
 */
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System.Linq.Expressions;
using Manager.Models;
using System.Windows;
using System;

namespace Manager.UIModels
{
    public class MenuItemProgramUIModel : UIModelBase<MenuItemProgram>
    {
        public MenuItemProgramUIModel(MenuItemProgram data)
            : base(data)
        {
        }

        public MenuItemProgramUIModel()
        {
        }

        public override string Name
        {
            get
            {
                // This check must come first, because ProgramID reads Data without a null check.
                if (Data == null)
                    return null;

                // Separator
                if (this.ProgramID.Equals(Guid.Empty))
                    return "-";

                // Looks up the program caption on each read. A program that is not found
                // yields null.
                var program = ModelRepository.GetModel<Program>(pr => pr.IDPrograma.Equals(this.ProgramID));
                return program == null ? null : program.Caption;
            }
        }

        public Guid MenuItemID
        {
            get { return Data.MenuItemID; }
            set
            {
                if (Data.MenuItemID == value) return;
                Data.MenuItemID = value;
                NotifyDataChanged(() => MenuItemID);
            }
        }

        public Guid MainMenuItemID
        {
            get { return Data.MainMenuItemID; }
            set
            {
                if (Data.MainMenuItemID == value) return;
                Data.MainMenuItemID = value;
                NotifyDataChanged(() => MainMenuItemID);
            }
        }

        public Guid ProgramID
        {
            get { return Data.ProgramID; }
            set
            {
                if (Data.ProgramID == value) return;
                Data.ProgramID = value;
                NotifyDataChanged(() => ProgramID);
            }
        }

        public int Order
        {
            get { return Data.Order; }
            set
            {
                if (Data.Order == value) return;
                Data.Order = value;
                NotifyDataChanged(() => Order);
            }
        }

        public bool Hide
        {
            get { return Data.Hide; }
            set
            {
                if (Data.Hide == value) return;
                Data.Hide = value;
                NotifyDataChanged(() => Hide);
            }
        }

        private bool _isDesignable;

        /// <summary>
        /// Setting this raises no notification of its own.
        /// </summary>
        public bool IsDesignable
        {
            get { return _isDesignable; }
            set 
            { 
                _isDesignable = value;
                // Setting IsDesignable to true forces IsHideable to false, which notifies; setting
                // it to false leaves IsHideable unchanged.
                if (value) 
                    this.IsHideable = false;
            }
        }

        /// <summary>
        /// Uses the same Guid.Empty test as Name's separator case.
        /// </summary>
        public bool IsSeparator
        {
            get { return this.ProgramID.Equals(Guid.Empty); }
        }
        /// <summary>
        /// Plain state with no notification.
        /// </summary>
        public int Depth { get; set; }

        private bool _isHideable;

        public bool IsHideable
        {
            get { return _isHideable; }
            set 
            { 
                _isHideable = value;
                // Uses a string name rather than an expression, so renaming the property means
                // editing this string too.
                this.OnPropertyChanged("IsHideable");
            }
        }

        private Visibility _hideButonVisibility;

        public Visibility HideButtonVisibility
        {
            get { return _hideButonVisibility; }
            set 
            { 
                _hideButonVisibility = value;
                this.OnPropertyChanged("HideButtonVisibility");
            }
        }
    }
}
