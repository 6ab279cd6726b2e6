/*
 * Wraps a MenuItem for the UI. Its setters compare, write to Data and notify only on a real
 * change. It adds computed members on top: an Image loaded from ImagePath, a DisplayName built
 * from the descriptions and the base item, and MenuItemType, which is Type viewed as the
 * MenuItemTypes enum. Name is DisplayName, so reading it can query the repository.
 */
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System.Linq.Expressions;
using Manager.Models;
using System.Windows.Media.Imaging;

namespace Manager.UIModels
{
    public class MenuItemUIModel : UIModelBase<MenuItem>
    {

        public MenuItemUIModel(MenuItem menuItem)
            : base(menuItem)
        {
        }

        public MenuItemUIModel()
        {
        }

        public System.Guid MenuItemID
        {
            get { return Data.MenuItemID; }
            set
            {
                if (value == Data.MenuItemID) return;
                Data.MenuItemID = value;

                NotifyDataChanged(() => MenuItemID);
            }
        }

        public string MenuItemDesc
        {
            get { return Data.MenuItemDesc; }
            set
            {
                if (value == Data.MenuItemDesc) return;
                Data.MenuItemDesc = value;

                NotifyDataChanged(() => MenuItemDesc);
            }
        }

        public System.Guid? BaseMenuItemId
        {
            get { return Data.BaseMenuItemId; }
            set
            {
                // Nullable Equals treats null and null as equal, so clearing an already empty base
                // id returns early.
                if (value.Equals(Data.BaseMenuItemId)) return;
                Data.BaseMenuItemId = value;
                NotifyDataChanged(() => BaseMenuItemId);
            }
        }


        public int Type
        {
            get { return Data.Type; }
            set
            {
                if (value == Data.Type) return;
                Data.Type = value;
                NotifyDataChanged(() => Type);
            }
        }


        public string ImagePath
        {
            get
            {
                return Data.Image;
            }
            set
            {
                // Only a non-null equal value returns early, so assigning null writes and notifies
                // even when Image is already null.
                if (value != null && value.Equals(Data.Image)) return;
                Data.Image = value;

                NotifyDataChanged(() => ImagePath);
            }
        }

        public string DesignDescription
        {
            get
            {
                return Data.DesignDescription;
            }
            set
            {
                // A null value is compared like any other value.
                if (string.Equals(value, Data.DesignDescription)) return;

                Data.DesignDescription = value;
                NotifyDataChanged(() => DesignDescription);
            }
        }

        public BitmapImage Image
        {
            get
            {
                // A missing path gives null without calling Util.GetImage; an empty path is still
                // passed on.
                if (ImagePath == null)
                    return null;
                return Util.GetImage(ImagePath);
            }
        }

        public string DisplayName
        {
            get
            {
                // For example, with MenuItemDesc "Sales": DesignDescription "Custom" gives
                // "Sales(Custom)", "Sales" gives "Sales", and empty or null gives "Sales".
                string name = (!string.IsNullOrEmpty(this.DesignDescription))?
                    (MenuItemDesc.Equals(DesignDescription)?DesignDescription: MenuItemDesc + '(' + DesignDescription + ')'):
                    MenuItemDesc;

                // With a base id, " > " and the base item's description are appended, for example
                // "Sales(Custom) > Main". That base item must exist in the repository, because its
                // description is read without a null check.
                string basePart = (BaseMenuItemId.HasValue) ? " > " +
                    ModelRepository.GetModel<MenuItem>(menuItem => menuItem.MenuItemID.Equals(BaseMenuItemId)).MenuItemDesc :
                    string.Empty;
                return name + basePart;
            }
        }

        public MenuItemTypes MenuItemType
        {
            // A plain cast, so an int with no matching enum member still converts.
            get { return (MenuItemTypes)Data.Type; }
            set
            {
                if (Data.Type == (int)value) return;
                Data.Type = (int)value;
                // Type shares the same backing value, so it is notified as well.
                NotifyDataChanged(() => MenuItemType);
                NotifyDataChanged(() => Type);
            }
        }

        public override string Name
        {
            get
            {
                // Data is checked here because DisplayName reads Data through its properties.
                return Data == null ? null : this.DisplayName;
            }
        }
    }
}
