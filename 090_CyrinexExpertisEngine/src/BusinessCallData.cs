using System;
using System.Data;

namespace Cyrinex.Expertis.Engine
{
	/// <summary>
	/// Class that stores information about a business rule execution
	/// </summary>
	[Serializable]
	public class BusinessCallData
	{
		/// <summary>
		/// Current data copy
		/// </summary>
		public BusinessData Context = new BusinessData();
		/// <summary>
		/// New data copy (If it was modified)
		/// </summary>
		public BusinessData NewData = new BusinessData();
		/// <summary>
		/// Data copy (As in the database)
		/// </summary>
		public BusinessData CurrentData = new BusinessData();

		/// <summary>
		/// Set the current data copy
		/// </summary>
		/// <param name="data">Data row</param>
		/// <param name="version">Row version</param>
		public void SetCurrentData(DataRow data, DataRowVersion version = DataRowVersion.Default)
		{
			// Unlike the other setters, the row version can be chosen here, for example Original
			// to take values as they were before edits.
			FillBusinessData(CurrentData, data, version);
		}

		/// <summary>
		/// Set the current data copy
		/// </summary>
		/// <param name="data">Data row</param>
		public void SetContext(DataRow data)
		{
			FillBusinessData(Context, data, DataRowVersion.Default);
		}

		/// <summary>
		/// Set the new data copy
		/// </summary>
		/// <param name="data">Data row</param>
		public void SetNewData(DataRow data)
		{
			FillBusinessData(NewData, data, DataRowVersion.Default);
		}

		private void FillBusinessData(BusinessData business, DataRow data, DataRowVersion version)
		{
			// Clearing first means columns from an earlier row never remain in the snapshot.
			business.Clear();
			foreach(DataColumn col in data.Table.Columns)
			{
				// Keys are column names, one per column of the row's table, read at the requested
				// version.
				business.Add(col.ColumnName, data[col, version]);
			}
		}
	}
}
