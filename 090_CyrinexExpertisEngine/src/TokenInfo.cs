using System;

namespace Cyrinex.Expertis.Engine {
    /// <summary>
    /// Session data for one user. It is serializable so it can cross process or remoting
    /// boundaries.
    /// </summary>
    [Serializable()]
    public class TokenInfo : ICloneable {

        /// <summary>Vida de una sesión en minutos</summary>
        /// <remarks>Tiempo por defecto para la vida de la sesión si no ha sido especificado</remarks>
        public const int DefaultSessionLifeTime = 30 ; //Minutos

        /// <summary>Producto asociado a la sesión</summary>
        public Guid ProductId;

        /// <summary>Producto a donde apuntará la sesión</summary>
        public string ApplicationName; //Solo para saber la primera vez que venimos.

        /// <summary>Token de la sesión</summary>
        public Guid Token;

        /// <summary>Usuario original de la sesión</summary>
        public string UserName;

        /// <summary>Identidad del usuario</summary>
        /// <remarks></remarks>
        public Guid UserID;

        /// <summary>
        /// Indica el modo de autenticación del usuario
        /// </summary>
        /// <remarks></remarks>
        public AuthenticationMode Authentication;

        /// <summary>Nombre del terminal del usuario</summary>
        public string Machine;

        /// <summary>Base de datos sobre la que se inicia sesión con la sesión</summary>
        public DatabaseInfo DataBase;

        /// <summary>Fecha en la que se ha inicado la sesión de trabajo</summary>
        public DateTime LoginDate;

        /// <summary>
        /// Idioma de la sesión
        /// </summary>
        /// <remarks></remarks>
        public Guid LanguageId;

        /// <summary>
        /// Datos del grupo de la sesión
        /// </summary>
        public Role Group;

        /// <summary>
        /// Datos de la empresa de la sesión
        /// </summary>
        public EnterpriseInfo Enterprise;

        /// <summary>
        /// Menú que abrió esta sesión
        /// </summary>
        public Guid IDMenu;

        public string IdJob;

        /// <summary>
        /// Indica si se tienen que mostrar o no la pantallas de
        /// activación de usuario.
        /// </summary>
        public bool MustChangePwd;

        /// <summary>
        /// Versión del diccionario de la sesión.
        /// </summary>
        public DateTime DictionaryVersion;

        public Nullable<Guid> CounterId;
        /// <summary>
        /// Copies field by field. The DataBase, Enterprise and Group references are shared with the
        /// original, not duplicated.
        /// </summary>
        public TokenInfo Clone()
        {
            TokenInfo r = new TokenInfo();
            r.ProductId = this.ProductId;
            r.ApplicationName = this.ApplicationName;
            r.Authentication = this.Authentication;
            r.DataBase = this.DataBase;
            r.Enterprise = this.Enterprise;
            r.Group = this.Group;
            r.IdJob = this.IdJob;
            r.IDMenu = this.IDMenu;
            r.LanguageId = this.LanguageId;
            // The clone gets a new login time instead of the original's. Every other field is
            // copied as is.
            r.LoginDate = DateTime.Now;
            r.Machine = this.Machine;
            r.MustChangePwd = this.MustChangePwd;
            r.Token = this.Token;
            r.UserID = this.UserID;
            r.UserName = this.UserName;
            r.DictionaryVersion = this.DictionaryVersion;
            r.CounterId = this.CounterId;
            // Must be updated when new fields are added, or clones will silently lose them.
            r.SessionLifeTime = this.SessionLifeTime;
            return r;
        }
        object ICloneable.Clone()
        {
            return Clone();
        }

        /// <summary>Vida de la sesión en este contexto</summary>
        public int SessionLifeTime = DefaultSessionLifeTime;
    }

    [Serializable()]
    public class Role {
        /// <summary>
        /// Identificador del grupo activo
        /// </summary>
        public Guid GroupId;

        /// <summary>
        /// Nombre del grupo activo
        /// </summary>
        public string GroupName;

        /// <summary>
        /// Indica si el grupo es administrador
        /// </summary>
        public bool IsAdmin;
    }

    [Serializable()]
    public class EnterpriseInfo {
        /// <summary>
        /// Identificador de la empresa activa
        /// </summary>
        public Guid EnterpriseID;

        /// <summary>
        /// Descripción de la empresa activa
        /// </summary>
        public string EnterpriseName;

        /// <summary>
        /// Indica si la empresa es administradora
        /// </summary>
        public bool IsAdmin;
    }

    [Serializable()]
    public class DatabaseInfo {

        /// <summary>
        /// Genera un DatabaseInfo a partir de los DataRow
        /// </summary>
        public DatabaseInfo(System.Data.DataRow row)
        {
            // These casts require the columns to exist and be non-null. A missing column or a
            // DBNull throws.
            this.DataBaseID = (Guid)row["IDBaseDatos"];
            this.DataBaseDescription = (string)row["DescBaseDatos"];
            this.DataBaseName = (string)row["BaseDatos"];
            if (!row.IsNull("Imagen")) this.ImageName = (string)row["Imagen"];
            this.ImageMode = (BackgroundImageMode)row["ModoImagen"];

            // These columns are optional: they are read only if the table has them and they are
            // not null, otherwise they stay null.
            if (row.Table.Columns.Contains("StatusBarColor") && !row.IsNull("StatusBarColor")) this.StatusBarColor = (int)row["StatusBarColor"];
            if (row.Table.Columns.Contains("StatusBarIcon") && !row.IsNull("StatusBarIcon")) this.StatusBarIcon = (string)row["StatusBarIcon"];
        }

        /// <summary>
        /// Constructor por defecto
        /// </summary>
        public DatabaseInfo() { }

        /// <summary>
        /// Identificador de la base de datos actual
        /// </summary>
        public Guid DataBaseID;

        /// <remarks>Nombre de la base de datos</remarks>
        public string DataBaseName;

        /// <remarks>Descripción de la base de datos</remarks>
        public string DataBaseDescription;

        /// <summary>
        /// Nombre del fichero donde esta la imagen de fondo de la base de Datos
        /// </summary>
        public string ImageName;

        /// <summary>
        /// Modo de presentación de la imagen de fondo de la base de Datos
        /// </summary>
        public BackgroundImageMode ImageMode;

        // Codigo del background de la barra de estado
        public Nullable<int> StatusBarColor;
        
        // Icono del background de la barra de estado
        public string StatusBarIcon;
    }

    [Serializable()]
    public class AuthenticationInfo {
        /// <summary>Modo de validación de la credencial</summary>
        public AuthenticationMode Authentication;

        /// <summary>Usuario que intenta iniciar la sesión</summary>
        public string UserName;

        /// <summary>
        /// Passowrd codificada del usuario
        /// </summary>
        /// <remarks></remarks>
        public string Pwd;

        /// <summary>
        /// Empresa en la cual el usuario está delimitad a trabajar
        /// </summary>
        /// <remarks></remarks>
        public Guid EnterpriseID;
    }
}
