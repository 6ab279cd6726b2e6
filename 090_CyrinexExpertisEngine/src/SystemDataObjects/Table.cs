/*
 * Maps a row of xTable: a table id as key, a table name and a comment, with SetOriginal called in
 * each setter before the value changes.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	#region Entity Table
	
	[Table("xTable")]
	[Serializable()]
	public class Table : DataObjectBase<Table>
	{
		#region Members
		
		protected Guid m_IdTabla;
		protected string m_Tabla;
		protected string m_Comentario;
		#endregion

		#region Public Properties
		
		/// <summary>
		/// The property is spelled IDTabla, but the column attribute and the field say IdTabla, so
		/// the two names differ in case.
		/// </summary>
		[Column("IdTabla", IsPrimaryKey = true)]
		public virtual Guid IDTabla
		{
			get
			{
				return m_IdTabla;
			}
			set
			{
				SetOriginal();
				m_IdTabla = value;
			}
		}
		
		[Column("Tabla")]
		public virtual string Tabla
		{
			get
			{
				return m_Tabla;
			}
			set
			{
				SetOriginal();
				m_Tabla = value;
			}
		}
		
		[Column("Comentario")]
		public virtual string Comentario
		{
			get
			{
				return m_Comentario;
			}
			set
			{
				SetOriginal();
				m_Comentario = value;
			}
		}
		
		#endregion

		#region ICloneable Members
		
		public override Table Clone()
		{
			Table item = base.Clone();
			item.m_IdTabla = m_IdTabla;
			item.m_Tabla = m_Tabla;
			item.m_Comentario = m_Comentario;
			return item;
		}
		
		#endregion
	}
	
	#endregion
}
