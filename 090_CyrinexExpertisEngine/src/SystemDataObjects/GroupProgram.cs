/*
 * Maps a row of xGroupProgram, which holds only two Guid columns, IDGrupo and IDPrograma. Both are
 * flagged IsPrimaryKey, so the pair is the row's identity and the row carries no other data.
 * Setters call SetOriginal before storing, and Clone copies both fields.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Objeto de negocio generado automáticamente para la tabla 'xGroupProgram', del espacio de nombres Cyrinex.Expertis.Engine.SystemDataObjects.
	/// </summary>
	[Serializable()]
	[Table("xGroupProgram")]
	public class GroupProgram : DataObjectBase<GroupProgram>
	{

		protected System.Guid m_IDGrupo;
		protected System.Guid m_IDPrograma;
		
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
		
		[Column("IDPrograma", IsPrimaryKey=true)]
		public virtual System.Guid IDPrograma 
		{ 
			get 
			{ 
				return this.m_IDPrograma;
			} 
			set 
			{ 
				this.SetOriginal();
				this.m_IDPrograma = value;
			} 
		}

		#endregion
		
		#region "Implementacion de Clone"
		
		/// <summary>
		/// Both values are Guids, which are a value type, so the copy holds its own values and
		/// later changes to either object leave the other alone.
		/// </summary>
		public override GroupProgram Clone() 
		{
			GroupProgram objClon = base.Clone();
			
			objClon.m_IDGrupo = this.m_IDGrupo;
			objClon.m_IDPrograma = this.m_IDPrograma;
			
			return objClon;
		}

		#endregion
		
		public GroupProgram()
		{
		}
	}
}
