/*
 * Represents a row of xForbidden with a single string column, Class, which is also the whole
 * primary key. The setter calls SetOriginal before the assignment, and Clone copies the field onto
 * the base copy.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Objeto de negocio generado automáticamente para la tabla 'xForbidden', del espacio de nombres Cyrinex.Expertis.Engine.SystemDataObjects.
	/// </summary>
	[Serializable()]
	[Table("xForbidden")]
	public class Forbidden : DataObjectBase<Forbidden>
	{

		protected string m_Class;
		
		#region "Implementacion de propiedades"
		
		
		[Column("Class", IsPrimaryKey=true)]
		public virtual string Class 
		{ 
			get 
			{ 
				return this.m_Class;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Class = value;
			} 
		}

		#endregion
		
		#region "Implementacion de Clone"
		
		/// <summary>
		/// Assigning the string reference gives a full copy, because .NET strings cannot be changed
		/// in place.
		/// </summary>
		public override Forbidden Clone() 
		{
			Forbidden objClon = base.Clone();
			
			objClon.m_Class = this.m_Class;
			
			return objClon;
		}

		#endregion
		
		public Forbidden()
		{
		}
	}
}
