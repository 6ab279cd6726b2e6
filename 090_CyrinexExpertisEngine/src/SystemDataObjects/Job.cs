/*
 * Carries one row of xJob: a Guid key, the strings JobDesc, Method, Class and Assembly, three Guid
 * columns, the integers IDAutentication, JobState and Priority, two flags, two dates and a byte
 * array Parameter. Each of the sixteen properties calls SetOriginal and then stores into its
 * protected field. Clone copies all sixteen fields onto the base copy.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Objeto de negocio generado automáticamente para la tabla 'xJob', del espacio de nombres Cyrinex.Expertis.Engine.SystemDataObjects.
	/// </summary>
	[Serializable()]
	[Table("xJob")]
	public class Job : DataObjectBase<Job>
	{

		protected System.Guid m_IDJob;
		protected string m_JobDesc;
		protected string m_Method;
		protected string m_Class;
		protected string m_Assembly;
		protected System.Guid m_IDUsuario;
		protected System.Guid m_IDDataBase;
		protected int m_IDAutentication;
		protected System.Guid m_IDEnterprise;
		/// <summary>
		/// LastUsedDate is nullable and can stay unset. CreationDate is a plain DateTime and holds
		/// DateTime.MinValue on a new instance until it is assigned.
		/// </summary>
		protected DateTime? m_LastUsedDate;
		protected int m_JobState;
		protected DateTime m_CreationDate;
		protected bool m_Enabled;
		protected bool m_Forze;
		protected int m_Priority;
		/// <summary>
		/// Parameter is a byte array, which is a reference type. The getter returns the stored
		/// array itself, so a caller that changes its contents changes this object's data without
		/// going through the setter or SetOriginal.
		/// </summary>
		protected byte[] m_Parameter;
		
		#region "Implementacion de propiedades"
		
		
		/// <summary>
		/// IDJob is the only primary-key column. IDUsuario, IDDataBase and IDEnterprise are plain
		/// Guid columns and cannot hold null here.
		/// </summary>
		[Column("IDJob", IsPrimaryKey=true)]
		public virtual System.Guid IDJob 
		{ 
			get 
			{ 
				return this.m_IDJob;
			} 
			set 
			{ 
				this.SetOriginal();
				this.m_IDJob = value;
			} 
		}
		
		[Column("JobDesc")]
		public virtual string JobDesc 
		{ 
			get 
			{ 
				return this.m_JobDesc;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_JobDesc = value;
			} 
		}
		
		[Column("Method")]
		public virtual string Method 
		{ 
			get 
			{ 
				return this.m_Method;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Method = value;
			} 
		}
		
		[Column("Class")]
		public virtual string Class 
		{ 
			get 
			{ 
				return this.m_Class;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Class = value;
			} 
		}
		
		[Column("Assembly")]
		public virtual string Assembly 
		{ 
			get 
			{ 
				return this.m_Assembly;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Assembly = value;
			} 
		}
		
		[Column("IDUsuario")]
		public virtual System.Guid IDUsuario 
		{ 
			get 
			{ 
				return this.m_IDUsuario;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_IDUsuario = value;
			} 
		}
		
		[Column("IDDataBase")]
		public virtual System.Guid IDDataBase 
		{ 
			get 
			{ 
				return this.m_IDDataBase;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_IDDataBase = value;
			} 
		}
		
		[Column("IDAutentication")]
		public virtual int IDAutentication 
		{ 
			get 
			{ 
				return this.m_IDAutentication;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_IDAutentication = value;
			} 
		}
		
		[Column("IDEnterprise")]
		public virtual System.Guid IDEnterprise 
		{ 
			get 
			{ 
				return this.m_IDEnterprise;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_IDEnterprise = value;
			} 
		}
		
		[Column("LastUsedDate")]
		public virtual DateTime? LastUsedDate 
		{ 
			get 
			{ 
				return this.m_LastUsedDate;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_LastUsedDate = value;
			} 
		}
		
		[Column("JobState")]
		public virtual int JobState 
		{ 
			get 
			{ 
				return this.m_JobState;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_JobState = value;
			} 
		}
	
		[Column("CreationDate")]
		public virtual DateTime CreationDate 
		{ 
			get 
			{ 
				return this.m_CreationDate;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_CreationDate = value;
			} 
		}
		
		[Column("Enabled")]
		public virtual bool Enabled 
		{ 
			get 
			{ 
				return this.m_Enabled;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Enabled = value;
			} 
		}
		
		[Column("Forze")]
		public virtual bool Forze 
		{ 
			get 
			{ 
				return this.m_Forze;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Forze = value;
			} 
		}
		
		[Column("Priority")]
		public virtual int Priority 
		{ 
			get 
			{ 
				return this.m_Priority;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Priority = value;
			} 
		}
		
		/// <summary>
		/// The setter stores the array reference it receives, so any later change the caller makes
		/// to that array also shows up in this object.
		/// </summary>
		[Column("Parameter")]
		public virtual byte[] Parameter 
		{ 
			get 
			{ 
				return this.m_Parameter;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Parameter = value;
			} 
		}

		#endregion
		
		#region "Implementacion de Clone"
		
		/// <summary>
		/// Copies the fields directly. Every field except m_Parameter is a value type or an
		/// immutable string. m_Parameter is assigned by reference, so the clone and the original
		/// share one byte array, and an edit to its contents in one is seen in the other. Replacing
		/// the array through the Parameter setter on one object does not affect the other.
		/// </summary>
		public override Job Clone() 
		{
			Job objClon = base.Clone();
			
			objClon.m_IDJob = this.m_IDJob;
			objClon.m_JobDesc = this.m_JobDesc;
			objClon.m_Method = this.m_Method;
			objClon.m_Class = this.m_Class;
			objClon.m_Assembly = this.m_Assembly;
			objClon.m_IDUsuario = this.m_IDUsuario;
			objClon.m_IDDataBase = this.m_IDDataBase;
			objClon.m_IDAutentication = this.m_IDAutentication;
			objClon.m_IDEnterprise = this.m_IDEnterprise;
			objClon.m_LastUsedDate = this.m_LastUsedDate;
			objClon.m_JobState = this.m_JobState;
			objClon.m_CreationDate = this.m_CreationDate;
			objClon.m_Enabled = this.m_Enabled;
			objClon.m_Forze = this.m_Forze;
			objClon.m_Priority = this.m_Priority;
			objClon.m_Parameter = this.m_Parameter;
			
			return objClon;
		}

		#endregion
		
		/// <summary>
		/// The constructor sets nothing, so Enabled and Forze start false and JobState and Priority
		/// start at 0.
		/// </summary>
		public Job()
		{
		}
	}
}
