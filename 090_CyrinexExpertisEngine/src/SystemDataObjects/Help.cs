/*
 * Maps a row of xHelp to seven columns: the Guid key IDHelp, the strings Alias, DescHelp, FileHelp
 * and XmlText, an int HelpType and an optional int OrdenHelp. Every setter calls SetOriginal
 * before it overwrites its field. Clone copies all seven fields onto the instance returned by the
 * base class.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Objeto de negocio generado automáticamente para la tabla 'xHelp', del espacio de nombres Cyrinex.Expertis.Engine.SystemDataObjects.
	/// </summary>
	[Serializable()]
	[Table("xHelp")]
	public class Help : DataObjectBase<Help>
	{

		protected System.Guid m_IDHelp;
		protected string m_Alias;
		protected string m_DescHelp;
		protected string m_FileHelp;
		protected int m_HelpType;
		/// <summary>
		/// OrdenHelp is nullable, so a row may carry no order value. HelpType, by contrast, always
		/// holds an int and is 0 on a new instance.
		/// </summary>
		protected int? m_OrdenHelp;
		protected string m_XmlText;
		
		#region "Implementacion de propiedades"
		
		
		[Column("IDHelp", IsPrimaryKey=true)]
		public virtual System.Guid IDHelp 
		{ 
			get 
			{ 
				return this.m_IDHelp;
			} 
			set 
			{ 
				this.SetOriginal();
				this.m_IDHelp = value;
			} 
		}
		
		[Column("Alias")]
		public virtual string Alias 
		{ 
			get 
			{ 
				return this.m_Alias;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_Alias = value;
			} 
		}
		
		[Column("DescHelp")]
		public virtual string DescHelp 
		{ 
			get 
			{ 
				return this.m_DescHelp;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_DescHelp = value;
			} 
		}
		
		[Column("FileHelp")]
		public virtual string FileHelp 
		{ 
			get 
			{ 
				return this.m_FileHelp;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_FileHelp = value;
			} 
		}
		
		[Column("HelpType")]
		public virtual int HelpType 
		{ 
			get 
			{ 
				return this.m_HelpType;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_HelpType = value;
			} 
		}
		
		[Column("OrdenHelp")]
		public virtual int? OrdenHelp 
		{ 
			get 
			{ 
				return this.m_OrdenHelp;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_OrdenHelp = value;
			} 
		}
		
		/// <summary>
		/// XmlText is the only column in this type marked IsComparable=false.
		/// </summary>
		[Column("XmlText", IsComparable=false)]
		public virtual string XmlText 
		{ 
			get 
			{ 
				return this.m_XmlText;
			} 
			set 
			{ 
				this.SetOriginal(); 
				this.m_XmlText = value;
			} 
		}

		#endregion
		
		#region "Implementacion de Clone"
		
		/// <summary>
		/// Copies every field directly and skips the setters. The strings are shared by reference,
		/// which cannot cause trouble because strings are immutable.
		/// </summary>
		public override Help Clone() 
		{
			Help objClon = base.Clone();
			
			objClon.m_IDHelp = this.m_IDHelp;
			objClon.m_Alias = this.m_Alias;
			objClon.m_DescHelp = this.m_DescHelp;
			objClon.m_FileHelp = this.m_FileHelp;
			objClon.m_HelpType = this.m_HelpType;
			objClon.m_OrdenHelp = this.m_OrdenHelp;
			objClon.m_XmlText = this.m_XmlText;
			
			return objClon;
		}

		#endregion
		
		public Help()
		{
		}
	}
}
