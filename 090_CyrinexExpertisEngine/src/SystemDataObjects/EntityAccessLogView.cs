using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	///  Registro EntityAccessLogView de la vista xViewEntityAccessLog.
	/// </summary>
	[Serializable()]
	[Table("xViewEntityAccessLog")]
	public class EntityAccessLogView : DataObjectBase<EntityAccessLogView>
	{
		#region Variables locales

		/// <summary>
		/// Entity en Entity (varchar(255)).
		/// </summary>
		protected string m_Entity;

		/// <summary>
		/// Access en Access (int).
		/// </summary>
		protected int m_Access;

		/// <summary>
		/// User en User (varchar(255)).
		/// </summary>
		protected string m_User;

		/// <summary>
		/// Machine en Machine (varchar(255)).
		/// </summary>
		protected string m_Machine;

		/// <summary>
		/// DateTime en DateTime (datetime).
		/// </summary>
		protected DateTime m_DateTime;

		/// <summary>
		/// Database en Database (varchar(255)).
		/// </summary>
		protected string m_Database;

		/// <summary>
		/// Program en Program (varchar(255)).
		/// </summary>
		protected string m_Program;

		/// <summary>
		/// RegistryAccessed en RegistryAccessed (varchar(4000)).
		/// </summary>
		protected string m_RegistryAccessed;

		/// <summary>
		/// Status en Status (int).
		/// </summary>
		protected int m_Status;

		#endregion

		#region Propiedades

		/// <summary>
		/// Entity en Entity, varchar(255). Su valor por defecto es null.
		/// </summary>
		[Column("Entity")]
		public virtual string Entity
		{
			// Null by default, as the field comment says, for this and the other string columns.
			get { return this.m_Entity; }
			set 
			{
				this.SetOriginal();
				this.m_Entity = value; 
			}
		}

		/// <summary>
		/// Access en Access, int.
		/// </summary>
		[Column("Access")]
		public virtual int Access
		{
			// Value-type columns such as this, DateTime and Status start at 0 or
			// DateTime.MinValue, never null.
			get { return this.m_Access; }
			set 
			{
				this.SetOriginal();
				this.m_Access = value; 
			}
		}

		/// <summary>
		/// User en User, varchar(255). Su valor por defecto es null.
		/// </summary>
		[Column("User")]
		public virtual string User
		{
			get { return this.m_User; }
			set 
			{
				this.SetOriginal();
				this.m_User = value; 
			}
		}

		/// <summary>
		/// Machine en Machine, varchar(255). Su valor por defecto es null.
		/// </summary>
		[Column("Machine")]
		public virtual string Machine
		{
			get { return this.m_Machine; }
			set 
			{
				this.SetOriginal();
				this.m_Machine = value; 
			}
		}

		/// <summary>
		/// DateTime en DateTime, datetime.
		/// </summary>
		[Column("DateTime")]
		public virtual DateTime DateTime
		{
			// Not nullable, so a NULL in the view cannot be held here as null.
			get { return this.m_DateTime; }
			set 
			{
				this.SetOriginal();
				this.m_DateTime = value; 
			}
		}

		/// <summary>
		/// Database en Database, varchar(255). Su valor por defecto es null.
		/// </summary>
		[Column("Database")]
		public virtual string Database
		{
			get { return this.m_Database; }
			set 
			{
				this.SetOriginal();
				this.m_Database = value; 
			}
		}

		/// <summary>
		/// Program en Program, varchar(255). Su valor por defecto es null.
		/// </summary>
		[Column("Program")]
		public virtual string Program
		{
			get { return this.m_Program; }
			set 
			{
				this.SetOriginal();
				this.m_Program = value; 
			}
		}

		/// <summary>
		/// RegistryAccessed en RegistryAccessed, varchar(4000). Su valor por defecto es null.
		/// </summary>
		[Column("RegistryAccessed")]
		public virtual string RegistryAccessed
		{
			// Mapped to varchar(4000) per the field comment; longer text does not fit the column.
			get { return this.m_RegistryAccessed; }
			set 
			{
				this.SetOriginal();
				this.m_RegistryAccessed = value; 
			}
		}
		
		/// <summary>
		/// Status en Status, int.
		/// </summary>
		[Column("Status")]
		public virtual int Status
		{
			get { return this.m_Status; }
			set 
			{
				this.SetOriginal();
				this.m_Status = value; 
			}
		}

		#endregion


		#region Métodos

		/// <summary>
		/// Copies the nine view columns after base.Clone(); any new column needs a matching line.
		/// </summary>
		public override EntityAccessLogView Clone()
		{
			EntityAccessLogView copy = base.Clone();

			copy.m_Entity = this.m_Entity;
			copy.m_Access = this.m_Access;
			copy.m_User = this.m_User;
			copy.m_Machine = this.m_Machine;
			copy.m_DateTime = this.m_DateTime;
			copy.m_Database = this.m_Database;
			copy.m_Program = this.m_Program;
			copy.m_RegistryAccessed = this.m_RegistryAccessed;
			copy.m_Status = this.m_Status;

			return copy;
		}

		#endregion

	} // class EntityAccessLogView

} // namespace Cyrinex.Expertis.Engine.SystemDataObjects
