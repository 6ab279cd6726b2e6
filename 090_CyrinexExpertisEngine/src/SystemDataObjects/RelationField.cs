/*
 * Maps a row of xRelationField: a relation id and an order number together form the key, and two
 * column ids complete the row. IDRel uses the same column name as Relation's key.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	#region Entity RelationField
	
	[Table("xRelationField")]
	[Serializable()]
	public class RelationField : DataObjectBase<RelationField>
	{
		#region Members
		
		protected Guid m_IDRel;
		protected int m_Orden;
		protected Guid m_IDColPrim;
		protected Guid m_IDColRel;
		#endregion

		#region Public Properties
		
		[Column("IDRel", IsPrimaryKey = true)]
		public virtual Guid IDRel
		{
			get
			{
				return m_IDRel;
			}
			set
			{
				SetOriginal();
				m_IDRel = value;
			}
		}
		
		/// <summary>
		/// Because Orden is part of the key, two rows with the same IDRel need distinct Orden
		/// values.
		/// </summary>
		[Column("Orden", IsPrimaryKey = true)]
		public virtual int Orden
		{
			get
			{
				return m_Orden;
			}
			set
			{
				SetOriginal();
				m_Orden = value;
			}
		}
		
		[Column("IDColPrim")]
		public virtual Guid IDColPrim
		{
			get
			{
				return m_IDColPrim;
			}
			set
			{
				SetOriginal();
				m_IDColPrim = value;
			}
		}
		
		[Column("IDColRel")]
		public virtual Guid IDColRel
		{
			get
			{
				return m_IDColRel;
			}
			set
			{
				SetOriginal();
				m_IDColRel = value;
			}
		}
		
		#endregion

		#region ICloneable Members
		
		/// <summary>
		/// Every field here is a value type, so the clone shares no state with the original.
		/// </summary>
		public override RelationField Clone()
		{
			RelationField item = base.Clone();
			item.m_IDRel = m_IDRel;
			item.m_Orden = m_Orden;
			item.m_IDColPrim = m_IDColPrim;
			item.m_IDColRel = m_IDColRel;
			return item;
		}
		
		#endregion
	}
	
	#endregion
}
