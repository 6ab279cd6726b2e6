/*
 * Maps a row of xUserDb: the pair of a user id and a database id as key, with an optional menu id
 * and an optional group id.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	#region Entity UserDb
	
	[Table("xUserDb")]
	[Serializable()]
	public class UserDb : DataObjectBase<UserDb>
	{
		#region Members
		
		/// <summary>
		/// Spelled IdUsuario, against User's IDUsuario; the column attribute uses this spelling.
		/// </summary>
		protected Guid m_IdUsuario;
		protected Guid m_IDBaseDatos;
		protected Guid? m_IDMenu;
		/// <summary>
		/// Nullable here, unlike User's required IDGrupo, so a row may leave the group unset.
		/// </summary>
		protected Guid? m_IDGrupo;
		#endregion

		#region Public Properties
		
		[Column("IdUsuario", IsPrimaryKey = true)]
		public virtual Guid IdUsuario
		{
			get
			{
				return m_IdUsuario;
			}
			set
			{
				SetOriginal();
				m_IdUsuario = value;
			}
		}
		
		[Column("IDBaseDatos", IsPrimaryKey = true)]
		public virtual Guid IDBaseDatos
		{
			get
			{
				return m_IDBaseDatos;
			}
			set
			{
				SetOriginal();
				m_IDBaseDatos = value;
			}
		}
		
		[Column("IDMenu")]
		public virtual Guid? IDMenu
		{
			get
			{
				return m_IDMenu;
			}
			set
			{
				SetOriginal();
				m_IDMenu = value;
			}
		}
		
		[Column("IDGrupo")]
		public virtual Guid? IDGrupo
		{
			get
			{
				return m_IDGrupo;
			}
			set
			{
				SetOriginal();
				m_IDGrupo = value;
			}
		}
		
		#endregion

		#region ICloneable Members
		
		public override UserDb Clone()
		{
			UserDb item = base.Clone();
			item.m_IdUsuario = m_IdUsuario;
			item.m_IDBaseDatos = m_IDBaseDatos;
			item.m_IDMenu = m_IDMenu;
			item.m_IDGrupo = m_IDGrupo;
			return item;
		}
		
		#endregion
	}
	
	#endregion
}
