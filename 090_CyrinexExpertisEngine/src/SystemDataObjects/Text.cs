/*
 * Maps a row of xText: a text id as key, a domain, the text itself and an optional creation date.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	#region Entity Text
	
	[Table("xText")]
	[Serializable()]
	public class Text : DataObjectBase<Text>
	{
		#region Members
		
		protected Guid m_IDText;
		protected string m_Domain;
		protected string m_TextValue;
		/// <summary>
		/// Nullable, so a row may lack a creation date; nothing in this class fills it in.
		/// </summary>
		protected DateTime? m_FechaCreacion;
		#endregion

		#region Public Properties
		
		[Column("IDText", IsPrimaryKey = true)]
		public virtual Guid IDText
		{
			get
			{
				return m_IDText;
			}
			set
			{
				SetOriginal();
				m_IDText = value;
			}
		}
		
		[Column("Domain")]
		public virtual string Domain
		{
			get
			{
				return m_Domain;
			}
			set
			{
				SetOriginal();
				m_Domain = value;
			}
		}
		
		/// <summary>
		/// The property cannot be called Text, since C# forbids a member named like its enclosing
		/// class, so TextValue maps the Text column.
		/// </summary>
		[Column("Text")]
		public virtual string TextValue
		{
			get
			{
				return m_TextValue;
			}
			set
			{
				SetOriginal();
				m_TextValue = value;
			}
		}
		
		[Column("FechaCreacion")]
		public virtual DateTime? FechaCreacion
		{
			get
			{
				return m_FechaCreacion;
			}
			set
			{
				SetOriginal();
				m_FechaCreacion = value;
			}
		}
		
		#endregion

		#region ICloneable Members
		
		public override Text Clone()
		{
			Text item = base.Clone();
			item.m_IDText = m_IDText;
			item.m_Domain = m_Domain;
			item.m_TextValue = m_TextValue;
			item.m_FechaCreacion = m_FechaCreacion;
			return item;
		}
		
		#endregion
	}
	
	#endregion
}
