/*
 * Maps a row of the xGroupUser table onto an object built on DataObjectBase, keyed by the pair
 * IDGrupo and IDUsuario. Each setter calls SetOriginal before writing its field, and Clone copies
 * both key fields onto the base copy.
 */
using System;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Description of GroupUser.
	/// </summary>
	[Cyrinex.Expertis.Engine.DataObjects.Table("xGroupUser")]
	[Serializable]
	public class GroupUser : DataObjectBase<GroupUser>
	{
		#region Internal Variables
		protected Guid m_IDGrupo;
		protected Guid m_IDUsuario;
		#endregion

		#region Public Properties
		[Cyrinex.Expertis.Engine.DataObjects.Column("IDGrupo", IsPrimaryKey=true)]
		public virtual Guid IDGrupo
		{
			get
			{
				return m_IDGrupo;
			}
			set
			{
				// SetOriginal runs before the field changes, so whatever it reads from this object
				// still sees the old value.
				this.SetOriginal();
				m_IDGrupo = value;
			}
		}
		[Cyrinex.Expertis.Engine.DataObjects.Column("IDUsuario", IsPrimaryKey=true)]
		public virtual Guid IDUsuario
		{
			get
			{
				return m_IDUsuario;
			}
			set
			{
				this.SetOriginal();
				m_IDUsuario = value;
			}
		}
		#endregion

		/// <summary>
		/// Soporte para clonado
		/// </summary>
		public override GroupUser Clone()
		{
			GroupUser r = base.Clone();
			r.m_IDGrupo = m_IDGrupo;
			r.m_IDUsuario = m_IDUsuario;
			return r;
		}
	}
}
