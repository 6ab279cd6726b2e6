/*
 * Presents an Enterprise record for editing. Each setter compares with the stored value and
 * returns early when they are equal. Otherwise it writes to Data and raises a data-change
 * notification. MenuID also raises one for MenuDescription, which is looked up from the repository
 * on every read. A new record gets a fresh id in InitialiseNewData, and IsValid requires only the
 * description.
 */
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System;
using System.Linq;

namespace Manager.UIModels
{
    internal class EnterpriseUIModel: UIModelBase<Enterprise>
    {
        public EnterpriseUIModel(Enterprise data)
            : base(data)
        { }

        public EnterpriseUIModel()
            : base()
        {

        }

        /// <summary>
        /// Unlike the database model's id, this id is settable, and a change raises a notification
        /// like any other field.
        /// </summary>
        public Guid EnterpriseID
        {
            get { return Data.IDEmpresa; }
            set
            {
                if (Data.IDEmpresa == value)
                    return;
                Data.IDEmpresa = value;
                NotifyDataChanged(() => EnterpriseID);
            }
        }

        public string EnterpriseDescription
        {
            get { return Data.DescEmpresa; }
            set
            {
                if (Data.DescEmpresa == value)
                    return;
                Data.DescEmpresa = value;
                NotifyDataChanged(() => EnterpriseDescription);
            }
        }

        public Boolean IsAdmin
        {
            get
            {
                return Data.Admin;
            }
            set
            {
                if (value == Data.Admin)
                    return;
                Data.Admin = value;
                NotifyDataChanged(() => IsAdmin);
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
                if (value == Data.IDMenu)
                    return;
                Data.IDMenu = value;
                NotifyDataChanged(() => MenuID);
                OnPropertyChanged(() => MenuDescription);
            }
        }

        public string CIF
        {
            get
            {
                return Data.CIF;
            }
            set
            {
                if (value == Data.CIF)
                    return;
                Data.CIF = value;
                NotifyDataChanged(() => CIF);
            }
        }

        /// <summary>
        /// All four dates are nullable. Assigning null over null counts as no change, because the
        /// lifted == operator returns true for two nulls.
        /// </summary>
        public DateTime? RegistrationDate
        {
            get
            {
                return Data.RegistrationDate;
            }
            set
            {
                if (value == Data.RegistrationDate)
                    return;
                Data.RegistrationDate = value;
                NotifyDataChanged(() => RegistrationDate);
            }
        }

        public DateTime? TrialExpirationDate
        {
            get
            {
                return Data.TrialExpirationDate;
            }
            set
            {
                if (value == Data.TrialExpirationDate)
                    return;
                Data.TrialExpirationDate = value;
                NotifyDataChanged(() => TrialExpirationDate);
            }
        }

        public DateTime? ContractDate
        {
            get
            {
                return Data.ContractDate;
            }
            set
            {
                if (value == Data.ContractDate)
                    return;
                Data.ContractDate = value;
                NotifyDataChanged(() => ContractDate);
            }
        }

        public DateTime? ExpirationDate
        {
            get
            {
                return Data.ExpirationDate;
            }
            set
            {
                if (value == Data.ExpirationDate)
                    return;
                Data.ExpirationDate = value;
                NotifyDataChanged(() => ExpirationDate);
            }
        }

        public override string Name
        {
            get { return Data == null ? null : Data.DescEmpresa; }
        }

        public override void InitialiseNewData()
        {
            base.InitialiseNewData();
            // Assigning the Guid after the base initialisation gives each new enterprise its own
            // id.
            Data.IDEmpresa = Guid.NewGuid();
        }

        public string MenuDescription
        {
            get
            {
                // Keeps only menu items of type 0 whose id matches MenuID, then takes the first
                // description. When nothing matches, FirstOrDefault yields null.
                var menuItem = (from m in Models.ModelRepository.GetList<MenuItem>(m => m.Type.Equals(0) && m.MenuItemID.Equals(MenuID))
                                select m.MenuItemDesc).FirstOrDefault();
                return menuItem;
            }
        }

        public override bool IsValid
        {
            // Only the description is required. CIF and all the dates may stay empty.
            get { return !string.IsNullOrEmpty(EnterpriseDescription); }
        }
    }
}
