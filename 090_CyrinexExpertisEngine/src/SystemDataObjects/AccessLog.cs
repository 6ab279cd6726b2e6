/*
 * Maps one row of the xAccessLog table to an object through the Table and Column attributes, on
 * top of DataObjectBase<AccessLog>. Every property setter calls the base's SetOriginal before
 * writing its field. Clone starts from base.Clone and then copies all nine fields, so a new column
 * needs both a property and a line in Clone.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;
/// <summary>
/// Clase que representa la Logica para el objeto de Base de Datos xAccessLog
/// </summary>
namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	[Serializable()]
	[Table("xAccessLog")]
	public class AccessLog : DataObjectBase<AccessLog>
	{
		#region Members
		
		protected System.Guid m_IDAccess;
		protected System.Guid m_ProductId;
		protected string m_UserName;
		protected string m_Machine;
		protected string m_ApplicationName;
		protected DateTime m_LoginTime;
		protected int m_Status;
		/// <summary>
		/// These two are the only nullable columns, so SessionID and LogoutTime can hold null while
		/// the others always carry a value.
		/// </summary>
		protected System.Nullable<System.Guid> m_SessionID;
		protected System.Nullable<DateTime> m_LogoutTime;
		
		#endregion

		#region Propiedades

        

		/// <summary>
		/// IDAccess is the only column marked as primary key.
		/// </summary>
		[Column("IDAccess", IsPrimaryKey = true)]
		public virtual System.Guid IDAccess
		{
			get { return this.m_IDAccess; }
			set 
			{ 
				// SetOriginal runs while the previous value is still in the field.
				SetOriginal();
				this.m_IDAccess = value; 
			}
		}
		
        

		[Column("ProductId")]
		public virtual System.Guid ProductId
		{
			get { return this.m_ProductId; }
			set 
			{ 
				SetOriginal();
				this.m_ProductId = value; 
			}
		}
		
        

		[Column("UserName")]
		public virtual string UserName
		{
			get { return this.m_UserName; }
			set 
			{ 
				SetOriginal();
				this.m_UserName = value; 
			}
		}
		
        

		[Column("Machine")]
		public virtual string Machine
		{
			get { return this.m_Machine; }
			set 
			{ 
				SetOriginal();
				this.m_Machine = value; 
			}
		}
		
        

		[Column("ApplicationName")]
		public virtual string ApplicationName
		{
			get { return this.m_ApplicationName; }
			set 
			{ 
				SetOriginal();
				this.m_ApplicationName = value; 
			}
		}
		
        

		[Column("LoginTime")]
		public virtual DateTime LoginTime
		{
			get { return this.m_LoginTime; }
			set 
			{ 
				SetOriginal();
				this.m_LoginTime = value; 
			}
		}
		
        

		[Column("Status")]
		public virtual int Status
		{
			get { return this.m_Status; }
			set 
			{ 
				SetOriginal();
				this.m_Status = value; 
			}
		}
		
        

		[Column("SessionID")]
		public virtual System.Nullable<System.Guid> SessionID
		{
			get { return this.m_SessionID; }
			set 
			{ 
				SetOriginal();
				this.m_SessionID = value; 
			}
		}
		
        

		[Column("LogoutTime")]
		public virtual System.Nullable<DateTime> LogoutTime
		{
			get { return this.m_LogoutTime; }
			set 
			{ 
				SetOriginal();
				this.m_LogoutTime = value; 
			}
		}
		

		#endregion


		#region Constructores Destructores

        

        #endregion


        #region Métodos Clone y RefreshFromRow

        

		/// <summary>
		/// Clona el actual objeto AccessLog
		/// </summary>
		/// <returns>Devuelve objeto AccessLog clonado</returns>
		public override AccessLog Clone()
		{
			// The copy comes from the base class, and the derived fields are filled in afterwards.
			AccessLog clone = base.Clone();
			
			// Fields are written directly, so the setters and their SetOriginal calls are not
			// triggered on the clone; strings are shared references.
			clone.m_IDAccess = this.m_IDAccess;
			clone.m_ProductId = this.m_ProductId;
			clone.m_UserName = this.m_UserName;
			clone.m_Machine = this.m_Machine;
			clone.m_ApplicationName = this.m_ApplicationName;
			clone.m_LoginTime = this.m_LoginTime;
			clone.m_Status = this.m_Status;
			clone.m_SessionID = this.m_SessionID;
			clone.m_LogoutTime = this.m_LogoutTime;

			return clone;
		}

		
        #endregion
	}
}
