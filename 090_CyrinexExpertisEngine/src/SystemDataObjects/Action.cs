/*
 * Maps one row of the xAction table to an object via Table and Column attributes on top of
 * DataObjectBase<Action>. Each setter calls SetOriginal before storing the new value, and Clone
 * copies all eight fields after base.Clone. Inside this namespace the name Action refers to this
 * class rather than System.Action.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

/// <summary>
/// Clase que representa la Logica para el objeto de Base de Datos xAction
/// </summary>
namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	[Serializable()]
	[Table("xAction")]
	public class Action : DataObjectBase<Action>
	{
		#region Members
		
		protected System.Guid m_IDAction;
		protected string m_DescAction;
		protected string m_Assembly;
		protected string m_Class;
		protected int m_ActionProgramType;
		protected string m_Imagen;
		protected int m_GroupIndex;
		protected int m_OrderInGroup;
		
		#endregion

		#region Propiedades

        

		/// <summary>
		/// IDAction is the only column marked as primary key; GroupIndex and OrderInGroup are plain
		/// ints with no range checks.
		/// </summary>
		[Column("IDAction", IsPrimaryKey = true)]
		public virtual System.Guid IDAction
		{
			get { return this.m_IDAction; }
			set 
			{ 
				// The base call comes before the assignment, so it runs while the old value is
				// still stored.
				SetOriginal();
				this.m_IDAction = value; 
			}
		}
		
        

		[Column("DescAction")]
		public virtual string DescAction
		{
			get { return this.m_DescAction; }
			set 
			{ 
				SetOriginal();
				this.m_DescAction = value; 
			}
		}
		
        

		[Column("Assembly")]
		public virtual string Assembly
		{
			get { return this.m_Assembly; }
			set 
			{ 
				SetOriginal();
				this.m_Assembly = value; 
			}
		}
		
        

		[Column("Class")]
		public virtual string Class
		{
			get { return this.m_Class; }
			set 
			{ 
				SetOriginal();
				this.m_Class = value; 
			}
		}
		
        

		[Column("ActionProgramType")]
		public virtual int ActionProgramType
		{
			get { return this.m_ActionProgramType; }
			set 
			{ 
				SetOriginal();
				this.m_ActionProgramType = value; 
			}
		}
		
        

		[Column("Imagen")]
		public virtual string Imagen
		{
			get { return this.m_Imagen; }
			set 
			{ 
				SetOriginal();
				this.m_Imagen = value; 
			}
		}
		
        

		[Column("GroupIndex")]
		public virtual int GroupIndex
		{
			get { return this.m_GroupIndex; }
			set 
			{ 
				SetOriginal();
				this.m_GroupIndex = value; 
			}
		}
		
        

		[Column("OrderInGroup")]
		public virtual int OrderInGroup
		{
			get { return this.m_OrderInGroup; }
			set 
			{ 
				SetOriginal();
				this.m_OrderInGroup = value; 
			}
		}
		

		#endregion


		#region Constructores Destructores

        

        #endregion


        #region Métodos Clone y RefreshFromRow

        

		/// <summary>
		/// Clona el actual objeto Action
		/// </summary>
		/// <returns>Devuelve objeto Action clonado</returns>
		public override Action Clone()
		{
			// The typed copy comes from the base class, and the field assignments below complete
			// it.
			Action clone = base.Clone();
			
			// Assigning fields directly bypasses the setters, so the clone makes no SetOriginal
			// calls.
			clone.m_IDAction = this.m_IDAction;
			clone.m_DescAction = this.m_DescAction;
			clone.m_Assembly = this.m_Assembly;
			clone.m_Class = this.m_Class;
			clone.m_ActionProgramType = this.m_ActionProgramType;
			clone.m_Imagen = this.m_Imagen;
			clone.m_GroupIndex = this.m_GroupIndex;
			clone.m_OrderInGroup = this.m_OrderInGroup;

			return clone;
		}

		
        #endregion
	}
}
