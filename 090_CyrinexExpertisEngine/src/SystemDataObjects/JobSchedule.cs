/*
 * Maps a row of xJobSchedule to ten columns: a Guid key ID, the Guid IdJob, a name, an integer
 * ScheduleType, four optional integers, an integer Priority and an optional ExecDate. The four
 * optional integers are Occurs, Daily, WeeklyEvery and WeeKlyDay. Setters call SetOriginal before
 * storing, and Clone copies all ten fields onto the base copy.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Objeto de negocio generado automáticamente para la tabla 'xJobSchedule', del espacio de nombres Cyrinex.Expertis.Engine.SystemDataObjects.
	/// </summary>
	[Serializable()]
	[Table("xJobSchedule")]
	public class JobSchedule : DataObjectBase<JobSchedule>
	{

		protected System.Guid m_ID;
		protected System.Guid m_IdJob;
		protected string m_ScheduleName;
		protected int m_ScheduleType;
		/// <summary>
		/// Occurs, Daily, WeeklyEvery and WeeKlyDay are all nullable, so a row can leave any of
		/// them empty. Nothing in this class ties which of them must be set to the value of
		/// ScheduleType.
		/// </summary>
		protected int? m_Occurs;
		protected int? m_Daily;
		protected int? m_WeeklyEvery;
		protected int? m_WeeKlyDay;
		/// <summary>
		/// Priority is a plain int and is 0 on a new instance, unlike the four nullable scheduling
		/// columns above it.
		/// </summary>
		protected int m_Priority;
		protected DateTime? m_ExecDate;
		
		#region "Implementacion de propiedades"
		
		
		/// <summary>
		/// Only ID is the primary key, so IdJob may repeat across rows and, as far as this class
		/// declares, one IdJob can have several schedules.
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
		
		[Column("IdJob")]
		public virtual System.Guid IdJob 
		{ 
			get 
			{ 
				return this.m_IdJob;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_IdJob = value;
			} 
		}
		
		[Column("ScheduleName")]
		public virtual string ScheduleName 
		{ 
			get 
			{ 
				return this.m_ScheduleName;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_ScheduleName = value;
			} 
		}
		
		[Column("ScheduleType")]
		public virtual int ScheduleType 
		{ 
			get 
			{ 
				return this.m_ScheduleType;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_ScheduleType = value;
			} 
		}
		
		[Column("Occurs")]
		public virtual int? Occurs 
		{ 
			get 
			{ 
				return this.m_Occurs;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Occurs = value;
			} 
		}
		
		[Column("Daily")]
		public virtual int? Daily 
		{ 
			get 
			{ 
				return this.m_Daily;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Daily = value;
			} 
		}
		
		[Column("WeeklyEvery")]
		public virtual int? WeeklyEvery 
		{ 
			get 
			{ 
				return this.m_WeeklyEvery;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_WeeklyEvery = value;
			} 
		}
		
		/// <summary>
		/// The attribute, the property and the field all use the casing WeeKlyDay. The attribute
		/// string is what maps the property to the table column.
		/// </summary>
		[Column("WeeKlyDay")]
		public virtual int? WeeKlyDay 
		{ 
			get 
			{ 
				return this.m_WeeKlyDay;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_WeeKlyDay = value;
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
		
		[Column("ExecDate")]
		public virtual DateTime? ExecDate 
		{ 
			get 
			{ 
				return this.m_ExecDate;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_ExecDate = value;
			} 
		}

		#endregion
		
		#region "Implementacion de Clone"
		
		/// <summary>
		/// Copies every field directly, and the nullable fields keep their null state. No setter
		/// runs, so SetOriginal is not called on the copy.
		/// </summary>
		public override JobSchedule Clone() 
		{
			JobSchedule objClon = base.Clone();
			
			objClon.m_ID = this.m_ID;
			objClon.m_IdJob = this.m_IdJob;
			objClon.m_ScheduleName = this.m_ScheduleName;
			objClon.m_ScheduleType = this.m_ScheduleType;
			objClon.m_Occurs = this.m_Occurs;
			objClon.m_Daily = this.m_Daily;
			objClon.m_WeeklyEvery = this.m_WeeklyEvery;
			objClon.m_WeeKlyDay = this.m_WeeKlyDay;
			objClon.m_Priority = this.m_Priority;
			objClon.m_ExecDate = this.m_ExecDate;
			
			return objClon;
		}

		#endregion
		
		public JobSchedule()
		{
		}
	}
}
