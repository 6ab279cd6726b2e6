/*
 * Maps one row of the xProgramTraslation table: a program's Traduccion and TraduccionForm texts in
 * one language, keyed by the pair of program and language ids. Every setter calls SetOriginal
 * before storing, and Clone copies the fields on top of what base.Clone returns.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	#region Entity ProgramTraslation
	
	[Table("xProgramTraslation")]
	[Serializable()]
	public class ProgramTraslation : DataObjectBase<ProgramTraslation>
	{
		#region Members
		
		protected Guid m_IDPrograma;
		protected Guid m_IDIdioma;
		protected string m_Traduccion;
		protected string m_TraduccionForm;
		#endregion

		#region Public Properties
		
		[Column("IDPrograma", IsPrimaryKey = true)]
		public virtual Guid IDPrograma
		{
			get
			{
				return m_IDPrograma;
			}
			set
			{
				// SetOriginal runs before the field is overwritten, and with no check for an equal
				// value, so even setting the same value goes through it.
				SetOriginal();
				m_IDPrograma = value;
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
		
		[Column("TraduccionForm")]
		public virtual string TraduccionForm
		{
			get
			{
				return m_TraduccionForm;
			}
			set
			{
				SetOriginal();
				m_TraduccionForm = value;
			}
		}
		
		#endregion

		#region ICloneable Members
		
		public override ProgramTraslation Clone()
		{
			ProgramTraslation item = base.Clone();
			item.m_IDPrograma = m_IDPrograma;
			item.m_IDIdioma = m_IDIdioma;
			item.m_Traduccion = m_Traduccion;
			item.m_TraduccionForm = m_TraduccionForm;
			return item;
		}
		
		#endregion
	}
	
	#endregion
}
