/*
 * Maps a row of xReport: a report id as key, an alias, a description, a name, an integer type id,
 * a printer, a link field and an optional entity id. Setters call SetOriginal before storing, and
 * Clone copies all eight fields.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	#region Entity Report
	
	[Table("xReport")]
	[Serializable()]
	public class Report : DataObjectBase<Report>
	{
		#region Members
		
		protected Guid m_IDInforme;
		protected string m_Alias;
		protected string m_DescInforme;
		protected string m_NombInforme;
		/// <summary>
		/// A plain int with no enum tied to it in this class, so any number is accepted.
		/// </summary>
		protected int m_IDTipoInforme;
		protected string m_Impresora;
		protected string m_LinkField;
		/// <summary>
		/// Nullable, so a report may have no entity; a null is stored as is and copied by Clone.
		/// </summary>
		protected Guid? m_IDEntidad;
		
		#endregion

		#region Public Properties
		
		[Column("IDInforme", IsPrimaryKey = true)]
		public virtual Guid IDInforme
		{
			get
			{
				return m_IDInforme;
			}
			set
			{
				SetOriginal();
				m_IDInforme = value;
			}
		}
		
		[Column("Alias")]
		public virtual string Alias
		{
			get
			{
				return m_Alias;
			}
			set
			{
				SetOriginal();
				m_Alias = value;
			}
		}
		
		[Column("DescInforme")]
		public virtual string DescInforme
		{
			get
			{
				return m_DescInforme;
			}
			set
			{
				SetOriginal();
				m_DescInforme = value;
			}
		}
		
		[Column("NombInforme")]
		public virtual string NombInforme
		{
			get
			{
				return m_NombInforme;
			}
			set
			{
				SetOriginal();
				m_NombInforme = value;
			}
		}
		
		[Column("IDTipoInforme")]
		public virtual int IDTipoInforme
		{
			get
			{
				return m_IDTipoInforme;
			}
			set
			{
				SetOriginal();
				m_IDTipoInforme = value;
			}
		}
		
		[Column("Impresora")]
		public virtual string Impresora
		{
			get
			{
				return m_Impresora;
			}
			set
			{
				SetOriginal();
				m_Impresora = value;
			}
		}
		
		[Column("LinkField")]
		public virtual string LinkField
		{
			get
			{
				return m_LinkField;
			}
			set
			{
				SetOriginal();
				m_LinkField = value;
			}
		}
		
		[Column("IDEntidad")]
		public virtual Guid? IDEntidad
		{
			get
			{
				return m_IDEntidad;
			}
			set
			{
				SetOriginal();
				m_IDEntidad = value;
			}
		}
		
		#endregion

		#region ICloneable Members
		
		public override Report Clone()
		{
			// base.Clone already returns a Report, since the override's signature must match the
			// generic base, so no cast is needed before the fields are set.
			Report item = base.Clone();
			item.m_IDInforme = m_IDInforme;
			item.m_Alias = m_Alias;
			item.m_DescInforme = m_DescInforme;
			item.m_NombInforme = m_NombInforme;
			item.m_IDTipoInforme = m_IDTipoInforme;
			item.m_Impresora = m_Impresora;
			item.m_LinkField = m_LinkField;
			item.m_IDEntidad = m_IDEntidad;
			return item;
		}
		
		#endregion
	}
	
	#endregion
}
