/*
 * Maps a row of the xLicenseCounter table onto an object built on DataObjectBase, with CounterId
 * as the single primary key and CounterDesc as a plain column. Both setters call SetOriginal
 * before assigning, and Clone adds the two fields to the copy made by the base.
 */
using System;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Description of LicenseCounter.
	/// </summary>
	[Cyrinex.Expertis.Engine.DataObjects.Table("xLicenseCounter")]
	[Serializable()]
	public class LicenseCounter : Cyrinex.Expertis.Engine.DataObjects.DataObjectBase<LicenseCounter>
	{
		#region Internal Variables
		protected Guid m_CounterID;
		protected string m_CounterDesc;
		#endregion

		#region Public Properties
		[Cyrinex.Expertis.Engine.DataObjects.Column("CounterId", IsPrimaryKey = true)]
		public virtual Guid CounterId
		{
			get
			{
				return m_CounterID;
			}
			set
			{
				this.SetOriginal();
				m_CounterID = value;
			}
		}
		[Cyrinex.Expertis.Engine.DataObjects.Column("CounterDesc")]
		public virtual string CounterDesc
		{
			get
			{
				return m_CounterDesc;
			}
			set
			{
				this.SetOriginal();
				m_CounterDesc = value;
			}
		}
		#endregion

		/// <summary>
		/// Soporte para clonado
		/// </summary>
		public override LicenseCounter Clone()
		{
			LicenseCounter r = base.Clone();
			// The fields are set directly on the copy, so its setters and their SetOriginal calls
			// never run.
			r.m_CounterID = m_CounterID;
			r.m_CounterDesc = m_CounterDesc;
			return r;
		}
	}
}
