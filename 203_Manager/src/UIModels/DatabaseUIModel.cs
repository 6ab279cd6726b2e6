/*
 * Presents a DataBase record for editing. Each setter returns early on an unchanged value, writes
 * to Data and raises a data-change notification. Some also raise a property-change notification
 * for a dependent display property: EnterpriseID drives EnterpriseDisplay, MenuID drives
 * MenuDisplay and Image drives ImageDisplay. Those display properties are worked out on every
 * read, two of them through repository lookups. New records get their own id in InitialiseNewData,
 * and IsValid requires three strings.
 */
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System;
using System.Windows.Media.Imaging;

namespace Manager.UIModels
{
    public class DatabaseUIModel : UIModelBase<DataBase>
    {
        public DatabaseUIModel(DataBase data)
            : base(data)
        { 
            
        }

        public DatabaseUIModel()
        {

        }

        /// <summary>
        /// Read-only here; in this class the id is assigned only by InitialiseNewData.
        /// </summary>
        public Guid IDBasedatos
        {
            get { return Data.IDBasedatos; }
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
                Data.IDEmpresa = value;
                NotifyDataChanged(() => EnterpriseID);
                OnPropertyChanged(() => EnterpriseDisplay);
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
                // Compares nullable Guids, where null equals null, so clearing a menu that is
                // already empty does nothing.
                if (Data.IDMenu == value)
                    return;
                Data.IDMenu = value;
                NotifyDataChanged(() => MenuID);
                OnPropertyChanged(() => MenuDisplay);
            }
        }

        public string DataBaseName
        {
            get { return Data.BaseDatos; }
            set
            {
                if (Data.BaseDatos == value)
                    return;
                Data.BaseDatos = value;
                NotifyDataChanged(() => DataBaseName);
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
                // ImageDisplay keeps no stored value, so this notification is what tells bindings
                // to fetch the new bitmap.
                OnPropertyChanged(() => ImageDisplay);
            }
        }

        public BitmapImage ImageDisplay
        {
            // Converts the stored image string into a bitmap on every read and keeps no result.
            get { return Util.GetImage(Image); }
        }

        public string DataBaseDescription
        {
            get { return Data.DescBaseDatos; }
            set
            {
                if (Data.DescBaseDatos == value)
                    return;
                Data.DescBaseDatos = value;
                NotifyDataChanged(() => DataBaseDescription);
            }
        }

        public string ConnectionString
        {
            get { return Data.ConnectionString; }
            set
            {
                if (Data.ConnectionString == value)
                    return;
                Data.ConnectionString = value;
                NotifyDataChanged(() => ConnectionString);
            }
        }

        public string EnterpriseDisplay
        {
            get
            {
                // Queries the enterprise on every read. An id with no matching enterprise gives
                // null.
                var ent = Models.ModelRepository.GetModel<Enterprise>(e => e.IDEmpresa.Equals(EnterpriseID));
                return ent == null ? null : ent.DescEmpresa;
            }
        }

        public int ImageMode
        {
            get { return Data.ModoImagen; }
            set
            {
                if (Data.ModoImagen == value)
                    return;
                Data.ModoImagen = value;
                NotifyDataChanged(() => ImageMode);
            }
        }

        public int? StatusBarColor
        {
            get { return Data.StatusBarColor; }
            set
            {
                if (Data.StatusBarColor == value)
                    return;
                Data.StatusBarColor = value;
                NotifyDataChanged(() => StatusBarColor);
            }
        }

        public string StatusBarIcon
        {
            get { return Data.StatusBarIcon; }
            set
            {
                if (Data.StatusBarIcon == value)
                    return;
                Data.StatusBarIcon = value;
                NotifyDataChanged(() => StatusBarIcon);
            }
        }

        public string ImageModeDisplay
        {
            // Turns the stored ImageMode number into the translated name of the matching
            // BackgroundImageMode entry.
            get { return EnumerateHelper.GetEnum<BackgroundImageMode>(ImageMode).TranslatedName; }
        }

        public string MenuDisplay
        {
            get
            {
                // With no menu selected there is no lookup and the display is null. Otherwise the
                // menu item with the matching id is fetched and its description is returned.
                if (!MenuID.HasValue)
                    return null;
                var menu = Models.ModelRepository.GetModel<MenuItem>(m => m.MenuItemID.Equals(MenuID));
                return menu.MenuItemDesc;
            }
        }

        public override string Name
        {
            get { return Data == null ? null : Data.DescBaseDatos; }
        }

        public override void InitialiseNewData()
        {
            base.InitialiseNewData();
            // The new Guid is assigned after the base initialisation, so each new database record
            // gets its own id.
            Data.IDBasedatos = Guid.NewGuid();
        }

        public override bool IsValid
        {
            get
            {
                // The name, connection string and description must all be non-empty. Enterprise,
                // menu and image are not checked.
                return !string.IsNullOrEmpty(DataBaseName)
                    && !string.IsNullOrEmpty(ConnectionString)
                    && !string.IsNullOrEmpty(DataBaseDescription);
            }
        }
    }
}
