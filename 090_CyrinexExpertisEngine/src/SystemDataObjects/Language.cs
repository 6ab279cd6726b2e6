/*
 * Maps a row of xLanguage with two columns, the Guid key IDIdioma and the text DescIdioma. Setters
 * call SetOriginal before storing, and Clone copies both fields onto the base copy.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Objeto de negocio generado automáticamente para la tabla 'xLanguage', del espacio de nombres Cyrinex.Expertis.Engine.SystemDataObjects.
	/// </summary>
	[Serializable()]
	[Table("xLanguage")]
	public class Language : DataObjectBase<Language>
	{

		protected System.Guid m_IDIdioma;
		protected string m_DescIdioma;
		
		#region "Implementacion de propiedades"
		
		
		[Column("IDIdioma", IsPrimaryKey=true)]
		public virtual System.Guid IDIdioma 
		{ 
			get 
			{ 
				return this.m_IDIdioma;
			} 
			set 
			{ 
				this.SetOriginal();
				this.m_IDIdioma = value;
			} 
		}
		
		[Column("DescIdioma")]
		public virtual string DescIdioma 
		{ 
			get 
			{ 
				return this.m_DescIdioma;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_DescIdioma = value;
			} 
		}

		#endregion
		
		#region "Implementacion de Clone"
		
		/// <summary>
		/// The copy's fields are written directly, so neither the setters nor SetOriginal run for
		/// it.
		/// </summary>
		public override Language Clone() 
		{
			Language objClon = base.Clone();
			
			objClon.m_IDIdioma = this.m_IDIdioma;
			objClon.m_DescIdioma = this.m_DescIdioma;
			
			return objClon;
		}

		#endregion
		
		/// <summary>
		/// Sets nothing, so DescIdioma is null until it is assigned.
		/// </summary>
		public Language()
		{
		}
	}
}
