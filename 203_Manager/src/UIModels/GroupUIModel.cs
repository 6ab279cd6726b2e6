/*
 * Wraps a Group record for editing in the UI: each setter writes through to the record and raises
 * NotifyDataChanged, and setters that feed a display string also raise OnPropertyChanged for that
 * display so bound views re-read it. The enterprise, menu and counter names are looked up through
 * ModelRepository on every read, not cached, so they reflect whatever the repository holds at that
 * moment. InitialiseNewData gives a new group its own Guid. A group counts as valid once its
 * description is non-empty.
 */
using System;
using System.Linq.Expressions;

using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;

namespace Manager.UIModels
{
    public class GroupUIModel : UIModelBase<Group>
    {
        #region Constructors

        public GroupUIModel(Group data)
            : base(data)
        {
        }

        public GroupUIModel()
            : base()
        {
        }

        #endregion

        #region Properties

        public Guid GroupID
        {
            get
            {
                return Data.IDGrupo;
            }
            set
            {
                this.Data.IDGrupo = value;
                this.NotifyDataChanged(() => GroupID);
            }
        }

        public Guid EnterpriseID
        {
            get
            {
                return Data.IDEmpresa;
            }
            set
            {
                if (Data.IDEmpresa == value)
                    return;

                this.Data.IDEmpresa = value;
                this.NotifyDataChanged(() => EnterpriseID);
                // EnterpriseDisplay is derived from IDEmpresa rather than stored, so it gets its
                // own change event here; without it a bound enterprise name would keep showing the
                // old enterprise.
                this.OnPropertyChanged(() => EnterpriseDisplay);
            }
        }

        public Guid? MenuID
        {
            get
            {
                return Data.IDMenu;
            }
            set
            {
                if (Data.IDMenu == value)
                    return;

                this.Data.IDMenu = value;
                this.NotifyDataChanged(() => MenuID);
                // MenuDisplay depends on IDMenu, so its binding is refreshed alongside the id.
                this.OnPropertyChanged(() => MenuDisplay);
            }
        }

        public string GroupDisplay
        {
            get
            {
                return this.Data.DescGrupo;
            }
            set
            {
                if (Data.DescGrupo == value)
                    return;

                this.Data.DescGrupo = value;
                this.NotifyDataChanged(() => GroupDisplay);
            }
        }

        public string EnterpriseDisplay
        {
            get
            {
                // Looks up the enterprise each time the property is read. If no enterprise
                // matches, the display is null.
                Enterprise empresa = ModelRepository.GetModel<Enterprise>(delegate(Enterprise e)
                {
                    return e.IDEmpresa.Equals(Data.IDEmpresa);
                });

                return empresa != null ? empresa.DescEmpresa : null;
            }
        }

        public bool Admin
        {
            get
            {
                return this.Data.Admin;
            }
            set
            {
                if (this.Data.Admin == value)
                    return;

                this.Data.Admin = value;
                this.NotifyDataChanged(() => Admin);
            }
        }

        public string MenuDisplay
        {
            get
            {
                // A group without a menu returns null straight away and never queries the
                // repository.
                if (!Data.IDMenu.HasValue)
                    return null;

                MenuItem men = ModelRepository.GetModel<MenuItem>(delegate(MenuItem m)
                {
                    // The predicate compares each menu item's id with the group's current menu id,
                    // and the description comes from whatever item GetModel returns for it.
                    return m.MenuItemID.Equals(Data.IDMenu);
                });

                return men != null ? men.MenuItemDesc : null;
            }
        }

        public Guid? CounterID
        {
            get
            {
                return Data.CounterID;
            }
            set
            {
                this.Data.CounterID = value;
                this.NotifyDataChanged(() => CounterID);
                // CounterDisplay depends on CounterID, so it is refreshed with every assignment
                // here.
                this.OnPropertyChanged(() => CounterDisplay);
            }
        }

        public string CounterDisplay
        {
            get
            {
                if (!Data.CounterID.HasValue)
                    return null;

                LicenseCounter men = ModelRepository.GetModel<LicenseCounter>(delegate(LicenseCounter c)
                {
                    // Value is read only after the HasValue check above, so it cannot throw at
                    // this point.
                    return c.CounterId.Equals(Data.CounterID.Value);
                });

                // A counter that is not found gives null rather than a failed read, like the
                // enterprise and menu lookups.
                if (men != null)
                    return men.CounterDesc;
                else
                    return null;
            }
        }

        #endregion

        #region Overrides

        public override string Name
        {
            // Name reads DescGrupo like GroupDisplay, but tolerates a null Data and returns null
            // instead of dereferencing it.
            get { return this.Data == null ? null : Data.DescGrupo; }
        }

        #endregion

        #region Public methods

        public override void InitialiseNewData()
        {
            base.InitialiseNewData();
            // The id is set after base.InitialiseNewData, so it lands on the Data that call leaves
            // in place.
            this.Data.IDGrupo = Guid.NewGuid();
        }

        #endregion

        #region IValidatable Members

        public override bool IsValid
        {
            // Only the description is required; null and empty both fail, while enterprise, menu,
            // counter and Admin are not checked.
            get { return !string.IsNullOrEmpty(this.GroupDisplay); }
        }

        #endregion
    }
}
