/*
 * Maps a row of xReportTraslation: a report's Traduccion text in one language, keyed by the pair
 * of report and language ids. It mirrors ProgramTraslation without the form text.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	#region Entity ReportTraslation
	
	[Table("xReportTraslation")]
	[Serializable()]
	public class ReportTraslation : DataObjectBase<ReportTraslation>
	{
		#region Members
		
		protected Guid m_IDInforme;
		protected Guid m_IDIdioma;
		protected string m_Traduccion;
		#endregion

		#region Public Properties
		
		/// <summary>
		/// IDInforme and IDIdioma are both key columns, so one report has at most one row per
		/// language.
		/// </summary>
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
		
		[Column("IDIdioma", IsPrimaryKey = true)]
		public virtual Guid IDIdioma
		{
			get
			{
				return m_IDIdioma;
			}
			set
			{
				SetOriginal();
				m_IDIdioma = value;
			}
		}
		
		[Column("Traduccion")]
		public virtual string Traduccion
		{
			get
			{
				return m_Traduccion;
			}
			set
			{
				SetOriginal();
				m_Traduccion = value;
			}
		}
		
		#endregion

		#region ICloneable Members
		
		public override ReportTraslation Clone()
		{
			ReportTraslation item = base.Clone();
			item.m_IDInforme = m_IDInforme;
			item.m_IDIdioma = m_IDIdioma;
			// Strings are immutable, so sharing this reference with the clone links no state.
			item.m_Traduccion = m_Traduccion;
			return item;
		}
		
		#endregion
	}
	
	#endregion
}
