/*
 * Maps a row of xLoadBalance with a single string column, Machine, which is its primary key. The
 * setter calls SetOriginal first, and Clone copies the field onto the base copy.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Objeto de negocio generado automáticamente para la tabla 'xLoadBalance', del espacio de nombres Cyrinex.Expertis.Engine.SystemDataObjects.
	/// </summary>
	[Serializable()]
	[Table("xLoadBalance")]
	public class LoadBalance : DataObjectBase<LoadBalance>
	{

		protected string m_Machine;
		
		#region "Implementacion de propiedades"
		
		
		[Column("Machine", IsPrimaryKey=true)]
		public virtual string Machine 
		{ 
			get 
			{ 
				return this.m_Machine;
			} 
			set 
			{ 
				this.SetOriginal();
				this.m_Machine = value;
			} 
		}

		#endregion
		
		#region "Implementacion de Clone"
		
		public override LoadBalance Clone() 
		{
			LoadBalance objClon = base.Clone();
			
			objClon.m_Machine = this.m_Machine;
			
			return objClon;
		}

		#endregion
		
		/// <summary>
		/// The key starts null because the constructor assigns nothing.
		/// </summary>
		public LoadBalance()
		{
		}
	}
}
