/*
 * Maps a row of xJobHistory to six columns: a Guid key ID, a Guid IDJob, a start date FechaIni, an
 * optional end date FechaFin, an integer EndState and a text Descripcion. Setters call SetOriginal
 * before storing, and Clone copies all six fields onto the base copy.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Objeto de negocio generado automáticamente para la tabla 'xJobHistory', del espacio de nombres Cyrinex.Expertis.Engine.SystemDataObjects.
	/// </summary>
	[Serializable()]
	[Table("xJobHistory")]
	public class JobHistory : DataObjectBase<JobHistory>
	{

		protected System.Guid m_ID;
		protected System.Guid m_IDJob;
		protected DateTime m_FechaIni;
		/// <summary>
		/// FechaFin is nullable and may stay null. FechaIni is a plain DateTime and always holds a
		/// value, which is DateTime.MinValue on a new instance.
		/// </summary>
		protected DateTime? m_FechaFin;
		protected int m_EndState;
		protected string m_Descripcion;
		
		#region "Implementacion de propiedades"
		
		
		/// <summary>
		/// The key is ID rather than IDJob, so as far as this class declares, several history rows
		/// can carry the same IDJob.
		/// </summary>
		[Column("ID", IsPrimaryKey=true)]
		public virtual System.Guid ID 
		{ 
			get 
			{ 
				return this.m_ID;
			} 
			set 
			{ 
				this.SetOriginal();
				this.m_ID = value;
			} 
		}
		
		[Column("IDJob")]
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
		
		[Column("FechaIni")]
		public virtual DateTime FechaIni 
		{ 
			get 
			{ 
				return this.m_FechaIni;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_FechaIni = value;
			} 
		}
		
		[Column("FechaFin")]
		public virtual DateTime? FechaFin 
		{ 
			get 
			{ 
				return this.m_FechaFin;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_FechaFin = value;
			} 
		}
		
		[Column("EndState")]
		public virtual int EndState 
		{ 
			get 
			{ 
				return this.m_EndState;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_EndState = value;
			} 
		}
		
		[Column("Descripcion")]
		public virtual string Descripcion 
		{ 
			get 
			{ 
				return this.m_Descripcion;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Descripcion = value;
			} 
		}

		#endregion
		
		#region "Implementacion de Clone"
		
		/// <summary>
		/// Copies the fields directly without using the setters, and the nullable FechaFin keeps
		/// its null state in the copy.
		/// </summary>
		public override JobHistory Clone() 
		{
			JobHistory objClon = base.Clone();
			
			objClon.m_ID = this.m_ID;
			objClon.m_IDJob = this.m_IDJob;
			objClon.m_FechaIni = this.m_FechaIni;
			objClon.m_FechaFin = this.m_FechaFin;
			objClon.m_EndState = this.m_EndState;
			objClon.m_Descripcion = this.m_Descripcion;
			
			return objClon;
		}

		#endregion
		
		public JobHistory()
		{
		}
	}
}
