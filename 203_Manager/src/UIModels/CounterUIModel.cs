/*
 * UI model for a LicenseCounter that exposes its ID and description. Each setter returns early
 * when the value is unchanged. Otherwise it writes to the data object and calls NotifyDataChanged,
 * which raises a property change and also notifies the application manager. Name shows the
 * description, or null when there is no data object.
 */
#region Directivas using

using System;

using Cyrinex.Expertis.Engine.SystemDataObjects;

using Manager.Models;

#endregion

namespace Manager.UIModels
{
    public class CounterUIModel : UIModelBase<LicenseCounter>
    {
        public CounterUIModel(LicenseCounter data) : base(data) { }
        public CounterUIModel() { }

        public Guid CounterId
        {
            get { return Data.CounterId; }
            set
            {
                // Without this check, assigning the same value would still report the data as
                // changed.
                if (Data.CounterId == value)
                    return;

                Data.CounterId = value;
                this.NotifyDataChanged(() => CounterId);
            }
        }
        
        public String CounterDesc
        {
            get { return Data.CounterDesc; }
            set
            {
                if (Data.CounterDesc == value)
                    return;

                Data.CounterDesc = value;
                this.NotifyDataChanged(() => CounterDesc);
            }
        }

        public override string Name
        {
            get
            {
                if (this.Data == null)
                    return null;

                return this.Data.CounterDesc;
            }
        }

    }
}
