/*
 * Holds one row of the xFlowControlType table as a typed object. Three protected fields back three
 * virtual properties, and each property is tagged with the column it maps to. Every setter calls
 * SetOriginal before it overwrites its field. Clone copies all three fields straight onto the copy
 * returned by the base class.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Objeto de negocio generado automáticamente para la tabla 'xFlowControlType', del espacio de nombres Cyrinex.Expertis.Engine.SystemDataObjects.
	/// </summary>
	[Serializable()]
	[Table("xFlowControlType")]
	public class FlowControlType : DataObjectBase<FlowControlType>
	{

		protected System.Guid m_FlowControlTypeID;
		protected string m_ClassFullName;
		protected string m_AssemblyName;
		
		#region "Implementacion de propiedades"
		
		
		/// <summary>
		/// FlowControlTypeID is the only column flagged IsPrimaryKey, so it alone identifies the
		/// row.
		/// </summary>
		[Column("FlowControlTypeID", IsPrimaryKey=true)]
		public virtual System.Guid FlowControlTypeID 
		{ 
			get 
			{ 
				return this.m_FlowControlTypeID;
			} 
			set 
			{ 
				this.SetOriginal();
				this.m_FlowControlTypeID = value;
			} 
		}
		
		[Column("ClassFullName")]
		public virtual string ClassFullName 
		{ 
			get 
			{ 
				return this.m_ClassFullName;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_ClassFullName = value;
			} 
		}
		
		[Column("AssemblyName")]
		public virtual string AssemblyName 
		{ 
			get 
			{ 
				return this.m_AssemblyName;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_AssemblyName = value;
			} 
		}

		#endregion
		
		#region "Implementacion de Clone"
		
		/// <summary>
		/// Writes the fields directly rather than through the setters, so building the copy never
		/// calls SetOriginal on it.
		/// </summary>
		public override FlowControlType Clone() 
		{
			FlowControlType objClon = base.Clone();
			
			objClon.m_FlowControlTypeID = this.m_FlowControlTypeID;
			objClon.m_ClassFullName = this.m_ClassFullName;
			objClon.m_AssemblyName = this.m_AssemblyName;
			
			return objClon;
		}

		#endregion
		
		public FlowControlType()
		{
		}
	}
}
