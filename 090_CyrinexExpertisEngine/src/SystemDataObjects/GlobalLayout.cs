/*
 * Maps a row of xGlobalLayout to a Guid key IdLayout, a Guid Programa and two strings, Grid and
 * Layout. Property setters call SetOriginal before storing, and Clone fills the base copy field by
 * field.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Objeto de negocio generado automáticamente para la tabla 'xGlobalLayout', del espacio de nombres Cyrinex.Expertis.Engine.SystemDataObjects.
	/// </summary>
	[Serializable()]
	[Table("xGlobalLayout")]
	public class GlobalLayout : DataObjectBase<GlobalLayout>
	{

		protected System.Guid m_IdLayout;
		protected System.Guid m_Programa;
		protected string m_Grid;
		protected string m_Layout;
		
		#region "Implementacion de propiedades"
		
		
		/// <summary>
		/// IdLayout alone forms the primary key. Programa is an ordinary column, so as far as this
		/// class declares, several rows may share one Programa value.
		/// </summary>
		[Column("IdLayout", IsPrimaryKey=true)]
		public virtual System.Guid IdLayout 
		{ 
			get 
			{ 
				return this.m_IdLayout;
			} 
			set 
			{ 
				this.SetOriginal();
				this.m_IdLayout = value;
			} 
		}
		
		[Column("Programa")]
		public virtual System.Guid Programa 
		{ 
			get 
			{ 
				return this.m_Programa;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Programa = value;
			} 
		}
		
		[Column("Grid")]
		public virtual string Grid 
		{ 
			get 
			{ 
				return this.m_Grid;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Grid = value;
			} 
		}
		
		/// <summary>
		/// Layout is the only column in this type marked IsComparable=false; the other three carry
		/// only their column name.
		/// </summary>
		[Column("Layout", IsComparable=false)]
		public virtual string Layout 
		{ 
			get 
			{ 
				return this.m_Layout;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Layout = value;
			} 
		}

		#endregion
		
		#region "Implementacion de Clone"
		
		/// <summary>
		/// Copies all four fields without going through the setters, so SetOriginal is not called
		/// on the copy.
		/// </summary>
		public override GlobalLayout Clone() 
		{
			GlobalLayout objClon = base.Clone();
			
			objClon.m_IdLayout = this.m_IdLayout;
			objClon.m_Programa = this.m_Programa;
			objClon.m_Grid = this.m_Grid;
			objClon.m_Layout = this.m_Layout;
			
			return objClon;
		}

		#endregion
		
		public GlobalLayout()
		{
		}
	}
}
