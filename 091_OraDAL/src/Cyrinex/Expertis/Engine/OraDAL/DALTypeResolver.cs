using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using Oracle.DataAccess.Client;
using Oracle.DataAccess.Types;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Engine.OraDAL
{
    public delegate object ExtractValueDelegate(OracleDataReader dataReader, int columnIndex);

    internal interface IOraTypeResolver
    {
        OracleParameter CreateParameter(string name, object value);
        List<ExtractValueDelegate> GetExtractors(DataTable dataTable);
        Type GetTypeFromSchemaRow(DataRow schemaRow);
        string Format(bool value);
        string Format(Guid value);
    } //end interface

    public class OraTypeResolver : IOraTypeResolver
    {
        #region IOraTypeResolver Members

        //en ORACLE si en el esquema viene un campo de tipo char(36) y que contiene un GUID su tipo debe ser considerado Guid
        //esto no ocurre en SQLServer donde estos tipos son reflejados como tipos nativos pero a través del OracleDataReader no es asi.
        public Type GetTypeFromSchemaRow(DataRow schemaRow)
        {
            if ((schemaRow[SchemaTableColumn.DataType] == typeof (string))
                && ((int) schemaRow[SchemaTableColumn.ColumnSize] == 36))
            {
                return typeof (Guid);
            }

            if ((schemaRow[SchemaTableColumn.DataType] == typeof (short)))
            {
                return typeof (bool);
            }
            if ((schemaRow[SchemaTableColumn.DataType] == typeof (long)))
            {
                return typeof (int);
            }


            return (Type) schemaRow[SchemaTableColumn.DataType];
        }

        public List<ExtractValueDelegate> GetExtractors(DataTable dataTable)
        {
            var colExtract = new List<ExtractValueDelegate>();
            foreach (DataColumn col in dataTable.Columns)
            {
                if (col.DataType == typeof (bool))
                {
                    colExtract.Add(new ExtractValueDelegate(ExtractBool));
                }
                else if (col.DataType == typeof (bool?))
                {
                    colExtract.Add(new ExtractValueDelegate(ExtractNullableBool));
                }
                else if (col.DataType == typeof (Guid))
                {
                    colExtract.Add(new ExtractValueDelegate(ExtractGuid));
                }
                else if (col.DataType == typeof (Guid?))
                {
                    colExtract.Add(new ExtractValueDelegate(ExtractNullableGuid));
                }
                else if (col.DataType == typeof (decimal))
                {
                    colExtract.Add(new ExtractValueDelegate(ExtractDecimal));
                }
                else
                {
                    colExtract.Add(null);
                }
            }
            return colExtract;
        }

        public object ExtractGuid(OracleDataReader dataReader, int columnIndex)
        {
            return GetGuid(dataReader, columnIndex);
        }

        public object ExtractNullableGuid(OracleDataReader dataReader, int columnIndex)
        {
            return GetNullableGuid(dataReader, columnIndex);
        }

        public object ExtractBool(OracleDataReader dataReader, int columnIndex)
        {
            return GetBoolean(dataReader, columnIndex);
        }

        public object ExtractNullableBool(OracleDataReader dataReader, int columnIndex)
        {
            return GetNullableBoolean(dataReader, columnIndex);
        }

        public object ExtractDecimal(OracleDataReader dataReader, int columnIndex)
        {
            return GetDecimal(dataReader, columnIndex);
        }

        // fix to support long decimal values
        public static decimal GetDecimal(OracleDataReader dataReader, int columnIndex)
        {
            decimal value;
            try
            {
                OracleDecimal oraValue = dataReader.GetOracleDecimal(columnIndex);
                value = oraValue.Value;
            }
            catch (OverflowException)
            {
                value = (decimal) dataReader.GetOracleDecimal(columnIndex).ToDouble();
            }


            return value;
        }

        public OracleParameter CreateParameter(string name, object value)
        {
            object paramValue;

            // este código puede que no alcance en el futuro 
            // pues no va a haber campos de tipo bool en la BD
            if (value is bool)
            {
                paramValue = Convert.ToInt16((bool) value);
            }
            else if (value is Guid)
            {
                paramValue = ((Guid) value).ToString().ToUpper();
            }
            else if (value is byte[])
            {
                return new OracleParameter(name, OracleDbType.Blob, value, ParameterDirection.Input);
            }
            else if (value is Enum)
            {
                paramValue = (Int32) value;
            }
            else
            {
                paramValue = value;
            }

            return new OracleParameter(name, paramValue);
        }

        // estas son métodos de acceso configurables del tipo de datos hacia los dataReader.
        // las usan directamente los extractors de tipo de datos de Expertis.

        #region Transformadores de bool --> Int16 y Int16 --> bool

        public static bool GetBoolean(DbDataReader dataReader, int column)
        {
            string errMessage;

            try
            {
                return Convert.ToInt16(dataReader.GetValue(column)) > 0;
            }
            catch (InvalidCastException)
            {
                errMessage = DefaultExtractor.GetErrorMessage(typeof (bool), dataReader, column);
                errMessage += "\r\nEsta implementación de IOraTypeReslover espera que un campo de tipo bool venga de la base de datos como Int16";
                throw new InvalidCastException(errMessage);
            }
        }

        public static bool? GetNullableBoolean(DbDataReader dataReader, int column)
        {
            string errMessage;
            if (dataReader.IsDBNull(column))
                return null;
            try
            {
                return Convert.ToInt16(dataReader.GetValue(column)) > 0;
            }
            catch (InvalidCastException)
            {
                errMessage = DefaultExtractor.GetErrorMessage(typeof (bool), dataReader, column);
                errMessage += "\r\nEsta implementación de IOraTypeReslover espera que un campo de tipo bool venga de la base de datos como Int16";
                throw new InvalidCastException(errMessage);
            }
        }

        #endregion

        #region Transformadores de Guid CHAR --> Guid
        public static Guid GetGuid(DbDataReader dataReader, int column)
        {
            string errMessage;
            try
            {
                return new Guid(dataReader.GetString(column));
            }
            catch (Exception)
            {
                errMessage = DefaultExtractor.GetErrorMessage(typeof (Guid), dataReader, column);
                errMessage += "\r\nEsta implementación de IOraTypeReslover espera que un campo de tipo Guid venga de la base de datos como string de longitud 36";
                throw new InvalidCastException(errMessage);
            }
        }

        public static Guid? GetNullableGuid(DbDataReader dataReader, int column)
        {
            string errMessage;
            if (dataReader.IsDBNull(column))
                return null;

            try
            {
                return new Guid(dataReader.GetString(column));
            }
            catch (Exception)
            {
                errMessage = DefaultExtractor.GetErrorMessage(typeof (Guid), dataReader, column);
                errMessage += "\r\nEsta implementación de IOraTypeReslover espera que un campo de tipo Guid venga de la base de datos como string de longitud 36";
                throw new InvalidCastException(errMessage);
            }
        }

        #endregion
        // NOTA:
        // no es correcto regresarte un Int16 pues aunque lo dice la especificación XSD
        // no hay nada que garantice que ninguno de los Int16 en la BD representen un bool
        // lo correcto sería que existieran dos extensores para Int16 uno que extrajera y
        // de un Int16 un bool y otro que extrajera un Int16 normal. Esto no es posible desde
        // la infraestructura lo más que se puede lograr es que la aplicación maneje el cambio.
        public static short GetInt16(DbDataReader dataReader, int column)
        {
            throw new InvalidOperationException("No se puede pedir un Int16 en esta implementación de IOraTypeReslover.\r\nEsta implementación transforma los campos Int16 a bool");
        }

        // A veces ADO.NET al obtener un int32 de OracleDataReader devuelve el tipo incorrecto
        // para esos casos esta función permite trabajar a la aplicación de manera transparente
        public static int GetInt32(DbDataReader dataReader, int column)
        {
            object objValue;
            string errMessage;

            try
            {
                objValue = dataReader.GetValue(column);
                if (objValue is short)
                {
                    return (short) objValue;
                }
                if (objValue is int)
                {
                    return (int) objValue;
                }
                if (objValue is long)
                {
                    return Convert.ToInt32((long) objValue);
                }
                return Convert.ToInt32(objValue);
            }
            catch (InvalidCastException)
            {
                errMessage = DefaultExtractor.GetErrorMessage(typeof (int), dataReader, column);
                throw new InvalidCastException(errMessage);
            }
        }

        public string Format(bool value)
        {
            if (value)
                return "1";

            return "0";
        }

        public string Format(Guid value)
        {
            return Global.Quoted(value.ToString().ToUpper());
        }

        #endregion
    } //end class
} //end namespace
