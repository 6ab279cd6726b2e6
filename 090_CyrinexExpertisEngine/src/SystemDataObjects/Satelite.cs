/*
 * Maps a row of xSatelite, which holds only a pair of table ids. Both are key columns, so the pair
 * itself is the row's identity.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	#region Entity Satelite
	
	[Table("xSatelite")]
	[Serializable()]
	public class Satelite : DataObjectBase<Satelite>
	{
		#region Members
		
		protected Guid m_IdTabla;
		protected Guid m_IdTablaSat;
		#endregion

		#region Public Properties
		
		[Column("IdTabla", IsPrimaryKey = true)]
		public virtual Guid IdTabla
		{
			get
			{
				return m_IdTabla;
			}
			set
			{
				SetOriginal();
				m_IdTabla = value;
			}
		}
		
		[Column("IdTablaSat", IsPrimaryKey = true)]
		public virtual Guid IdTablaSat
		{
			get
			{
				return m_IdTablaSat;
			}
			set
			{
				SetOriginal();
				m_IdTablaSat = value;
			}
		}
		
		#endregion

		#region ICloneable Members
		
		/// <summary>
		/// Both fields are Guids, which are value types, so the clone carries independent copies.
		/// </summary>
		public override Satelite Clone()
		{
			Satelite item = base.Clone();
			item.m_IdTabla = m_IdTabla;
			item.m_IdTablaSat = m_IdTablaSat;
			return item;
		}
		
		#endregion
	}
	
	#endregion
}
