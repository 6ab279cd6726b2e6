/*
 * Wraps a UserDb so the UI can edit a user's database, group and menu. Group and menu are exposed
 * as object, so the sentinel Nothing.Value can stand for "none" in bound lists. The local copies
 * _groupID and _menuID track the chosen values, and their setters keep Data.IDGrupo and
 * Data.IDMenu in step. The display properties look up the related descriptions in ModelRepository
 * on each read.
 */
using System;
using System.Linq.Expressions;
using Manager.util;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;

namespace Manager.UIModels
{
    /// <summary>
    /// Represent a <see cref="UserDb"/> in the UI layer.
    /// </summary>
    public class UserDBUIModel : UIModelBase<UserDb>
    {
        /// <summary>
        /// Local copy of the group choice; null means no group. The parameterless constructor
        /// leaves this and _menuID null.
        /// </summary>
        private object _groupID;
        private Guid? _menuID;

        public UserDBUIModel(UserDb data)
            : base(data)
        {
            // Seeds the local copies from Data, so the getters report the stored group and menu
            // straight away.
            this._groupID = Data.IDGrupo;
            this._menuID = Data.IDMenu;
        }

        public UserDBUIModel()
        {
        }

        public Guid UserID
        {
            get { return this.Data.IdUsuario; }
            set
            {
                if (this.Data.IdUsuario == value) return;
                this.Data.IdUsuario = value;
                NotifyDataChanged(() => UserID);
            }
        }

        public Guid DatabaseID
        {
            get { return this.Data.IDBaseDatos; }
            set
            {
                if (this.Data.IDBaseDatos == value) return;
                this.Data.IDBaseDatos = value;

                NotifyDataChanged(() => DatabaseID);
                OnPropertyChanged(() => DatabaseDisplay);
            }
        }

        public object GroupID
        {
            // Returns the sentinel when no group is set, otherwise the id as text; a Guid that was
            // set comes back as a string.
            get { return (this._groupID == null) ? (object)Nothing.Value : this._groupID.ToString(); }
            set
            {
                // A null value is ignored, so clearing requires the Nothing.Value sentinel, which
                // is matched by reference.
                if (value == null) return;

                if (value == (object)Nothing.Value)
                {
                    if (this._groupID == null) return;
                    this._groupID = null;
                    this.Data.IDGrupo = null;
                }
                else
                {
                    // Values are compared by their string form, so a Guid and its text count as
                    // the same group. A value whose ToString is not a Guid makes the Guid
                    // constructor throw.
                    if (this._groupID != null && this._groupID.ToString().Equals(value.ToString())) return;
                    this._groupID = value;

                    string interText = value.ToString();
                    this.Data.IDGrupo = new Guid(interText);
                }
                NotifyDataChanged(() => GroupID);
                OnPropertyChanged(() => GroupDisplay);
            }
        }

        public object MenuID
        {
            // Returns the boxed Guid when a menu is set, otherwise the sentinel.
            get { return this._menuID.HasValue ? (object)this._menuID : Nothing.Value; }
            set
            {
                if (value == null) return;

                if (value == (object)Nothing.Value)
                {
                    if (!this._menuID.HasValue) return;
                    this._menuID = null;

                    this.Data.IDMenu = null;
                }
                else
                {
                    // Equals is made against the boxed argument, so only a Guid matches. Unlike
                    // GroupID, a string value fails the cast below.
                    if (this._menuID != null && this._menuID.Equals(value)) return;

                    this._menuID = (Guid)value;
                    this.Data.IDMenu = this._menuID;
                }

                NotifyDataChanged(() => MenuID);
                OnPropertyChanged(() => MenuDisplay);
            }
        }

        public string DatabaseDisplay
        {
            get
            {
                // The database with this id must exist, because its description is read without a
                // null check.
                DataBase db = ModelRepository.GetModel<DataBase>(d => d.IDBasedatos.Equals(this.Data.IDBaseDatos));
                return db.DescBaseDatos;
            }
        }

        public string GroupDisplay
        {
            get
            {
                if (this.GroupID == null)
                {
                    return null;
                }

                // The sentinel gives an empty string; otherwise the group is looked up by
                // Data.IDGrupo, not by the string form.
                if (this.GroupID.Equals(Nothing.Value))
                {
                    return string.Empty;
                }

                Group group = ModelRepository.GetModel<Group>(g => g.IDGrupo.Equals(this.Data.IDGrupo));
                return group.DescGrupo;
            }
        }

        public string MenuDisplay
        {
            get
            {
                // A null menu id gives null; otherwise the menu item must exist, because its
                // description is read directly.
                return this.Data.IDMenu == null ? null : ModelRepository.GetModel<MenuItem>(m => m.MenuItemID.Equals(this.Data.IDMenu)).MenuItemDesc;
            }
        }

        public override string Name
        {
            // Shows the database description, so each read queries the repository.
            get { return this.Data == null ? null : this.DatabaseDisplay; }
        }
    }
}
