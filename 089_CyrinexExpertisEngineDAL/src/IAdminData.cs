using System.Collections.Generic;
using System.Data;
using System.Data.Common;

namespace Cyrinex.Expertis.Engine.DAL
{
    /// <summary>
    /// How to execute a command.
    /// </summary>
    public enum ExecuteCommand
    {
        ExecuteNonQuery,
        ExecuteReader,
        ExecuteScalar,
        ExecuteXmlReader,
        // Other names the data providers use for the same modes (the reader mode gives a table).
        NonQuery = ExecuteNonQuery,
        DataTable = ExecuteReader,
        Fill = ExecuteReader,
        XmlReader = ExecuteXmlReader,
        FillDataTable = ExecuteReader,
        DataSet = ExecuteReader,
        Execute = ExecuteNonQuery,
        // The production planner's name of the default mode, a statement that returns no rows.
        Defaulted = ExecuteNonQuery,
        // The configurator's name of a query that gives a table.
        Search = ExecuteReader,
        // The files part's name of a statement run for its effect alone (a delete).
        NoAction = ExecuteNonQuery
    }
    /// <summary>
    /// Database access contract. The Sys variants run against the system database; the others run
    /// against the session's data database.
    /// </summary>
    public interface IAdminData
	{
		#region Data access methods - Deprecated, not use them, use DbConnection instead

        System.Data.DataTable GetDataDb(string sql, bool withSchema, bool system);
        
        System.Data.DataTable GetDataDb(string sql, IFilter filter, bool system, bool withSchema);
		
        System.Data.DataTable GetDataDbFromSP(string storedProcedure, bool withSchema, bool system, object[] parameters);

        /// <summary>
        /// Compose a filter for AdminData
        /// </summary>
        /// <param name="filter">The <see cref="IFilter"/> to compose.</param>
        /// <returns>Filter to use in AdminData.</returns>
        string ComposeFilter(IFilter filter);
	    
        #endregion Data access methods - Now only used in base classes, use DbConnection instead

		#region Data Access methods - Use these methods with the all new DbConnection methods.

        /// <summary>
        /// Executes a non query stored procedure.
        /// </summary>
        /// <param name="procedureName">Name of the procedure.</param>
        /// <param name="params">The params.</param>
        /// <returns>Number of rows affected.</returns>
        int ExecuteNonQuery(string procedureName, params object[] @params);

		/// <summary>
        /// Execute the command on the Database.
        /// </summary>
        /// <param name="command">Command to execute.</param>
        /// <param name="executeMode">How to execute the command. </param>
        /// <returns>An object containing the return value of the command.</returns>
		object Execute(DbCommand command, ExecuteCommand executeMode);
        
        System.Data.DataTable Execute(string procName, params object[] @params);

        /// <summary>
        /// numberOfQuerys sets how many result sets the command is expected to produce.
        /// </summary>
        object Execute(string procName, int numberOfQuerys, params object[] @params);
        /// <summary>
        /// Executes a System Data Base non query stored procedure.
        /// </summary>
        /// <param name="procedureName">Name of the procedure.</param>
        /// <param name="params">The params.</param>
        /// <returns>Number of rows affected.</returns>
        int ExecuteNonQuerySys(string procedureName, params object[] @params);

        /// <summary>
        /// Executes the system database command.
        /// </summary>
        /// <param name="command">The command.</param>
        /// <param name="executeMode">The execute mode.</param>
        /// <returns></returns>
		object ExecuteSys(DbCommand command, ExecuteCommand executeMode);

        System.Data.DataTable ExecuteSys(string procedureName, params object[] @params);

        /// <summary>
        /// Same as Execute with a result-set count, but against the system database.
        /// </summary>
        object ExecuteSys(string procedureName, int numberOfQuerys, params object[] @params);

        #endregion Data Access methods - Use these methods with the all new DbConnection methods.

        #region Get DbCommands and DbConnection

        /// <summary>
        /// Gets a new command refernece to the data layer adecuate DbCommand.
        /// </summary>
        /// <returns>The new DbCommand</returns>
        DbCommand GetEmptyCommand();

        /// <summary>
        /// Gets a new command for the the stored procedure name passed with Expertis Data layer.
        /// </summary>
        /// <param name="procedureName">The name of stored procedure.</param>
        /// <param name="params">The params for the stored procedure.</param>
        /// <returns>DbCommand asociated with the stored procedure.</returns>
        DbCommand GetCommand(string procedureName, int numberOfQuerys, params object[] @params);

        /// <summary>
        /// Gets a new DbConnection for the current data layer.
        /// </summary>
        /// <param name="connectionString">The connection string to use on the returned connection.</param>
        /// <returns>A non open DbConnection reference.</returns>
        DbConnection GetConnection(string connectionString);

        #endregion Get DbCommands and DbConnection

        #region AutoNumeric Methods

        /// <summary>
        /// Reads the current auto-number value; UpdateAutoNumeric stores a new one.
        /// </summary>
        int GetAutoNumeric();

        void UpdateAutoNumeric(int value);

        #endregion AutoNumeric Methods

        #region Navigation methods

