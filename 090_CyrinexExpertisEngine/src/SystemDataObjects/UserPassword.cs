/*
 * Maps a row of xUserPassword: a password string for a user at a given Fecha. The user id and
 * Fecha together are the key, so one user can have many rows, one per distinct Fecha.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	#region Entity UserPassword
	
	[Table("xUserPassword")]
	[Serializable()]
	public class UserPassword : DataObjectBase<UserPassword>
	{
		#region Members
		
		protected Guid m_IDUsuario;
		protected DateTime m_Fecha;
		protected string m_Pwd;
		#endregion

		#region Public Properties
		
		[Column("IDUsuario", IsPrimaryKey = true)]
		public virtual Guid IDUsuario
		{
			get
			{
				return m_IDUsuario;
			}
			set
			{
				SetOriginal();
				m_IDUsuario = value;
			}
		}
		
		/// <summary>
		/// Part of the key, so two rows of one user cannot share a Fecha.
		/// </summary>
		[Column("Fecha", IsPrimaryKey = true)]
		public virtual DateTime Fecha
		{
			get
			{
				return m_Fecha;
			}
			set
			{
				SetOriginal();
				m_Fecha = value;
			}
		}
		
		[Column("Pwd")]
		public virtual string Pwd
		{
			get
			{
				return m_Pwd;
			}
			set
			{
				SetOriginal();
				m_Pwd = value;
			}
		}
		
		#endregion

		#region ICloneable Members
		
		public override UserPassword Clone()
		{
			UserPassword item = base.Clone();
			item.m_IDUsuario = m_IDUsuario;
			item.m_Fecha = m_Fecha;
			item.m_Pwd = m_Pwd;
			return item;
		}
		
		#endregion
	}
	
	#endregion
}
