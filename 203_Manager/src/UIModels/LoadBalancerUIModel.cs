/*
 * Wraps a LoadBalance so the UI can edit its Machine. Machine works even when Data is null: reads
 * give "", and writes are ignored. Name shows the machine, and the model is valid once Machine is
 * non-empty.
 */
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System.Linq.Expressions;
using Manager.Models;

namespace Manager.UIModels
{
    /// <summary>
    /// Represent a <see cref="LoadBalance"/> in the UI layer.
    /// </summary>
    public class LoadBalancerUIModel : UIModelBase<LoadBalance>
    {
        public LoadBalancerUIModel(LoadBalance data)
            : base(data)
        {
        }

        public LoadBalancerUIModel()
        {
        }

        public string Machine
        {
            get { return this.Data == null ? string.Empty : this.Data.Machine; }
            set
            {
                // Writes are dropped while no object is wrapped, and an equal value raises no
                // notification.
                if (this.Data == null || this.Data.Machine == value)
                    return;
                this.Data.Machine = value;
                base.NotifyDataChanged(() => Machine);
            }
        }

        public override string Name
        {
            get { return this.Data == null ? null : this.Data.Machine; }
        }

        public override bool IsValid
        {
            get { return !string.IsNullOrEmpty(this.Machine); }
        }
    }
}
