using System;
using Cyrinex.Expertis.Engine.DataObjects;

/// <summary>
/// Clase que representa la Logica para el objeto de Base de Datos xActionGroup
/// </summary>
namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// This has a composite key of IDAction and IDGrupo, so each action and group pair is stored
	/// once.
	/// </summary>
	[Serializable()]
	[Table("xActionGroup")]
	public class ActionGroup : DataObjectBase<ActionGroup>
	{
		#region Members
		
		protected System.Guid m_IDAction;
		protected System.Guid m_IDGrupo;
		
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
		
        

		[Column("IDGrupo", IsPrimaryKey = true)]
		public virtual System.Guid IDGrupo
		{
			get { return this.m_IDGrupo; }
			set 
			{ 
				SetOriginal();
				this.m_IDGrupo = value; 
			}
		}
		

		#endregion


		#region Constructores Destructores

        

        #endregion


        #region Métodos Clone y RefreshFromRow

        

		/// <summary>
		/// Clona el actual objeto ActionGroup
		/// </summary>
		/// <returns>Devuelve objeto ActionGroup clonado</returns>
		public override ActionGroup Clone()
		{
			// Both key fields are copied after the base clone.
			ActionGroup clone = base.Clone();
			
			clone.m_IDAction = this.m_IDAction;
			clone.m_IDGrupo = this.m_IDGrupo;

			return clone;
		}

		
        #endregion
	}
}