        /// <summary>
        /// Devuelve, filtrando con los criterios pasados, el registro del viewname anterior o posterior al pasado como parámetro.
        /// </summary>
        /// <param name="currentPosition">Registro desde el que se parte para hacer un <c>goto</c>.</param>
        /// <param name="view">Indica la vista o tabla que queremos explorar, desde donde queremos recuperar datos.</param>
        /// <param name="recordNavigate">Indica el sentido en el que queremos movernos</param>
        /// <param name="filter">Filtro utilizado en la navegación.</param>
        /// <param name="profileFilter">profileFilter</param>
        /// <returns>Datatable con el registro resultante de la navegación.</returns>
        DataTable GoToRecord(DataTable currentPosition, string view, DataProviderActions recordNavigate, IFilter filter,
                             ProfileFilter profileFilter);

        /// <summary>
        /// Devuelve un dataset con la información de los menús por usuario.
        /// La información no esta filtrada por ningún perfil de usuario.
        /// </summary>
        /// <param name="userId">Identificador unico de usuario.</param>
        /// <returns>DataSet con las tablas relacionadas con la información de usuario, perfiles y programas.</returns>
        DataSet GetUserMenuPrograms(System.Guid userId);

        #endregion

        #region SelectBuilder Methods

        SelectBuilder GetSelectBuilder();

        #endregion SelectBuilder Methods

        #region System Utilities

        /// <summary>
        /// Desencripta el password protegido en el connection string dado.
        /// </summary>
        /// <param name="connectionString">connection string al que se le tiene que desencripta la contraseña</param>
        /// <returns></returns>
        string DecryptPassword(string connectionString);

        /// <summary>
        /// Utility function to set the profile criteria filter table name and filter from a given Profile filter and query.
        /// </summary>
        /// <param name="sentence">The query to set the profile criteria for.</param>
        /// <param name="profileFilter"></param>
        /// <returns></returns>
        string SetProfileCriteria(string sentence, ProfileFilter profileFilter);

        #endregion System Utilities

		#region Métodos relacionados con alertas

        /// <summary>
        /// Ejecuta el filtro de la alerta en la base de datos local y en la transaccional si es necesario,
        /// Deja los resultados en una tabla que se devuelve en el resultado.
        /// </summary>
        /// <param name="from">Criterio FROM de la alarma.</param>
        /// <param name="filter">Filtro de la alarma.</param>
        /// <returns></returns>
        DataTable MatchAlert(string from, IFilter filter);

        /// <summary>
        /// Devuelve los destinatarios de la alerta que cumplen los criterios from y where de
        /// la alerta pasada como parámetro.
        /// </summary>
        /// <param name="from">Criterio FROM de la alarma.</param>
        /// <param name="select">Criterio Select de la alarma.</param>
        /// <param name="filter">Criterio Filter de la alarma.</param>
        /// <returns></returns>
        string[] GetAlertRecipients(string from, string select, IFilter filter);

        /// <summary>
        /// Devuelve los valores que forman parte de la alerta.
        /// </summary>
        /// <param name="from">Criterio from de la Alerta.</param>
        /// <param name="select">Criterio Select de la Alerta.</param>
        /// <param name="filter">Criterio del Filter de la Alerta.</param>
        /// <returns></returns>
        DataTable GetAlertValues(string from, string select, IFilter filter);

        /// <summary>
        /// Comprueba si el filtro de comparación provoca una condición que incumple las restricciones
        /// del filtro Where (cuando se establece en el filtro de la consulta el campo de comparación con sentencias
        /// predecibles que no toman valores del result-set de la consulta.
        /// </summary>
        /// <param name="filter">Filtro de consulta.</param>
        /// <param name="from">Clausula from de la consulta.</param>
        /// <returns>True si la consulta modifica la clausula Where false en caso contrario.</returns>
        bool AlertFilterExecute(IFilter filter, string from);
		#endregion Métodos relacionados con alertas

		#region Database specific methods - Use these methods with the all new DbConnection methods.

        /// <summary>
        /// Turns a column name into the form used by the underlying database.
        /// </summary>
        string GetColumnName(string column);

        /// <summary>
        /// Builds a parameter name for a field using the provider's own naming rule.
        /// </summary>
        string CreateParameterName(string field);

		/// <summary>
		/// Clears stored server checks for a process, limited to the given filter type.
		/// </summary>
		void DeleteServerChecks(System.Guid processId, FilterType type);

        /// <summary>
        /// Composes a query with the satellites tables LEFT JOINED to the main table as used
        /// on DataSchemas.
        /// </summary>
        /// <param name="mainTable">TableSchema of the main table.</param>
        /// <param name="satelliteTables">List of satellite tables.</param>
        /// <returns>Query</returns>
        string ComposeQuerySatellites(TableSchema mainTable, IList<TableSchema> satelliteTables);

        /// <summary>
        /// Returns the type used to extract data for this database provider.
        /// </summary>
        System.Type GetExtractorType();

        /// <summary>
        /// Builds the insert, update or delete command that matches the UpdateInfo state.
        /// </summary>
        DbCommand GetCommandForUpdate(UpdateInfo updateInfo);

        int ExecuteNonQuery(DbCommand command);

        /// <summary>
        /// Copies every row of the table into the database in a single bulk operation.
        /// </summary>
        void BulkCopy(DataTable data);

        /// <summary>
        /// Lists the field structure of the database schema; GetDBRelations does the same for
        /// relations.
        /// </summary>
        IList<DBStructure.DBField> GetDBFields();

        IList<DBStructure.DBRelation> GetDBRelations();

        #endregion Database specific methods - Use this all methods with the normal methods.
	}
    
}
