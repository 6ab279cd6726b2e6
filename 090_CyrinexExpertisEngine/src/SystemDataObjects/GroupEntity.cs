/*
 * Maps a row of xGroupEntity, which links a group Guid to an entity Guid and carries an integer
 * Restriccion. Setters call SetOriginal before storing, and Clone copies the three fields onto the
 * base copy.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Objeto de negocio generado automáticamente para la tabla 'xGroupEntity', del espacio de nombres Cyrinex.Expertis.Engine.SystemDataObjects.
	/// </summary>
	[Serializable()]
	[Table("xGroupEntity")]
	public class GroupEntity : DataObjectBase<GroupEntity>
	{

		protected System.Guid m_IDGrupo;
		protected System.Guid m_IDEntidad;
		protected int m_Restriccion;
		
		#region "Implementacion de propiedades"
		
		
		/// <summary>
		/// IDGrupo and IDEntidad both carry IsPrimaryKey, so together they form a composite key
		/// with one row per group and entity pair.
		/// </summary>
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
		
		[Column("IDEntidad", IsPrimaryKey=true)]
		public virtual System.Guid IDEntidad 
		{ 
			get 
			{ 
				return this.m_IDEntidad;
			} 
			set 
			{ 
				this.SetOriginal();
				this.m_IDEntidad = value;
			} 
		}
		
		/// <summary>
		/// Restriccion is a plain int and starts at 0 on a new instance. This class does not check
		/// which values are valid.
		/// </summary>
		[Column("Restriccion")]
		public virtual int Restriccion 
		{ 
			get 
			{ 
				return this.m_Restriccion;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Restriccion = value;
			} 
		}

		#endregion
		
		#region "Implementacion de Clone"
		
		public override GroupEntity Clone() 
		{
			GroupEntity objClon = base.Clone();
			
			objClon.m_IDGrupo = this.m_IDGrupo;
			objClon.m_IDEntidad = this.m_IDEntidad;
			objClon.m_Restriccion = this.m_Restriccion;
			
			return objClon;
		}

		#endregion
		
		public GroupEntity()
		{
		}
	}
}
