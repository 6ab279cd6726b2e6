using System;
using Cyrinex.Expertis.Engine.DataObjects;

/// <summary>
/// Clase que representa la Logica para el objeto de Base de Datos xActionProgram
/// </summary>
namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// This has a composite key of IDAction and IDPrograma, so each action and program pair is
	/// stored once.
	/// </summary>
	[Serializable()]
	[Table("xActionProgram")]
	public class ActionProgram : DataObjectBase<ActionProgram>
	{
		#region Members
		
		protected System.Guid m_IDAction;
		protected System.Guid m_IDPrograma;
		
		#endregion

		#region Propiedades

        

		[Column("IDAction", IsPrimaryKey = true)]
		public virtual System.Guid IDAction
		{
			get { return this.m_IDAction; }
			set 
			{ 
				// SetOriginal is called before the value changes, even for key columns.
				SetOriginal();
				this.m_IDAction = value; 
			}
		}
		
        

		[Column("IDPrograma", IsPrimaryKey = true)]
		public virtual System.Guid IDPrograma
		{
			get { return this.m_IDPrograma; }
			set 
			{ 
				SetOriginal();
				this.m_IDPrograma = value; 
			}
		}
		

		#endregion


		#region Constructores Destructores

        

        #endregion


        #region Métodos Clone y RefreshFromRow

        

		/// <summary>
		/// Clona el actual objeto ActionProgram
		/// </summary>
		/// <returns>Devuelve objeto ActionProgram clonado</returns>
		public override ActionProgram Clone()
		{
			// Both key fields are copied after the base clone.
			ActionProgram clone = base.Clone();
			
			clone.m_IDAction = this.m_IDAction;
			clone.m_IDPrograma = this.m_IDPrograma;

			return clone;
		}

		
        #endregion
	}
}
