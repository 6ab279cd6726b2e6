/*
 * Maps a row of xGroup to six columns: the Guid key IDGrupo, a description, a Guid IDEmpresa, an
 * Admin flag and two optional Guids. Each setter calls SetOriginal before the field changes. Clone
 * copies every field onto the instance built by the base class.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Objeto de negocio generado automáticamente para la tabla 'xGroup', del espacio de nombres Cyrinex.Expertis.Engine.SystemDataObjects.
	/// </summary>
	[Serializable()]
	[Table("xGroup")]
	public class Group : DataObjectBase<Group>
	{

		protected System.Guid m_IDGrupo;
		protected string m_DescGrupo;
		protected System.Guid m_IDEmpresa;
		/// <summary>
		/// A new Group starts with Admin false, because the constructor sets no fields.
		/// </summary>
		protected bool m_Admin;
		/// <summary>
		/// IDMenu and CounterID are nullable, so a row can leave them empty. IDEmpresa is a plain
		/// Guid and always holds a value.
		/// </summary>
		protected System.Guid? m_IDMenu;
		protected System.Guid? m_CounterID;
		
		#region "Implementacion de propiedades"
		
		
		[Column("IDGrupo", IsPrimaryKey=true)]
		public virtual System.Guid IDGrupo 
		{ 
			get 
			{ 
				return this.m_IDGrupo;
			} 
			set 
			{ 
				this.SetOriginal();
				this.m_IDGrupo = value;
			} 
		}
		
		[Column("DescGrupo")]
		public virtual string DescGrupo 
		{ 
			get 
			{ 
				return this.m_DescGrupo;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_DescGrupo = value;
			} 
		}
		
		[Column("IDEmpresa")]
		public virtual System.Guid IDEmpresa 
		{ 
			get 
			{ 
				return this.m_IDEmpresa;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_IDEmpresa = value;
			} 
		}
		
		[Column("Admin")]
		public virtual bool Admin 
		{ 
			get 
			{ 
				return this.m_Admin;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Admin = value;
			} 
		}
		
		[Column("IDMenu")]
		public virtual System.Guid? IDMenu 
		{ 
			get 
			{ 
				return this.m_IDMenu;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_IDMenu = value;
			} 
		}
		
		[Column("CounterID")]
		public virtual System.Guid? CounterID 
		{ 
			get 
			{ 
				return this.m_CounterID;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_CounterID = value;
			} 
		}

		#endregion
		
		#region "Implementacion de Clone"
		
		/// <summary>
		/// Copies the fields directly and bypasses the setters. Nullable values keep their empty
		/// state, so a null IDMenu stays null in the copy.
		/// </summary>
		public override Group Clone() 
		{
			Group objClon = base.Clone();
			
			objClon.m_IDGrupo = this.m_IDGrupo;
			objClon.m_DescGrupo = this.m_DescGrupo;
			objClon.m_IDEmpresa = this.m_IDEmpresa;
			objClon.m_Admin = this.m_Admin;
			objClon.m_IDMenu = this.m_IDMenu;
			objClon.m_CounterID = this.m_CounterID;
			
			return objClon;
		}

		#endregion
		
		public Group()
		{
		}
	}
}
