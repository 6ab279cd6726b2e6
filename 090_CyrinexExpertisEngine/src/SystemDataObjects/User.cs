/*
 * Maps a row of xUser: a user id as key, the user code, an integer authentication id, language,
 * group, company and database ids, and a VerMenuContextualGrid flag. It also holds an optional
 * menu and program, the password with its last change date, the lock state, a login attempt count,
 * an optional expiration date and an optional counter id. Each setter calls SetOriginal before
 * storing, and Clone copies all sixteen fields.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	#region Entity User
	
	[Table("xUser")]
	[Serializable()]
	public class User : DataObjectBase<User>
	{
		#region Members
		
		protected Guid m_IDUsuario;
		protected string m_CUsuario;
		protected int m_IDAutentication;
		protected Guid m_IDIdioma;
		/// <summary>
		/// A required Guid here, whereas UserDb's IDGrupo is nullable.
		/// </summary>
		protected Guid m_IDGrupo;
		protected bool m_VerMenuContextualGrid;
		protected Guid m_IDEmpresa;
		protected Guid m_IDBaseDatos;
		/// <summary>
		/// IDMenu and IDPrograma are nullable, so a user may have neither; UserDb carries its own
		/// IDMenu as well.
		/// </summary>
		protected Guid? m_IDMenu;
		protected Guid? m_IDPrograma;
		/// <summary>
		/// Stored and cloned as the string given; this class neither transforms nor checks it.
		/// </summary>
		protected string m_Pwd;
		/// <summary>
		/// A non-nullable DateTime, so an object never assigned one holds DateTime.MinValue rather
		/// than null.
		/// </summary>
		protected DateTime m_LastPwdChange;
		protected bool m_Locked;
		/// <summary>
		/// A plain int with no bound or reset in this class; keeping it within any limit is left to
		/// the code that sets it.
		/// </summary>
		protected int m_LoginAttempts;
		/// <summary>
		/// A null means no expiration date is stored; the class makes no date check itself.
		/// </summary>
		protected DateTime? m_ExpirationDate;
		protected Guid? m_CounterID;
		#endregion

		#region Public Properties
		
		[Column("IDUsuario", IsPrimaryKey = true)]
		public virtual Guid IDUsuario
		{
			get
			{
				return m_IDUsuario;
			}
			set
			{
				SetOriginal();
				m_IDUsuario = value;
			}
		}
		
		[Column("CUsuario")]
		public virtual string CUsuario
		{
			get
			{
				return m_CUsuario;
			}
			set
			{
				SetOriginal();
				m_CUsuario = value;
			}
		}
		
		[Column("IDAutentication")]
		public virtual int IDAutentication
		{
			get
			{
				return m_IDAutentication;
			}
			set
			{
				SetOriginal();
				m_IDAutentication = value;
			}
		}
		
		[Column("IDIdioma")]
		public virtual Guid IDIdioma
		{
			get
			{
				return m_IDIdioma;
			}
			set
			{
				SetOriginal();
				m_IDIdioma = value;
			}
		}
		
		[Column("IDGrupo")]
		public virtual Guid IDGrupo
		{
			get
			{
				return m_IDGrupo;
			}
			set
			{
				SetOriginal();
				m_IDGrupo = value;
			}
		}
		
		[Column("VerMenuContextualGrid")]
		public virtual bool VerMenuContextualGrid
		{
			get
			{
				return m_VerMenuContextualGrid;
			}
			set
			{
				SetOriginal();
				m_VerMenuContextualGrid = value;
			}
		}
		
		[Column("IDEmpresa")]
		public virtual Guid IDEmpresa
		{
			get
			{
				return m_IDEmpresa;
			}
			set
			{
				SetOriginal();
				m_IDEmpresa = value;
			}
		}
		
		[Column("IDBaseDatos")]
		public virtual Guid IDBaseDatos
		{
			get
			{
				return m_IDBaseDatos;
			}
			set
			{
				SetOriginal();
				m_IDBaseDatos = value;
			}
		}
		
		[Column("IDMenu")]
		public virtual Guid? IDMenu
		{
			get
			{
				return m_IDMenu;
			}
			set
			{
				SetOriginal();
				m_IDMenu = value;
			}
		}
		
		[Column("IDPrograma")]
		public virtual Guid? IDPrograma
		{
			get
			{
				return m_IDPrograma;
			}
			set
			{
				SetOriginal();
				m_IDPrograma = value;
			}
		}
		
		[Column("Pwd")]
		public virtual string Pwd
		{
			get
			{
				return m_Pwd;
			}
			set
			{
				SetOriginal();
				m_Pwd = value;
			}
		}
		
		[Column("LastPwdChange")]
		public virtual DateTime LastPwdChange
		{
			get
			{
				return m_LastPwdChange;
			}
			set
			{
				SetOriginal();
				m_LastPwdChange = value;
			}
		}
		
		[Column("Locked")]
		public virtual bool Locked
		{
			get
			{
				return m_Locked;
			}
			set
			{
				SetOriginal();
				m_Locked = value;
			}
		}
		
		[Column("LoginAttempts")]
		public virtual int LoginAttempts
		{
			get
			{
				return m_LoginAttempts;
			}
			set
			{
				SetOriginal();
				m_LoginAttempts = value;
			}
		}
		
		[Column("ExpirationDate")]
		public virtual DateTime? ExpirationDate
		{
			get
			{
				return m_ExpirationDate;
			}
			set
			{
				SetOriginal();
				m_ExpirationDate = value;
			}
		}
		
		[Column("CounterID")]
		public virtual Guid? CounterID
		{
			get
			{
				return m_CounterID;
			}
			set
			{
				SetOriginal();
				m_CounterID = value;
			}
		}
		
		#endregion

		#region ICloneable Members
		
		public override User Clone()
		{
			// Fields are set directly, not through the properties, so SetOriginal is not called on
			// the clone while copying.
			User item = base.Clone();
			item.m_IDUsuario = m_IDUsuario;
			item.m_CUsuario = m_CUsuario;
			item.m_IDAutentication = m_IDAutentication;
			item.m_IDIdioma = m_IDIdioma;
			item.m_IDGrupo = m_IDGrupo;
			item.m_VerMenuContextualGrid = m_VerMenuContextualGrid;
			item.m_IDEmpresa = m_IDEmpresa;
			item.m_IDBaseDatos = m_IDBaseDatos;
			item.m_IDMenu = m_IDMenu;
			item.m_IDPrograma = m_IDPrograma;
			item.m_Pwd = m_Pwd;
			item.m_LastPwdChange = m_LastPwdChange;
			item.m_Locked = m_Locked;
			item.m_LoginAttempts = m_LoginAttempts;
			item.m_ExpirationDate = m_ExpirationDate;
			item.m_CounterID = m_CounterID;
			return item;
		}
		
		#endregion
	}
	
	#endregion
}
