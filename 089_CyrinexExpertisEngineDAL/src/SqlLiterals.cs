/*
 * Holds shared string constants: SQL clause fragments padded with spaces so they can be joined by
 * plain concatenation, names of stored procedures and system tables, a configuration file name,
 * and Spanish error messages. Because these are public const fields, their values are copied into
 * each calling assembly at build time, so changing one requires rebuilding those callers.
 */
namespace Cyrinex.Expertis.Engine.DAL
{
    public static class SqlLiterals
    {
        /// <summary>
        /// Opening fragments carry only a trailing space, so joining SELECTCLAUSE, AllColumns,
        /// FROMCLAUSE and a table T gives "select * from T".
        /// </summary>
        public const string SELECTCLAUSE = "select "; 
        public const string AllColumns = "*";
        /// <summary>
        /// Same text as SELECTCLAUSE plus AllColumns with no gap, so SELECTCLAUSEALL + FROMCLAUSE +
        /// T also gives "select * from T".
        /// </summary>
        public const string SELECTCLAUSEALL = "select *";
        /// <summary>
        /// Mid-statement fragments are padded on both sides so they can sit between two names.
        /// </summary>
        public const string FROMCLAUSE = " from ";
        public const string ORDERBYCLAUSE = " order by ";
        public const string NULLSFIRST = " NULLS FIRST ";
        public const string SETCLAUSE = " set ";
        public const string UPDATECLAUSE = "update ";
        public const string VALUESCLAUSE = " values ";
        public const string INSERTCLAUSE = "insert into ";
        public const string DELETECLAUSE = "delete from ";
        public const string SETOPERATOR = " = ";
        public const string cNULL = @"null";
        public const string WHERECLAUSE = " where ";
        public const string cExec = "exec ";
        public const string DATACONFIGFILE = "System.config";
		/// <summary>
		/// These messages name DATACONFIGFILE and the xApplication and xDatabase tables in their
		/// text, so renaming those means editing these strings too.
		/// </summary>
		public const string MSG_CONFIGFILE_ERROR = "El Fichero de configuracion de datos System.config no está correctamente configurado.";
        public const string MSG_NOCONNECTION_ERROR = "No existe ninguna conexión a base de datos para la sesión en curso";
        public const string MSG_CONFIGXAPPLICATION_ERROR = "No se ha configurado la autenticación para la aplicación.\r\nConfigure la tabla xApplication de la Base de Datos de Sistema.";
        public const string MSG_NOEXISTSDATABASE_ERROR = "No existe información sobre la base de datos en tabla xDatabase";
        public const string ConnStringAppName = "Expertis.Engine";
        /// <summary>
        /// From here on the values are stored procedure and system table names, which must match
        /// the database objects exactly.
        /// </summary>
        public const string USERSDATABASES_PROC_NAME = "GetUserDatabases";
        public const string ENUMS_TABLE = "GetUserEnumerates";
        public const string AUTHENTICATION_MODE = "GetAuthenticationMode";
        public const string JOB_TABLE = "xJob";
        public const string JOBHISTORY_TABLE = "xJobHistory";
        public const string JOBSCHEDULE_TABLE = "xJobSchedule";
        public const string LOGIN_PROC_NAME = "Login";
        public const string VALIDATEUSER_PROC_NAME = "ValidateUser";
        public const string LOGINJOB_PROC_NAME = "LoginJob";
        public const string USERPROFILE_PROC_NAME = "GetUserProfile";
        public const string JOBHISTORY_PROC_NAME = "GetJobHistory";
        public const string SETJOBCURRENTHISTORY_PROC_NAME = "SetCurrentHistoryMessage ";
        public const string JOBSCHEDULE_PROC_NAME = "GetJobSchedule";
        public const string JOBPARAMETER_PROC_NAME = "GetJobParameter";
        public const string JOBS_PROC_NAME = "GetJobsInfo";
        public const string PROGRAMREPORTS_PROC_NAME = "GetUserReport ";
        public const string USERREPORT_PROC_NAME = "GetReport ";
        public const string PROGRAMACTION_PROC_NAME = "GetProgramAction ";
        public const string MANAGERLAYOUT_PROC_NAME = "GetManagerLayout ";
        public const string DICTIONARY_PROC_NAME = "GetDictionary ";
        public const string ADDTOFAVORITE = "AddProgramToFavorite";
        public const string REMOVEFROMFAVORITE = "DeleteProgramFromFavorite";
        public const string REMOVEFROMLASTUSED = "DeleteLastUsedPrograms";
        public const string ADDTOLASTUSED = "AddLastUsedProgram";
        public const string NOPK_MESSAGE = "La tabla | no tiene clave primaria. Es necesario crearla.";
        public const string ENTERPRISE_PROC_NAME = "EnterpriseGet";
        public const string ENTERPRISE_REGISTER_PROC_NAME="EnterpriseRegister";
    }
}
