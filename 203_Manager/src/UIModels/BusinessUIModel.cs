/*
 * Wraps a Business record whose only edited field is Assembly. The assembly text also serves as
 * Name, and the record is valid only when that text is non-empty. The setter skips an unchanged
 * value and otherwise writes it and raises the notification.
 */
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.UIModels
{
    public class BusinessUIModel: UIModelBase<Business>
    {
        public BusinessUIModel(Cyrinex.Expertis.Engine.SystemDataObjects.Business data)
            : base(data)
        {
        }

        public BusinessUIModel()
            : base()
        {
            
        }

        public string Assembly
        {
            get { return Data.Assembly; }
            set
            {
                if (Data.Assembly == value)
                    return;
                Data.Assembly = value;
                NotifyDataChanged(() => Assembly);
            }
        }

        public override string Name
        {
            get { return Data == null ? null : Data.Assembly; }
        }

        public override bool IsValid
        {
            get
            {
                return !string.IsNullOrEmpty(Assembly);
            }
        }
    }
}
