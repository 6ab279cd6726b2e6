/*
 * Maps a row of xMachine to nine columns. These are the Guid key IDMaquina, a description, the
 * integers IDAutentication, UseReportService, SessionIdleTimeout and ReportExecutionMode, an
 * optional Guid IDUsuario, a Guid IDEmpresa and a flag UseFastData. Each setter calls SetOriginal
 * before the field changes, and Clone copies all nine fields onto the base copy.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Objeto de negocio generado automáticamente para la tabla 'xMachine', del espacio de nombres Cyrinex.Expertis.Engine.SystemDataObjects.
	/// </summary>
	[Serializable()]
	[Table("xMachine")]
	public class Machine : DataObjectBase<Machine>
	{

		protected System.Guid m_IDMaquina;
		protected string m_DescMaquina;
		protected int m_IDAutentication;
		/// <summary>
		/// IDUsuario is nullable here, whereas Job declares its IDUsuario as a plain Guid.
		/// IDEmpresa in this type cannot be null.
		/// </summary>
		protected System.Guid? m_IDUsuario;
		protected System.Guid m_IDEmpresa;
		/// <summary>
		/// UseReportService is an int rather than a bool, so it can hold more than two values, and
		/// this class checks no range on it.
		/// </summary>
		protected int m_UseReportService;
		/// <summary>
		/// SessionIdleTimeout is an int with no unit or range check in this class, and it is 0 on a
		/// new instance.
		/// </summary>
		protected int m_SessionIdleTimeout;
		protected int m_ReportExecutionMode;
		protected bool m_UseFastData;
		
		#region "Implementacion de propiedades"
		
		
		[Column("IDMaquina", IsPrimaryKey=true)]
		public virtual System.Guid IDMaquina 
		{ 
			get 
			{ 
				return this.m_IDMaquina;
			} 
			set 
			{ 
				this.SetOriginal();
				this.m_IDMaquina = value;
			} 
		}
		
		[Column("DescMaquina")]
		public virtual string DescMaquina 
		{ 
			get 
			{ 
				return this.m_DescMaquina;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_DescMaquina = value;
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
		
		[Column("IDUsuario")]
		public virtual System.Guid? IDUsuario 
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
		
		[Column("IDEmpresa")]
		public virtual System.Guid IDEmpresa 
		{ 
			get 
			{ 
				return this.m_IDEmpresa;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_IDEmpresa = value;
			} 
		}
		
		[Column("UseReportService")]
		public virtual int UseReportService 
		{ 
			get 
			{ 
				return this.m_UseReportService;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_UseReportService = value;
			} 
		}
		
		[Column("SessionIdleTimeout")]
		public virtual int SessionIdleTimeout 
		{ 
			get 
			{ 
				return this.m_SessionIdleTimeout;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_SessionIdleTimeout = value;
			} 
		}
		
		[Column("ReportExecutionMode")]
		public virtual int ReportExecutionMode 
		{ 
			get 
			{ 
				return this.m_ReportExecutionMode;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_ReportExecutionMode = value;
			} 
		}
		
		[Column("UseFastData")]
		public virtual bool UseFastData 
		{ 
			get 
			{ 
				return this.m_UseFastData;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_UseFastData = value;
			} 
		}

		#endregion
		
		#region "Implementacion de Clone"
		
		/// <summary>
		/// Copies all nine fields directly and bypasses the setters, so SetOriginal does not run.
		/// Every field is a value type except the immutable string DescMaquina, so the copy shares
		/// nothing changeable with the original.
		/// </summary>
		public override Machine Clone() 
		{
			Machine objClon = base.Clone();
			
			objClon.m_IDMaquina = this.m_IDMaquina;
			objClon.m_DescMaquina = this.m_DescMaquina;
			objClon.m_IDAutentication = this.m_IDAutentication;
			objClon.m_IDUsuario = this.m_IDUsuario;
			objClon.m_IDEmpresa = this.m_IDEmpresa;
			objClon.m_UseReportService = this.m_UseReportService;
			objClon.m_SessionIdleTimeout = this.m_SessionIdleTimeout;
			objClon.m_ReportExecutionMode = this.m_ReportExecutionMode;
			objClon.m_UseFastData = this.m_UseFastData;
			
			return objClon;
		}

		#endregion
		
		public Machine()
		{
		}
	}
}
