/*
 * Exposes a user account to the administration UI as bindable properties over the wrapped Data
 * record. Setters skip unchanged values and call NotifyDataChanged. Setters whose field has a
 * Display counterpart also re-announce it, and that counterpart's getter resolves the identifier
 * to readable text through ModelRepository or EnumerateHelper. Passwords are set through
 * NewPassword, which encrypts with ApplicationService and stamps LastPwdChange. A new user gets a
 * fresh GUID, and a user is valid with a name and a database.
 */
using System;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;

namespace Manager.UIModels
{
    public class UserUIModel : UIModelBase<User>
    {
        /// <summary>
        /// Holds the plain text last given to NewPassword; only its encrypted form is written to
        /// Data.Pwd.
        /// </summary>
        private string _newPassword;

        public UserUIModel(User data)
            : base(data)
        {}

        public UserUIModel()
        {}

        public Guid UserID
        {
            get { return Data.IDUsuario; }
            set
            {
                if (Data.IDUsuario == value)
                    return;

                Data.IDUsuario = value;
                NotifyDataChanged(() => UserID);
                OnPropertyChanged(() => DatabaseDisplay);
            }
        }

        public int AuthenticationMode
        {
            get { return Data.IDAutentication; }
            set
            {
                if (Data.IDAutentication == value)
                    return;

                Data.IDAutentication = value;
                NotifyDataChanged(() => AuthenticationMode);
                // AuthenticationModeDisplay is derived from this id, so it is refreshed along with
                // it.
                OnPropertyChanged(() => AuthenticationModeDisplay);
            }
        }

        public Guid DatabaseID
        {
            get { return Data.IDBaseDatos; }
            set
            {
                if (Data.IDBaseDatos == value)
                    return;

                Data.IDBaseDatos = value;
                NotifyDataChanged(() => DatabaseID);
                // DatabaseDisplay depends on IDBaseDatos, so it is re-announced whenever the
                // database changes.
                OnPropertyChanged(() => DatabaseDisplay);
            }
        }

        public Guid GroupID
        {
            get { return Data.IDGrupo; }
            set
            {
                if (Data.IDGrupo == value)
                    return;

                Data.IDGrupo = value;
                NotifyDataChanged(() => GroupID);
                OnPropertyChanged(() => GroupDisplay);
            }
        }

        public Guid EnterpriseID
        {
            get { return Data.IDEmpresa; }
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
            get { return Data.IDMenu; }
            set
            {
                // This is a Guid? comparison: null equals null, so clearing an already empty menu
                // sends nothing.
                if (Data.IDMenu == value)
                    return;

                Data.IDMenu = value;
                NotifyDataChanged(() => MenuID);
                OnPropertyChanged(() => MenuDisplay);
            }
        }

        public Guid? ProgramID
        {
            get { return Data.IDPrograma; }
            set
            {
                if (Data.IDPrograma == value)
                    return;

                Data.IDPrograma = value;
                NotifyDataChanged(() => ProgramID);
                OnPropertyChanged(() => ProgramDisplay);
            }
        }

        public Guid LanguageID
        {
            get { return Data.IDIdioma; }
            set
            {
                if (Data.IDIdioma == value)
                    return;

                Data.IDIdioma = value;
                NotifyDataChanged(() => LanguageID);
                OnPropertyChanged(() => LanguageDisplay);
            }
        }

        public string Pwd
        {
            get { return Data.Pwd; }
            set
            {
                // Pwd stores whatever string it is given; NewPassword is the path that encrypts
                // before assigning here.
                if (Data.Pwd == value)
                    return;

                Data.Pwd = value;
                NotifyDataChanged(() => Pwd);
            }
        }

        public string UserName
        {
            get { return Data.CUsuario; }
            set
            {
                if (Data.CUsuario == value)
                    return;

                Data.CUsuario = value;
                NotifyDataChanged(() => UserName);
            }
        }

        public bool ShowContextMenuInGrids
        {
            get { return Data.VerMenuContextualGrid; }
            set
            {
                if (Data.VerMenuContextualGrid == value)
                    return;

                Data.VerMenuContextualGrid = value;
                NotifyDataChanged(() => ShowContextMenuInGrids);
            }
        }

        public bool Locked
        {
            get { return Data.Locked; }
            set
            {
                if (Data.Locked == value)
                    return;

                Data.Locked = value;
                NotifyDataChanged(() => Locked);
            }
        }

        public DateTime LastPwdChange
        {
            get { return Data.LastPwdChange; }
            set
            {
                // DateTime equality includes the time of day, so a DateTime.Now stamp differs from
                // the stored value unless both fall on the same tick.
                if (Data.LastPwdChange == value)
                    return;

                Data.LastPwdChange = value;
                NotifyDataChanged(() => LastPwdChange);
            }
        }

