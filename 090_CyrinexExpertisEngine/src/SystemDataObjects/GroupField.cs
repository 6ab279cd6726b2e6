/*
 * Maps a row of xGroupField, pairing a group Guid with a field Guid and an integer IDSeguridad.
 * Setters call SetOriginal first and then store the value. Clone copies all three fields onto the
 * base copy.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Objeto de negocio generado automáticamente para la tabla 'xGroupField', del espacio de nombres Cyrinex.Expertis.Engine.SystemDataObjects.
	/// </summary>
	[Serializable()]
	[Table("xGroupField")]
	public class GroupField : DataObjectBase<GroupField>
	{

		protected System.Guid m_IDGrupo;
		protected System.Guid m_IdCampo;
		protected int m_IDSeguridad;
		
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
		
		/// <summary>
		/// The column name IdCampo comes from the attribute, while the property is spelled IDCampo.
		/// Renaming the property leaves the mapping unchanged, but the attribute string must match
		/// the table. Together with IDGrupo, this column forms the composite primary key.
		/// </summary>
		[Column("IdCampo", IsPrimaryKey=true)]
		public virtual System.Guid IDCampo 
		{ 
			get 
			{ 
				return this.m_IdCampo;
			} 
			set 
			{ 
				this.SetOriginal();
				this.m_IdCampo = value;
			} 
		}
		
		[Column("IDSeguridad")]
		public virtual int IDSeguridad 
		{ 
			get 
			{ 
				return this.m_IDSeguridad;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_IDSeguridad = value;
			} 
		}

		#endregion
		
		#region "Implementacion de Clone"
		
		public override GroupField Clone() 
		{
			GroupField objClon = base.Clone();
			
			objClon.m_IDGrupo = this.m_IDGrupo;
			objClon.m_IdCampo = this.m_IdCampo;
			objClon.m_IDSeguridad = this.m_IDSeguridad;
			
			return objClon;
		}

		#endregion
		
		public GroupField()
		{
		}
	}
}
