/*
 * Maps a row of xRelation: a relation id as the only key, the ids of two tables, a Borrar flag and
 * a name. The properties only hold values, and each setter calls SetOriginal first.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	#region Entity Relation
	
	[Table("xRelation")]
	[Serializable()]
	public class Relation : DataObjectBase<Relation>
	{
		#region Members
		
		protected Guid m_IDRel;
		protected Guid m_IDTablaPrim;
		protected Guid m_IDTablaRel;
		protected bool m_Borrar;
		protected string m_Nombre;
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
		
		[Column("IDTablaPrim")]
		public virtual Guid IDTablaPrim
		{
			get
			{
				return m_IDTablaPrim;
			}
			set
			{
				SetOriginal();
				m_IDTablaPrim = value;
			}
		}
		
		[Column("IDTablaRel")]
		public virtual Guid IDTablaRel
		{
			get
			{
				return m_IDTablaRel;
			}
			set
			{
				SetOriginal();
				m_IDTablaRel = value;
			}
		}
		
		[Column("Borrar")]
		public virtual bool Borrar
		{
			get
			{
				return m_Borrar;
			}
			set
			{
				SetOriginal();
				m_Borrar = value;
			}
		}
		
		[Column("Nombre")]
		public virtual string Nombre
		{
			get
			{
				return m_Nombre;
			}
			set
			{
				SetOriginal();
				m_Nombre = value;
			}
		}
		
		#endregion

		#region ICloneable Members
		
		/// <summary>
		/// Fields are assigned directly, so the clone's setters and their SetOriginal calls are
		/// skipped. A field added to the class must be added here too, or the clone keeps only what
		/// base.Clone set.
		/// </summary>
		public override Relation Clone()
		{
			Relation item = base.Clone();
			item.m_IDRel = m_IDRel;
			item.m_IDTablaPrim = m_IDTablaPrim;
			item.m_IDTablaRel = m_IDTablaRel;
			item.m_Borrar = m_Borrar;
			item.m_Nombre = m_Nombre;
			return item;
		}
		
		#endregion
	}
	
	#endregion
}
