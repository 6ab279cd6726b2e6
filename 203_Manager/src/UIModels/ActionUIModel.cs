/*
 * Presents an Action record for editing. Each setter skips an unchanged value, writes to Data and
 * raises a data-change notification for itself. It also raises a property-change notification for
 * any display property derived from it. Display properties such as AssemblyDisplay and
 * ClassDisplay are recomputed from the stored strings on every read. Apart from Name, members read
 * Data without a null check, so Data must be set before they are used.
 */
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System;
using System.Windows.Media.Imaging;

namespace Manager.UIModels
{
    public class ActionUIModel : UIModelBase<Cyrinex.Expertis.Engine.SystemDataObjects.Action>
    {
        public ActionUIModel(Cyrinex.Expertis.Engine.SystemDataObjects.Action data)
            : base(data)
        {
        }

        public ActionUIModel()
        {

        }

        public Guid ActionID
        { 
            get { return Data.IDAction; }
        }

        public string Assembly
        {
            get { return Data.Assembly; }
            set
            {
                if (Data.Assembly == value)
                    return;
                Data.Assembly = value;
                // Setting Assembly clears Class through the Class setter, so a class picked for
                // the old assembly does not stay paired with the new one. When Class held a value,
                // this also raises the Class and ClassDisplay notifications.
                Class = null;
                NotifyDataChanged(() => Assembly);
                OnPropertyChanged(() => AssemblyDisplay);
            }
        }

        public string Class
        {
            get { return Data.Class; }
            set
            {
                if (Data.Class == value)
                    return;
                Data.Class = value;
                NotifyDataChanged(() => Class);
                OnPropertyChanged(() => ClassDisplay);
            }
        }

        public string Image
        {
            get { return Data.Imagen; }
            set
            {
                if (Data.Imagen == value)
                    return;
                Data.Imagen = value;
                NotifyDataChanged(() => Image);
                OnPropertyChanged(() => ImageDisplay);
            }
        }

        public string ActionDisplay
        {
            get { return Data.DescAction; }
            set
            {
                if (Data.DescAction == value)
                    return;
                Data.DescAction = value;
                NotifyDataChanged(() => ActionDisplay);
            }
        }

        public BitmapImage ImageDisplay
        {
            get { return Util.GetImage(Image); }
        }

        public string AssemblyDisplay
        {
            get { if (!string.IsNullOrEmpty(Assembly))
                return Assembly.Split(',')[0];
                return null;
            }
        }

        public string ClassDisplay
        {
            get 
            {
                if (string.IsNullOrEmpty(Class))
                    return null;
                // Keeps the last dot-separated segment, so "Shop.Core.Orders" displays as "Orders"
                // and a name without dots shows unchanged.
                string[] parts = Class.Split('.');
                return parts[parts.Length-1];
            }
        }

        public int ActionProgramType
        {
            get { return Data.ActionProgramType; }
            set
            {
                if (Data.ActionProgramType == value)
                    return;
                Data.ActionProgramType = value;
                NotifyDataChanged(() => ActionProgramType);
                OnPropertyChanged(() => ActionProgramTypeDisplay);
            }
        }

        public string ActionProgramTypeDisplay
        {
            get 
            {
                // Turns the stored number into the translated name of the matching
                // AssociateActionTo entry on each read.
                return EnumerateHelper.GetEnum<AssociateActionTo>(Data.ActionProgramType).TranslatedName;
            }
        }

        public int GroupIndex
        {
            get { return Data.GroupIndex; }
            set
            {
                if (Data.GroupIndex == value)
                    return;
                Data.GroupIndex = value;
                NotifyDataChanged(() => GroupIndex);
            }
        }

        public int OrderInGroup
        {
            get { return Data.OrderInGroup; }
            set
            {
                if (Data.OrderInGroup == value)
                    return;
                Data.OrderInGroup = value;
                NotifyDataChanged(() => OrderInGroup);
            }
        }

        public override string Name
        {
            get { return Data == null ? null : Data.DescAction; }
        }

        public override void InitialiseNewData()
        {
            base.InitialiseNewData();
            // The fresh Guid is assigned after the base initialisation, so each new action starts
            // with its own id.
            Data.IDAction = Guid.NewGuid();
        }

        public override bool IsValid
        {
            // A record is valid only once it has a description, an assembly and a class. Because
            // changing Assembly clears Class, the record stays invalid until a class is chosen
            // again.
            get { return !string.IsNullOrEmpty(ActionDisplay)
                && !string.IsNullOrEmpty(Assembly)
                && !string.IsNullOrEmpty(Class);
            }
        }
    }
}
