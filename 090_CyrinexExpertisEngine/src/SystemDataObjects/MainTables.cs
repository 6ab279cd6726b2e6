/*
 * Defines one mapped row class per system table: xDataBase, xEnterprise, xEntity,
 * xEntityAccessLog, xEntityBusinessRule, xEnumerate, xEnumerateTraslation, xField, xFieldSearch,
 * xFieldTraslation, xFilterCriteria and xFilterResult. Each class binds itself to its table with
 * TableAttribute and binds each property to a column with Column, where IsPrimaryKey marks the key
 * columns. Each class passes itself as the type argument of DataObjectBase, so base.Clone hands
 * back the derived type without a cast. Every property reads a protected field, and every setter
 * calls SetOriginal before it stores the new value. Every Clone override starts from base.Clone
 * and then copies its own fields, and no class here calls another.
 */
using System;
using System.Data.OleDb;

using System.Reflection;
using System.Xml.Serialization;


using Cyrinex.Expertis.Engine.DataObjects;


namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    /// <summary>
    /// Row of xDataBase, keyed by IDBasedatos alone. It also holds an IDEmpresa column, the same
    /// column name that serves as the key of Enterprise below. Being Serializable, runtime
    /// serialization writes out these protected fields directly, without going through the setters.
    /// </summary>
    [Serializable]
    [TableAttribute("xDataBase")]
    public class DataBase: DataObjectBase<DataBase>
    {
		
		
        /// <summary>
        /// The fields are protected, not private, so Clone can write them on the copy and derived
        /// classes can reach them without passing through the setters and SetOriginal.
        /// </summary>
        protected System.Guid m_IDBasedatos;
        protected string m_BaseDatos;
        /// <summary>
        /// Stored as given; nothing in this class checks or parses the connection text.
        /// </summary>
        protected string m_ConnectionString;
        protected string m_DescBaseDatos;
        protected string m_Imagen;
        protected System.Guid m_IDEmpresa;
        /// <summary>
        /// Nullable, so a database can have no menu. IDEmpresa above is a plain Guid and always
        /// holds some value.
        /// </summary>
        protected System.Nullable<System.Guid> m_IDMenu;
        protected int m_ModoImagen;
        /// <summary>
        /// Nullable int, unlike ModoImagen, which is a plain int and so can never be left unset.
        /// </summary>
        protected System.Nullable<int> m_StatusBarColor;
        protected string m_StatusBarIcon;
		
		
		
        /// <summary>
        /// IsPrimaryKey on this one column alone makes IDBasedatos the whole key of the row.
        /// </summary>
        [Column("IDBasedatos", IsPrimaryKey=true)]
        public virtual System.Guid IDBasedatos
        {
           get
            {
                return m_IDBasedatos;
            }
            set
            {
                // SetOriginal runs before the field is overwritten, so whatever it does sees the
                // row as it was before the change. Swapping these two lines would let it see the
                // new value instead. Every setter in this file keeps this same order.
                SetOriginal();
                m_IDBasedatos= value;
            }
        }

        [Column("BaseDatos")]
        public virtual string BaseDatos
        {
           get
            {
                return m_BaseDatos;
            }
            set
            {
                SetOriginal();
                m_BaseDatos= value;
            }
        }

        [Column("ConnectionString")]
        public virtual string ConnectionString
        {
           get
            {
                return m_ConnectionString;
            }
            set
            {
                SetOriginal();
                m_ConnectionString= value;
            }
        }

        [Column("DescBaseDatos")]
        public virtual string DescBaseDatos
        {
           get
            {
                return m_DescBaseDatos;
            }
            set
            {
                SetOriginal();
                m_DescBaseDatos= value;
            }
        }

        [Column("Imagen")]
        public virtual string Imagen
        {
           get
            {
                return m_Imagen;
            }
            set
            {
                SetOriginal();
                m_Imagen= value;
            }
        }

        [Column("IDEmpresa")]
        public virtual System.Guid IDEmpresa
        {
           get
            {
                return m_IDEmpresa;
            }
            set
            {
                SetOriginal();
                m_IDEmpresa= value;
            }
        }

        [Column("IDMenu")]
        public virtual System.Nullable<System.Guid> IDMenu
        {
           get
            {
                return m_IDMenu;
            }
            set
            {
                SetOriginal();
                m_IDMenu= value;
            }
        }

        [Column("ModoImagen")]
        public virtual int ModoImagen
        {
           get
            {
                return m_ModoImagen;
            }
            set
            {
                SetOriginal();
                m_ModoImagen= value;
            }
        }

        [Column("StatusBarColor")]
        public virtual System.Nullable<int> StatusBarColor
        {
           get
            {
                return m_StatusBarColor;
            }
            set
            {
                SetOriginal();
                m_StatusBarColor= value;
            }
        }

        [Column("StatusBarIcon")]
        public virtual string StatusBarIcon
        {
           get
            {
                return m_StatusBarIcon;
            }
            set
            {
                SetOriginal();
                m_StatusBarIcon= value;
            }
        }



		
        /// <summary>
        /// Clone builds the copy in two steps. base.Clone supplies the object, and the lines below
        /// then copy every field this class declares onto it.
        /// </summary>
        public override DataBase Clone()
        {
			
			 // Taking the copy from base.Clone lets DataObjectBase fill in its own state first,
			 // and the generic argument makes the result already typed as DataBase.
			 DataBase q = base.Clone();
			
			// Writing the fields directly, not through the properties, keeps SetOriginal from
			// running on the copy while it is being filled. A field added to this class must also
			// be added to this list; otherwise the copy gets only what base.Clone gives it.
			q.m_IDBasedatos = m_IDBasedatos;
			q.m_BaseDatos = m_BaseDatos;
			q.m_ConnectionString = m_ConnectionString;
			q.m_DescBaseDatos = m_DescBaseDatos;
			q.m_Imagen = m_Imagen;
			q.m_IDEmpresa = m_IDEmpresa;
			// Guid, int and Nullable values are copied by value, and strings are immutable
			// references. For example, a later q.ModoImagen = 2 on the copy leaves this object's
			// ModoImagen unchanged, say at 1.
			q.m_IDMenu = m_IDMenu;
			q.m_ModoImagen = m_ModoImagen;
			q.m_StatusBarColor = m_StatusBarColor;
			q.m_StatusBarIcon = m_StatusBarIcon;
			return q;
		}
		
    }
	
	
    /// <summary>
    /// Row of xEnterprise, keyed by IDEmpresa. It carries a description, an admin flag, an optional
    /// menu, a CIF string and four optional dates.
    /// </summary>
    [Serializable]
    [TableAttribute("xEnterprise")]
    public class Enterprise: DataObjectBase<Enterprise>
    {

		
        protected System.Guid m_IDEmpresa;
        protected string m_DescEmpresa;
        /// <summary>
        /// Plain bool, so an enterprise row always reads as either admin or not, never as unknown.
        /// </summary>
        protected bool m_Admin;
        protected System.Nullable<System.Guid> m_IDMenu;
        protected string m_CIF;
        /// <summary>
        /// The four dates are each Nullable DateTime, so any of them can be absent independently.
        /// This class does not check their relative order, for example that a trial ends after
        /// registration.
        /// </summary>
        protected System.Nullable<System.DateTime> m_RegistrationDate;
        protected System.Nullable<System.DateTime> m_TrialExpirationDate;
        protected System.Nullable<System.DateTime> m_ContractDate;
        protected System.Nullable<System.DateTime> m_ExpirationDate;
		
		
		
        /// <summary>
        /// The same column name, IDEmpresa, also appears in DataBase, where it is an ordinary,
        /// non-key column.
        /// </summary>
        [Column("IDEmpresa", IsPrimaryKey=true)]
        public virtual System.Guid IDEmpresa
        {
           get
            {
                return m_IDEmpresa;
            }
            set
            {
                // Same order as everywhere else: SetOriginal first, then the store.
                SetOriginal();
                m_IDEmpresa= value;
            }
        }

        [Column("DescEmpresa")]
        public virtual string DescEmpresa
        {
           get
            {
                return m_DescEmpresa;
            }
            set
            {
                SetOriginal();
                m_DescEmpresa= value;
            }
        }

        [Column("Admin")]
        public virtual bool Admin
        {
           get
            {
                return m_Admin;
            }
            set
            {
                SetOriginal();
                m_Admin= value;
            }
        }

        [Column("IDMenu")]
        public virtual System.Nullable<System.Guid> IDMenu
        {
           get
            {
                return m_IDMenu;
            }
            set
            {
                SetOriginal();
                m_IDMenu= value;
            }
        }

        [Column("CIF")]
        public virtual string CIF
        {
           get
            {
                return m_CIF;
            }
            set
            {
                SetOriginal();
                m_CIF= value;
            }
        }

        [Column("RegistrationDate")]
        public virtual System.Nullable<System.DateTime> RegistrationDate
        {
           get
            {
                return m_RegistrationDate;
            }
            set
            {
                SetOriginal();
                m_RegistrationDate= value;
            }
        }

        [Column("TrialExpirationDate")]
        public virtual System.Nullable<System.DateTime> TrialExpirationDate
        {
           get
            {
                return m_TrialExpirationDate;
            }
            set
            {
                SetOriginal();
                m_TrialExpirationDate= value;
            }
        }

        [Column("ContractDate")]
        public virtual System.Nullable<System.DateTime> ContractDate
        {
           get
            {
                return m_ContractDate;
            }
            set
            {
                SetOriginal();
                m_ContractDate= value;
            }
        }

        [Column("ExpirationDate")]
        public virtual System.Nullable<System.DateTime> ExpirationDate
        {
           get
            {
                return m_ExpirationDate;
            }
            set
            {
                SetOriginal();
                m_ExpirationDate= value;
            }
        }

		

        /// <summary>
        /// Copies all nine declared fields after base.Clone. The four date fields are Nullable
        /// value types, so the copy's dates are independent values.
        /// </summary>
        public override Enterprise Clone()
        {
			
			 // The cast-free assignment works because DataObjectBase is instantiated with
			 // Enterprise itself.
			 Enterprise q = base.Clone();
			
			q.m_IDEmpresa = m_IDEmpresa;
			q.m_DescEmpresa = m_DescEmpresa;
			q.m_Admin = m_Admin;
			q.m_IDMenu = m_IDMenu;
			q.m_CIF = m_CIF;
			q.m_RegistrationDate = m_RegistrationDate;
			q.m_TrialExpirationDate = m_TrialExpirationDate;
			q.m_ContractDate = m_ContractDate;
			q.m_ExpirationDate = m_ExpirationDate;
			return q;
		}
		
    }
	
	
    /// <summary>
    /// Row of xEntity, keyed by IDEntidad. It holds the table name, the entity name, class and
    /// assembly strings, SQL and XSL texts, and several bool flags.
    /// </summary>
    [Serializable]
    [TableAttribute("xEntity")]
    public class Entity: DataObjectBase<Entity>
    {
		
		
        protected System.Guid m_IDEntidad;
        /// <summary>
        /// Tabla, Clase and Ensamblado are plain strings, and nothing here checks that they name a
        /// real table, type or assembly.
        /// </summary>
        protected string m_Tabla;
        protected string m_Entidad;
        protected string m_Clase;
        protected string m_Ensamblado;
        /// <summary>
        /// SentenciaSelect, AdvancedSearchSql and FedSearchPreviewSql hold SQL text exactly as set;
        /// this class neither validates nor changes it.
        /// </summary>
        protected string m_SentenciaSelect;
        protected string m_AdvancedSearchSql;
        /// <summary>
        /// Declared as a string here, while EntityAccessLog holds its ProgramID as a Guid.
        /// </summary>
        protected string m_IDPrograma;
        /// <summary>
        /// Plain bools, so a new object reads false for each flag until something sets it.
        /// </summary>
        protected bool m_Publish;
        protected string m_CampoDescripcion;
        protected bool m_AdvSearchAutoRefresh;
        protected bool m_LogRequired;
        protected bool m_FedSearch;
        protected string m_FedSearchPreviewSql;
        protected string m_FedSearchPreviewXsl;
		
		
		
        /// <summary>
        /// Sole key column of xEntity.
        /// </summary>
        [Column("IDEntidad", IsPrimaryKey=true)]
        public virtual System.Guid IDEntidad
        {
           get
            {
                return m_IDEntidad;
            }
            set
            {
                SetOriginal();
                m_IDEntidad= value;
            }
        }

        [Column("Tabla")]
        public virtual string Tabla
        {
           get
            {
                return m_Tabla;
            }
            set
            {
                SetOriginal();
                m_Tabla= value;
            }
        }

        [Column("Entidad")]
        public virtual string Entidad
        {
           get
            {
                return m_Entidad;
            }
            set
            {
                SetOriginal();
                m_Entidad= value;
            }
        }

        [Column("Clase")]
        public virtual string Clase
        {
           get
            {
                return m_Clase;
            }
            set
            {
                SetOriginal();
                m_Clase= value;
            }
        }

        [Column("Ensamblado")]
        public virtual string Ensamblado
        {
           get
            {
                return m_Ensamblado;
            }
            set
            {
                SetOriginal();
                m_Ensamblado= value;
            }
        }

        [Column("SentenciaSelect")]
        public virtual string SentenciaSelect
        {
           get
            {
                return m_SentenciaSelect;
            }
            set
            {
                SetOriginal();
                m_SentenciaSelect= value;
            }
        }

        [Column("AdvancedSearchSql")]
        public virtual string AdvancedSearchSql
        {
           get
            {
                return m_AdvancedSearchSql;
            }
            set
            {
                SetOriginal();
                m_AdvancedSearchSql= value;
            }
        }

        [Column("IDPrograma")]
        public virtual string IDPrograma
        {
           get
            {
                return m_IDPrograma;
            }
            set
            {
                SetOriginal();
                m_IDPrograma= value;
            }
        }

        [Column("Publish")]
        public virtual bool Publish
        {
           get
            {
                return m_Publish;
            }
            set
            {
                SetOriginal();
                m_Publish= value;
            }
        }

        [Column("CampoDescripcion")]
        public virtual string CampoDescripcion
        {
           get
            {
                return m_CampoDescripcion;
            }
            set
            {
                SetOriginal();
                m_CampoDescripcion= value;
            }
        }

        [Column("AdvSearchAutoRefresh")]
        public virtual bool AdvSearchAutoRefresh
        {
           get
            {
                return m_AdvSearchAutoRefresh;
            }
            set
            {
                SetOriginal();
                m_AdvSearchAutoRefresh= value;
            }
        }

        [Column("LogRequired")]
        public virtual bool LogRequired
        {
           get
            {
                return m_LogRequired;
            }
            set
            {
                SetOriginal();
                m_LogRequired= value;
            }
        }

        [Column("FedSearch")]
        public virtual bool FedSearch
        {
           get
            {
                return m_FedSearch;
            }
            set
            {
                SetOriginal();
                m_FedSearch= value;
            }
        }

        [Column("FedSearchPreviewSql")]
        public virtual string FedSearchPreviewSql
        {
           get
            {
                return m_FedSearchPreviewSql;
            }
            set
            {
                SetOriginal();
                m_FedSearchPreviewSql= value;
            }
        }

        [Column("FedSearchPreviewXsl")]
        public virtual string FedSearchPreviewXsl
        {
           get
            {
                return m_FedSearchPreviewXsl;
            }
            set
            {
                SetOriginal();
                m_FedSearchPreviewXsl= value;
            }
        }


		

        /// <summary>
        /// Copies all fifteen declared fields onto the object from base.Clone. The SQL and XSL
        /// strings are shared references, which is harmless because strings cannot change in place.
        /// </summary>
        public override Entity Clone()
        {
			
			
			 // The copy comes from the base first, as in every Clone in this file.
			 Entity q = base.Clone();
			
			q.m_IDEntidad = m_IDEntidad;
			q.m_Tabla = m_Tabla;
			q.m_Entidad = m_Entidad;
			q.m_Clase = m_Clase;
			q.m_Ensamblado = m_Ensamblado;
			q.m_SentenciaSelect = m_SentenciaSelect;
			q.m_AdvancedSearchSql = m_AdvancedSearchSql;
			q.m_IDPrograma = m_IDPrograma;
			q.m_Publish = m_Publish;
			q.m_CampoDescripcion = m_CampoDescripcion;
			q.m_AdvSearchAutoRefresh = m_AdvSearchAutoRefresh;
			q.m_LogRequired = m_LogRequired;
			q.m_FedSearch = m_FedSearch;
			q.m_FedSearchPreviewSql = m_FedSearchPreviewSql;
			q.m_FedSearchPreviewXsl = m_FedSearchPreviewXsl;
			return q;
		}
		
    }
	
	
    /// <summary>
    /// Row of xEntityAccessLog. Each instance records an entity name, a session, a time, a program,
    /// a database, a row identifier as a string, and integer Status and Mode values.
    /// </summary>
    [Serializable]
    [TableAttribute("xEntityAccessLog")]
    public class EntityAccessLog: DataObjectBase<EntityAccessLog>
    {
		
		
		        /// <summary>
		        /// None of the properties in this class carries IsPrimaryKey, unlike every other
		        /// class in this file.
		        /// </summary>
		        protected string m_Entity;
        protected System.Guid m_SessionID;
        /// <summary>
        /// A plain DateTime, not Nullable, so every log row carries a time value.
        /// </summary>
        protected System.DateTime m_TimeStamp;
        protected System.Guid m_ProgramID;
        protected System.Guid m_DatabaseID;
        /// <summary>
        /// Kept as a string, so a row identifier of any key type can be stored as text.
        /// </summary>
        protected string m_RowID;
        /// <summary>
        /// Status and Mode are raw ints; this class attaches no meaning to their values.
        /// </summary>
        protected int m_Status;
        protected int m_Mode;
		
		
		
        /// <summary>
        /// The property name Entity matches the name of the Entity class above, but here it is only
        /// a string column.
        /// </summary>
        [Column("Entity")]
        public virtual string Entity
        {
           get
            {
                return m_Entity;
            }
            set
            {
                SetOriginal();
                m_Entity= value;
            }
        }

        [Column("SessionID")]
        public virtual System.Guid SessionID
        {
           get
            {
                return m_SessionID;
            }
            set
            {
                SetOriginal();
                m_SessionID= value;
            }
        }

        [Column("TimeStamp")]
        public virtual System.DateTime TimeStamp
        {
           get
            {
                return m_TimeStamp;
            }
            set
            {
                SetOriginal();
                m_TimeStamp= value;
            }
        }

        [Column("ProgramID")]
        public virtual System.Guid ProgramID
        {
           get
            {
                return m_ProgramID;
            }
            set
            {
                SetOriginal();
                m_ProgramID= value;
            }
        }

        [Column("DatabaseID")]
        public virtual System.Guid DatabaseID
        {
           get
            {
                return m_DatabaseID;
            }
            set
            {
                SetOriginal();
                m_DatabaseID= value;
            }
        }

        [Column("RowID")]
        public virtual string RowID
        {
           get
            {
                return m_RowID;
            }
            set
            {
                SetOriginal();
                m_RowID= value;
            }
        }

        [Column("Status")]
        public virtual int Status
        {
           get
            {
                return m_Status;
            }
            set
            {
                SetOriginal();
                m_Status= value;
            }
        }

        [Column("Mode")]
        public virtual int Mode
        {
           get
            {
                return m_Mode;
            }
            set
            {
                SetOriginal();
                m_Mode= value;
            }
        }


		

        /// <summary>
        /// Copies all eight declared fields onto the copy from base.Clone. All of them except the
        /// two strings are value types.
        /// </summary>
        public override EntityAccessLog Clone()
        {
			
			
			 EntityAccessLog q = base.Clone();
			
			q.m_Entity = m_Entity;
			q.m_SessionID = m_SessionID;
			q.m_TimeStamp = m_TimeStamp;
			q.m_ProgramID = m_ProgramID;
			q.m_DatabaseID = m_DatabaseID;
			q.m_RowID = m_RowID;
			q.m_Status = m_Status;
			q.m_Mode = m_Mode;
			return q;
		}
		
    }
	
	
    /// <summary>
    /// Row of xEntityBusinessRule. The key is the pair EntityID and Field, so each field of an
    /// entity has at most one row, which stores class, assembly and method names as strings.
    /// </summary>
    [Serializable]
    [TableAttribute("xEntityBusinessRule")]
    public class EntityBusinessRule: DataObjectBase<EntityBusinessRule>
    {
		
		
		        protected  System.Guid m_EntityID;
        protected  string m_Field;
        protected System.String m_ClassFullName;
        protected System.String m_AssemblyName;
        protected System.String m_MethodName;
		
		
		
        /// <summary>
        /// First of two key columns, with Field below as the second.
        /// </summary>
        [Column("EntityID", IsPrimaryKey=true)]
        public virtual  System.Guid EntityID
        {
           get
            {
                return m_EntityID;
            }
            set
            {
                SetOriginal();
                m_EntityID= value;
            }
        }

        /// <summary>
        /// Because IsPrimaryKey is on both EntityID and Field, two rules for the same EntityID
        /// differ only by Field.
        /// </summary>
        [Column("Field", IsPrimaryKey=true)]
        public virtual  string Field
        {
           get
            {
                return m_Field;
            }
            set
            {
                SetOriginal();
                m_Field= value;
            }
        }

        /// <summary>
        /// ClassFullName, AssemblyName and MethodName are stored as given; nothing here checks that
        /// they name real code.
        /// </summary>
        [Column("ClassFullName")]
        public virtual System.String ClassFullName
        {
           get
            {
                return m_ClassFullName;
            }
            set
            {
                SetOriginal();
                m_ClassFullName= value;
            }
        }

        [Column("AssemblyName")]
        public virtual System.String AssemblyName
        {
           get
            {
                return m_AssemblyName;
            }
            set
            {
                SetOriginal();
                m_AssemblyName= value;
            }
        }

        [Column("MethodName")]
        public virtual System.String MethodName
        {
           get
            {
                return m_MethodName;
            }
            set
            {
                SetOriginal();
                m_MethodName= value;
            }
        }


		

        /// <summary>
        /// Copies both key fields and the three name strings onto the copy from base.Clone.
        /// </summary>
        public override EntityBusinessRule Clone()
        {
			
			
			 EntityBusinessRule q = base.Clone();
			
			q.m_EntityID = m_EntityID;
			q.m_Field = m_Field;
			q.m_ClassFullName = m_ClassFullName;
			q.m_AssemblyName = m_AssemblyName;
			q.m_MethodName = m_MethodName;
			return q;
		}
		
    }
	
	
    /// <summary>
    /// Row of xEnumerate that maps an enumeration member name to an integer value, keyed by the
    /// enumeration name and the member name together.
    /// </summary>
    [Serializable]
    [TableAttribute("xEnumerate")]
    public class Enumerate: DataObjectBase<Enumerate>
    {
		
		
		        protected  string m_NombEnum;
        protected  string m_NombMiembro;
        protected System.Int32 m_Valor;
		
		
		
        /// <summary>
        /// With the key split across NombEnum and NombMiembro, the same member name can appear
        /// under different NombEnum values.
        /// </summary>
        [Column("NombEnum", IsPrimaryKey=true)]
        public virtual  string NombEnum
        {
           get
            {
                return m_NombEnum;
            }
            set
            {
                SetOriginal();
                m_NombEnum= value;
            }
        }

        [Column("NombMiembro", IsPrimaryKey=true)]
        public virtual  string NombMiembro
        {
           get
            {
                return m_NombMiembro;
            }
            set
            {
                SetOriginal();
                m_NombMiembro= value;
            }
        }

        /// <summary>
        /// Valor is not part of the key, so this class does not stop two members from holding the
        /// same value, for example both 3.
        /// </summary>
        [Column("Valor")]
        public virtual System.Int32 Valor
        {
           get
            {
                return m_Valor;
            }
            set
            {
                SetOriginal();
                m_Valor= value;
            }
        }


		

        /// <summary>
        /// After base.Clone, copies the two key strings and the int value.
        /// </summary>
        public override Enumerate Clone()
        {
			
			
			 Enumerate q = base.Clone();
			
			q.m_NombEnum = m_NombEnum;
			q.m_NombMiembro = m_NombMiembro;
			q.m_Valor = m_Valor;
			return q;
		}
		
    }
	
	
    /// <summary>
    /// Row of xEnumerateTraslation that holds a translated text for one enumeration member in one
    /// language. Its key extends the key of Enumerate with IDIdioma.
    /// </summary>
    [Serializable]
    [TableAttribute("xEnumerateTraslation")]
    public class EnumerateTraslation: DataObjectBase<EnumerateTraslation>
    {
		
		
		        protected  string m_NombEnum;
        protected  string m_NombMiembro;
        protected  System.Guid m_IDIdioma;
        protected  System.String m_Traduccion;
		
		
		
        [Column("NombEnum", IsPrimaryKey=true)]
        public virtual  string NombEnum
        {
           get
            {
                return m_NombEnum;
            }
            set
            {
                SetOriginal();
                m_NombEnum= value;
            }
        }

        [Column("NombMiembro", IsPrimaryKey=true)]
        public virtual  string NombMiembro
        {
           get
            {
                return m_NombMiembro;
            }
            set
            {
                SetOriginal();
                m_NombMiembro= value;
            }
        }

        /// <summary>
        /// Third key column: adding IDIdioma to NombEnum and NombMiembro allows one translation per
        /// member per language.
        /// </summary>
        [Column("IDIdioma", IsPrimaryKey=true)]
        public virtual  System.Guid IDIdioma
        {
           get
            {
                return m_IDIdioma;
            }
            set
            {
                SetOriginal();
                m_IDIdioma= value;
            }
        }

        /// <summary>
        /// Traduccion, the only non-key column, holds the translated text as given.
        /// </summary>
        [Column("Traduccion")]
        public virtual  System.String Traduccion
        {
           get
            {
                return m_Traduccion;
            }
            set
            {
                SetOriginal();
                m_Traduccion= value;
            }
        }


		

        /// <summary>
        /// Copies the three key fields and the translation onto the copy from base.Clone.
        /// </summary>
        public override EnumerateTraslation Clone()
        {
			
			
			 EnumerateTraslation q = base.Clone();
			
			q.m_NombEnum = m_NombEnum;
			q.m_NombMiembro = m_NombMiembro;
			q.m_IDIdioma = m_IDIdioma;
			q.m_Traduccion = m_Traduccion;
			return q;
		}
		
    }
	
	
    /// <summary>
    /// Row of xField, keyed by IDCampo. It carries its table's IDTabla, a description, an order
    /// number, a comment and five bool flags.
    /// </summary>
    [Serializable]
    [TableAttribute("xField")]
    public class Field: DataObjectBase<Field>
    {

        
		        protected  System.Guid m_IDCampo;
        protected  System.Guid m_IDTabla;
        protected  string m_DescCampo;
        /// <summary>
        /// Orden is a plain int with no range check here, so duplicate or negative orders are not
        /// rejected by this class.
        /// </summary>
        protected  System.Int32 m_Orden;
        protected System.String m_Comentario;
        protected  bool m_EsAlias;
        /// <summary>
        /// This flag is stored as an ordinary column; it does not affect the IsPrimaryKey markings
        /// that map this class.
        /// </summary>
        protected  bool m_EsClavePrimaria;
        protected  bool m_Obligatorio;
        protected  bool m_AdvSHidde;
        protected  bool m_AdvSInDynamicFilter;
		
		
		
        /// <summary>
        /// Sole key of xField. IDTabla below is not part of the key.
        /// </summary>
        [Column("IDCampo", IsPrimaryKey=true)]
        public virtual  System.Guid IDCampo
        {
           get
            {
                return m_IDCampo;
            }
            set
            {
                SetOriginal();
                m_IDCampo= value;
            }
        }

        [Column("IDTabla")]
        public virtual  System.Guid IDTabla
        {
           get
            {
                return m_IDTabla;
            }
            set
            {
                SetOriginal();
                m_IDTabla= value;
            }
        }

        [Column("DescCampo")]
        public virtual  string DescCampo
        {
           get
            {
                return m_DescCampo;
            }
            set
            {
                SetOriginal();
                m_DescCampo= value;
            }
        }

        [Column("Orden")]
        public virtual  System.Int32 Orden
        {
           get
            {
                return m_Orden;
            }
            set
            {
                SetOriginal();
                m_Orden= value;
            }
        }

        [Column("Comentario")]
        public virtual System.String Comentario
        {
           get
            {
                return m_Comentario;
            }
            set
            {
                SetOriginal();
                m_Comentario= value;
            }
        }

        [Column("EsAlias")]
        public virtual  bool EsAlias
        {
           get
            {
                return m_EsAlias;
            }
            set
            {
                SetOriginal();
                m_EsAlias= value;
            }
        }

        [Column("EsClavePrimaria")]
        public virtual  bool EsClavePrimaria
        {
           get
            {
                return m_EsClavePrimaria;
            }
            set
            {
                SetOriginal();
                m_EsClavePrimaria= value;
            }
        }

        [Column("Obligatorio")]
        public virtual  bool Obligatorio
        {
           get
            {
                return m_Obligatorio;
            }
            set
            {
                SetOriginal();
                m_Obligatorio= value;
            }
        }

        [Column("AdvSHidde")]
        public virtual  bool AdvSHidde
        {
           get
            {
                return m_AdvSHidde;
            }
            set
            {
                SetOriginal();
                m_AdvSHidde= value;
            }
        }

        [Column("AdvSInDynamicFilter")]
        public virtual  bool AdvSInDynamicFilter
        {
           get
            {
                return m_AdvSInDynamicFilter;
            }
            set
            {
                SetOriginal();
                m_AdvSInDynamicFilter= value;
            }
        }


		

        /// <summary>
        /// Copies all ten declared fields after base.Clone. Every field except the two strings is a
        /// value type.
        /// </summary>
        public override Field Clone()
        {
			
			 Field q = base.Clone();
			
			q.m_IDCampo = m_IDCampo;
			q.m_IDTabla = m_IDTabla;
			q.m_DescCampo = m_DescCampo;
			q.m_Orden = m_Orden;
			q.m_Comentario = m_Comentario;
			q.m_EsAlias = m_EsAlias;
			q.m_EsClavePrimaria = m_EsClavePrimaria;
			q.m_Obligatorio = m_Obligatorio;
			q.m_AdvSHidde = m_AdvSHidde;
			q.m_AdvSInDynamicFilter = m_AdvSInDynamicFilter;
			return q;
		}
		
    }
	
	
    /// <summary>
    /// Row of xFieldSearch in which all three columns form the key, so the row carries no data
    /// beyond the combination itself.
    /// </summary>
    [Serializable]
    [TableAttribute("xFieldSearch")]
    public class FieldSearch: DataObjectBase<FieldSearch>
    {
		
		
		        protected  System.Guid m_IDEntidad;
        protected  System.Guid m_IDCampo;
        protected  System.Guid m_IDRel;
		
		
		
        /// <summary>
        /// With every column in the key, a row can only be told apart from another by its full
        /// combination of values.
        /// </summary>
        [Column("IDEntidad", IsPrimaryKey=true)]
        public virtual  System.Guid IDEntidad
        {
           get
            {
                return m_IDEntidad;
            }
            set
            {
                SetOriginal();
                m_IDEntidad= value;
            }
        }

        [Column("IDCampo", IsPrimaryKey=true)]
        public virtual  System.Guid IDCampo
        {
           get
            {
                return m_IDCampo;
            }
            set
            {
                SetOriginal();
                m_IDCampo= value;
            }
        }

        /// <summary>
        /// Third key column; two rows with the same IDEntidad and IDCampo differ only here.
        /// </summary>
        [Column("IDRel", IsPrimaryKey=true)]
        public virtual  System.Guid IDRel
        {
           get
            {
                return m_IDRel;
            }
            set
            {
                SetOriginal();
                m_IDRel= value;
            }
        }


		

        /// <summary>
        /// Copies the three Guid key values; the copy and the original then hold equal keys.
        /// </summary>
        public override FieldSearch Clone()
        {
			
			
			 FieldSearch q = base.Clone();
			
			q.m_IDEntidad = m_IDEntidad;
			q.m_IDCampo = m_IDCampo;
			q.m_IDRel = m_IDRel;
			return q;
		}
		
    }
	
	
    /// <summary>
    /// Row of xFieldTraslation that holds a field's text in one language, keyed by IDCampo and
    /// IDIdioma.
    /// </summary>
    [Serializable]
    [TableAttribute("xFieldTraslation")]
    public class FieldTraslation: DataObjectBase<FieldTraslation>
    {
		
		
		        protected  System.Guid m_IDCampo;
        protected  System.Guid m_IDIdioma;
        protected  System.String m_Traduccion;
		
		
		
        /// <summary>
        /// The key pairs IDCampo with IDIdioma, allowing one translation per field per language.
        /// </summary>
        [Column("IDCampo", IsPrimaryKey=true)]
        public virtual  System.Guid IDCampo
        {
           get
            {
                return m_IDCampo;
            }
            set
            {
                SetOriginal();
                m_IDCampo= value;
            }
        }

        [Column("IDIdioma", IsPrimaryKey=true)]
        public virtual  System.Guid IDIdioma
        {
           get
            {
                return m_IDIdioma;
            }
            set
            {
                SetOriginal();
                m_IDIdioma= value;
            }
        }

        [Column("Traduccion")]
        public virtual  System.String Traduccion
        {
           get
            {
                return m_Traduccion;
            }
            set
            {
                SetOriginal();
                m_Traduccion= value;
            }
        }


		

        /// <summary>
        /// Copies both key Guids and the translation string onto the copy from base.Clone.
        /// </summary>
        public override FieldTraslation Clone()
        {
			
			
			 FieldTraslation q = base.Clone();
			
			q.m_IDCampo = m_IDCampo;
			q.m_IDIdioma = m_IDIdioma;
			q.m_Traduccion = m_Traduccion;
			return q;
		}
		
    }
	
	
    /// <summary>
    /// Row of xFilterCriteria, keyed by entity, user and field, with an order and an integer
    /// operator.
    /// </summary>
    [Serializable]
    [TableAttribute("xFilterCriteria")]
    public class FilterCriteria: DataObjectBase<FilterCriteria>
    {
		
		
		        protected System.Guid m_IDEntidad;
        protected System.Guid m_IDUsuario;
        protected System.Guid m_IDCampo;
        protected System.Int32 m_Orden;
        /// <summary>
        /// Operador here is a plain int and always holds a value, while FilterResult declares the
        /// same column as Nullable.
        /// </summary>
        protected System.Int32 m_Operador;
		
		
		
        /// <summary>
        /// The three key columns are entity, user and field, in that order; FilterResult uses the
        /// same three but declares the user second and the field third in reverse.
        /// </summary>
        [Column("IDEntidad", IsPrimaryKey=true)]
        public virtual System.Guid IDEntidad
        {
           get
            {
                return m_IDEntidad;
            }
            set
            {
                SetOriginal();
                m_IDEntidad= value;
            }
        }

        [Column("IDUsuario", IsPrimaryKey=true)]
        public virtual System.Guid IDUsuario
        {
           get
            {
                return m_IDUsuario;
            }
            set
            {
                SetOriginal();
                m_IDUsuario= value;
            }
        }

        [Column("IDCampo", IsPrimaryKey=true)]
        public virtual System.Guid IDCampo
        {
           get
            {
                return m_IDCampo;
            }
            set
            {
                SetOriginal();
                m_IDCampo= value;
            }
        }

        [Column("Orden")]
        public virtual System.Int32 Orden
        {
           get
            {
                return m_Orden;
            }
            set
            {
                SetOriginal();
                m_Orden= value;
            }
        }

        [Column("Operador")]
        public virtual System.Int32 Operador
        {
           get
            {
                return m_Operador;
            }
            set
            {
                SetOriginal();
                m_Operador= value;
            }
        }


		

        /// <summary>
        /// Copies all five fields onto the copy from base.Clone.
        /// </summary>
        public override FilterCriteria Clone()
        {
			
			
			 FilterCriteria q = base.Clone();
			
			q.m_IDEntidad = m_IDEntidad;
			q.m_IDUsuario = m_IDUsuario;
			q.m_IDCampo = m_IDCampo;
			q.m_Orden = m_Orden;
			q.m_Operador = m_Operador;
			return q;
		}
		
    }
	
	
    /// <summary>
    /// Row of xFilterResult, with the same key columns as FilterCriteria. Here the operator is
    /// optional.
    /// </summary>
    [Serializable]
    [TableAttribute("xFilterResult")]
    public class FilterResult: DataObjectBase<FilterResult>
    {

		
		        protected  System.Guid m_IDEntidad;
        protected  System.Guid m_IDCampo;
        protected  System.Guid m_IDUsuario;
        protected  System.Int32 m_Orden;
        /// <summary>
        /// Nullable, so a result row may carry no operator at all.
        /// </summary>
        protected System.Int32? m_Operador;
		
		
		
        /// <summary>
        /// IsPrimaryKey is set on IDEntidad, IDCampo and IDUsuario together, so the key has three
        /// parts.
        /// </summary>
        [Column("IDEntidad", IsPrimaryKey=true)]
        public virtual  System.Guid IDEntidad
        {
           get
            {
                return m_IDEntidad;
            }
            set
            {
                SetOriginal();
                m_IDEntidad= value;
            }
        }

        [Column("IDCampo", IsPrimaryKey=true)]
        public virtual  System.Guid IDCampo
        {
           get
            {
                return m_IDCampo;
            }
            set
            {
                SetOriginal();
                m_IDCampo= value;
            }
        }

        [Column("IDUsuario", IsPrimaryKey=true)]
        public virtual  System.Guid IDUsuario
        {
           get
            {
                return m_IDUsuario;
            }
            set
            {
                SetOriginal();
                m_IDUsuario= value;
            }
        }

        [Column("Orden")]
        public virtual  System.Int32 Orden
        {
           get
            {
                return m_Orden;
            }
            set
            {
                SetOriginal();
                m_Orden= value;
            }
        }

        [Column("Operador")]
        public virtual System.Int32? Operador
        {
           get
            {
                return m_Operador;
            }
            set
            {
                SetOriginal();
                m_Operador= value;
            }
        }

		

        /// <summary>
        /// Copies the three key Guids, the order and the optional operator after base.Clone.
        /// </summary>
        public override FilterResult Clone()
        {
			
			
			 FilterResult q = base.Clone();
			
			q.m_IDEntidad = m_IDEntidad;
			q.m_IDCampo = m_IDCampo;
			q.m_IDUsuario = m_IDUsuario;
			q.m_Orden = m_Orden;
			// Nullable int assignment copies both whether a value is present and the value itself.
			// A null Operador stays null on the copy, and a 4 stays 4.
			q.m_Operador = m_Operador;
			return q;
		}
		
    }
}
