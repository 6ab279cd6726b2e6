/*
 * Maps a row of the xTextTraslation table onto an object built on DataObjectBase, keyed by the
 * pair IDText and IDIdioma, with Traduccion as a plain column. Every setter calls SetOriginal
 * before assigning, and Clone copies all three fields onto the copy made by the base.
 */
using System;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Description of TextTraslation.
	/// </summary>
	[Cyrinex.Expertis.Engine.DataObjects.Table("xTextTraslation")]
	[Serializable]
	public class TextTraslation : Cyrinex.Expertis.Engine.DataObjects.DataObjectBase<TextTraslation>
	{
		#region Internal Variables
		protected Guid m_IDText;
		protected Guid m_IDIdioma;
		protected string m_Traduccion;
		#endregion

		#region Public Properties
		[Cyrinex.Expertis.Engine.DataObjects.Column("IDText", IsPrimaryKey = true)]
		public virtual Guid IDText
		{
			get
			{
				return m_IDText;
			}
			set
			{
				// Calling SetOriginal first lets it act while the object still holds its previous
				// key value.
				this.SetOriginal();
				m_IDText = value;
			}
		}
		[Cyrinex.Expertis.Engine.DataObjects.Column("IDIdioma", IsPrimaryKey = true)]
		public virtual Guid IDIdioma
		{
			get
			{
				return m_IDIdioma;
			}
			set
			{
				this.SetOriginal();
				m_IDIdioma = value;
			}
		}
		[Cyrinex.Expertis.Engine.DataObjects.Column("Traduccion")]
		public virtual string Traduccion
		{
			get
			{
				return m_Traduccion;
			}
			set
			{
				this.SetOriginal();
				m_Traduccion = value;
			}
		}
		#endregion

		/// <summary>
		/// Soporte para clonado
		/// </summary>
		public override TextTraslation Clone()
		{
			TextTraslation r = base.Clone();
			// Fields are assigned directly so that building the copy does not go through
			// SetOriginal.
			r.m_IDText = m_IDText;
			r.m_IDIdioma = m_IDIdioma;
			r.m_Traduccion = m_Traduccion;
			return r;
		}
	}
}