        public DateTime? ExpirationDate
        {
            get { return Data.ExpirationDate; }
            set
            {
                if (Data.ExpirationDate == value)
                    return;

                Data.ExpirationDate = value;
                NotifyDataChanged(() => ExpirationDate);
            }
        }

        public int LoginAttempts
        {
            get { return Data.LoginAttempts; }
            set
            {
                if (Data.LoginAttempts == value)
                    return;

                Data.LoginAttempts = value;
                NotifyDataChanged(() => LoginAttempts);
            }
        }

        public string AuthenticationModeDisplay
        {
            // The numeric IDAutentication is mapped through EnumerateHelper to an
            // AuthenticationMode entry and its translated name.
            get { return EnumerateHelper.GetEnum<Cyrinex.Expertis.Engine.AuthenticationMode>(Data.IDAutentication).TranslatedName; }
        }

        public string LanguageDisplay
        {
            get
            {
                var language = ModelRepository.GetModel<Language>(l=>l.IDIdioma.Equals(Data.IDIdioma));
                // The null-conditional makes an id with no matching language show as null instead
                // of throwing.
                return language?.DescIdioma;
            }
        }

        public string DatabaseDisplay
        {
            get
            {
                var db = ModelRepository.GetModel<DataBase>(d => d.IDBasedatos.Equals(Data.IDBaseDatos));
                // A missing database gives null display text through the null-conditional.
                return db?.DescBaseDatos;
            }
        }

        public string GroupDisplay
        {
            get
            {
                // Display getters query ModelRepository on every read; nothing is cached in this
                // class.
                var group = ModelRepository.GetModel<Group>(g => g.IDGrupo.Equals(Data.IDGrupo));
                return group?.DescGrupo;
            }
        }

        public string EnterpriseDisplay
        {
            get
            {
                var enterprise = ModelRepository.GetModel<Enterprise>(e => e.IDEmpresa.Equals(Data.IDEmpresa));
                return enterprise?.DescEmpresa;
            }
        }

        public string MenuDisplay
        {
            get
            {
                // When no menu is assigned, the getter returns null without querying the
                // repository.
                if (Data.IDMenu == null)
                    return null;

                var menu = ModelRepository.GetModel<MenuItem>(m => m.MenuItemID.Equals(Data.IDMenu));
                return menu.MenuItemDesc;
            }
        }

        public string ProgramDisplay
        {
            get
            {
                // Only a set program id is looked up, using its Value; a program that is not found
                // yields null through the null-conditional.
                if (Data.IDPrograma == null)
                    return null;

                var program = ModelRepository.GetModel<Program>(p => p.IDPrograma.Equals(Data.IDPrograma.Value));
                return program?.Caption;
            }
        }

        public string NewPassword
        {
            get { return _newPassword; }
            set
            {
                _newPassword = value;
                // A null assignment clears the field without touching Pwd or LastPwdChange; any
                // other string, including an empty one, is encrypted into Pwd.
                if(_newPassword != null)
                {
                    // Reads back through the NewPassword getter, which returns the value just
                    // stored. The Pwd setter then raises its own notification when the encrypted
                    // value differs from the stored one.
                    Pwd = new ApplicationService().EncryptPassword(NewPassword);
                    LastPwdChange = DateTime.Now;
                }
                // Raised on every assignment, even an unchanged one, unlike the other setters.
                NotifyDataChanged(() => NewPassword);
            }
        }

        public Guid? CounterID
        {
            get { return Data.CounterID; }
            set
            {
                if (Data.CounterID == value)
                    return;

                Data.CounterID = value;
                NotifyDataChanged(() => CounterID);
                OnPropertyChanged(() => CounterDisplay);
            }
        }

        public string CounterDisplay
        {
            get
            {
                // A null counter id returns null before any lookup, so Value is read only for a
                // set id.
                if (Data.CounterID == null)
                    return null;

                var counter = ModelRepository.GetModel<LicenseCounter>(c => c.CounterId.Equals(Data.CounterID.Value));
                return counter?.CounterDesc;
            }
        }

        public override string Name
        {
            // The null-conditional makes Name null when no Data is attached.
            get { return Data?.CUsuario; }
        }

        public override void InitialiseNewData()
        {
            base.InitialiseNewData();

            // Set after base initialisation, so each new user carries its own identifier.
            Data.IDUsuario = Guid.NewGuid();
        }

        public override bool IsValid
        {
            // Needs a non-empty user name and a database other than Guid.Empty; for example, name
            // "admin" with DatabaseID Guid.Empty is invalid.
            get { return !String.IsNullOrEmpty(UserName) && DatabaseID != Guid.Empty; }
        }
    }
}
