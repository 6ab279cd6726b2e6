/*
 * Carries a database identifier, name and connection string in readonly fields set once by the
 * constructor; the class is marked serializable.
 */
using System;

namespace Cyrinex.Expertis.Engine
{
	/// <summary>
	/// Database connection information.
	/// </summary>
	[Serializable]
	public class ConnectionInfo
	{
        public readonly Guid IDDataBase;
		public readonly string DataBase;
		public readonly string ConnectionString;
			
		public ConnectionInfo(Guid dataBaseId, string dataBase, string connectionString)
		{
            this.IDDataBase = dataBaseId;
			this.DataBase = dataBase;
			this.ConnectionString = connectionString;
		}
	}
}
