/*
 * Maps a row of xGroupReport, made of the two Guid key columns IDGrupo and IDInforme, which
 * together form the composite primary key. Setters call SetOriginal before assigning, and Clone
 * copies both fields onto the base copy.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Objeto de negocio generado automáticamente para la tabla 'xGroupReport', del espacio de nombres Cyrinex.Expertis.Engine.SystemDataObjects.
	/// </summary>
	[Serializable()]
	[Table("xGroupReport")]
	public class GroupReport : DataObjectBase<GroupReport>
	{

		protected System.Guid m_IDGrupo;
		protected System.Guid m_IDInforme;
		
		#region "Implementacion de propiedades"
		
		
		[Column("IDGrupo", IsPrimaryKey=true)]
		public virtual System.Guid IDGrupo 
		{ 
			get 
			{ 
				return this.m_IDGrupo;
			} 
			set 
			{ 
				this.SetOriginal();
				this.m_IDGrupo = value;
			} 
		}
		
		[Column("IDInforme", IsPrimaryKey=true)]
		public virtual System.Guid IDInforme 
		{ 
			get 
			{ 
				return this.m_IDInforme;
			} 
			set 
			{ 
				this.SetOriginal();
				this.m_IDInforme = value;
			} 
		}

		#endregion
		
		#region "Implementacion de Clone"
		
		/// <summary>
		/// Writes the fields directly, so building the copy does not go through SetOriginal.
		/// </summary>
		public override GroupReport Clone() 
		{
			GroupReport objClon = base.Clone();
			
			objClon.m_IDGrupo = this.m_IDGrupo;
			objClon.m_IDInforme = this.m_IDInforme;
			
			return objClon;
		}

		#endregion
		
		/// <summary>
		/// Sets nothing, so both keys hold default(Guid) until they are assigned.
		/// </summary>
		public GroupReport()
		{
		}
	}
}
