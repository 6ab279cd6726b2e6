/*
 * Reads one column of the current DbDataReader row as a given CLR type and turns any failure into
 * an InvalidCastException whose message names the target type and the column. The boolean,
 * floating-point and integer readers pass the raw value through Convert, so they accept any
 * convertible provider type. The byte, DateTime, decimal, Guid and string readers use the reader's
 * typed getter instead. Each Nullable variant reads exactly like its non-nullable counterpart and
 * returns the value lifted to the nullable type.
 */
using System;
using System.Data.Common;

namespace Cyrinex.Expertis.Engine.DAL
{
    public static class DefaultExtractor
    {
        /// <summary>
        /// The format slots take the target type's Name and the column name reported by the reader.
        /// </summary>
        private const string invalidCastMessage = "No se ha podido realizar la transformación a {0} del campo {1}";

        public static string GetErrorMessage(Type targetType, DbDataReader dataReader, int column)
        {
            // Type.Name gives the short name, for example "Int32" for typeof(int).
            return string.Format(invalidCastMessage, targetType.Name, dataReader.GetName(column));
        }

        public static bool GetBoolean(DbDataReader dataReader, int column)
        {
            try
            {
                // Convert.ToBoolean accepts booleans, numbers (non-zero means true) and the
                // strings "True" or "False" in any case; any other value falls into the catch.
                return Convert.ToBoolean(dataReader.GetValue(column));
            }
            catch
            {
                // The original exception is discarded, so the caller sees only the composed
                // message.
                throw new InvalidCastException(GetErrorMessage(typeof(bool), dataReader, column));
            }
        }

        public static byte GetByte(DbDataReader dataReader, int column)
        {
            try
            {
                // The provider's typed getter is used here, and it does no conversion between
                // column types.
                return dataReader.GetByte(column);
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(byte), dataReader, column));
            }
        }

        public static byte[] GetBytes(DbDataReader dataReader, int column)
        {
            try
            {
                // Passing a null buffer makes GetBytes return the field length without copying: a
                // 10-byte value gives length 10 and a 10-element array that the second call fills,
                // and an empty value gives an empty array.
                int length = (int)dataReader.GetBytes(column, 0L, null, 0, 0);
                byte[] buffer = new byte[length];
                dataReader.GetBytes(column, 0L, buffer, 0, length);
                return buffer;
            }
            catch (Exception ex)
            {
                // Unlike the other readers, this one keeps the original exception message and
                // places it before the composed one.
                string message = ex.Message + "\r\n" + GetErrorMessage(typeof(byte[]), dataReader, column);
                throw new InvalidCastException(message);
            }
        }

        public static DateTime GetDateTime(DbDataReader dataReader, int column)
        {
            try
            {
                return dataReader.GetDateTime(column);
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(DateTime), dataReader, column));
            }
        }

        public static decimal GetDecimal(DbDataReader dataReader, int column)
        {
            try
            {
                return dataReader.GetDecimal(column);
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(decimal), dataReader, column));
            }
        }

        public static double GetDouble(DbDataReader dataReader, int column)
        {
            try
            {
                return Convert.ToDouble(dataReader.GetValue(column));
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(double), dataReader, column));
            }
        }

        public static float GetFloat(DbDataReader dataReader, int column)
        {
            try
            {
                // Reading a double or decimal column as float can lose precision, since float
                // keeps only about seven significant digits.
                return Convert.ToSingle(dataReader.GetValue(column));
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(float), dataReader, column));
            }
        }

        public static Guid GetGuid(DbDataReader dataReader, int column)
        {
            try
            {
                return dataReader.GetGuid(column);
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(Guid), dataReader, column));
            }
        }

        public static short GetInt16(DbDataReader dataReader, int column)
        {
            try
            {
                // Convert.ToInt16 rounds fractional numeric values to the nearest even integer, so
                // 2.5 becomes 2 and 3.5 becomes 4; a value outside the short range, such as 40000,
                // throws OverflowException, which the catch reports as an InvalidCastException.
                return Convert.ToInt16(dataReader.GetValue(column));
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(short), dataReader, column));
            }
        }

        public static int GetInt32(DbDataReader dataReader, int column)
        {
            try
            {
                // As in GetInt16, fractional numbers round to even, and values beyond the int
                // range of about plus or minus 2.1 billion end in the catch.
                return Convert.ToInt32(dataReader.GetValue(column));
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(int), dataReader, column));
            }
        }

        public static long GetInt64(DbDataReader dataReader, int column)
        {
            try
            {
                return Convert.ToInt64(dataReader.GetValue(column));
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(long), dataReader, column));
            }
        }

        public static string GetString(DbDataReader dataReader, int column)
        {
            try
            {
                // A non-string column, such as a number, is not converted here and fails into the
                // catch.
                return dataReader.GetString(column);
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(string), dataReader, column));
            }
        }

        public static bool? GetNullableBoolean(DbDataReader dataReader, int column)
        {
            try
            {
                // Uses the same conversion as GetBoolean; only the return type and the type named
                // in the error differ.
                return Convert.ToBoolean(dataReader.GetValue(column));
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(bool?), dataReader, column));
            }
        }

        public static byte? GetNullableByte(DbDataReader dataReader, int column)
        {
            try
            {
                return dataReader.GetByte(column);
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(byte?), dataReader, column));
            }
        }

        public static DateTime? GetNullableDateTime(DbDataReader dataReader, int column)
        {
            try
            {
                return dataReader.GetDateTime(column);
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(DateTime?), dataReader, column));
            }
        }

        public static decimal? GetNullableDecimal(DbDataReader dataReader, int column)
        {
            try
            {
                return dataReader.GetDecimal(column);
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(decimal?), dataReader, column));
            }
        }

        public static double? GetNullableDouble(DbDataReader dataReader, int column)
        {
            try
            {
                return Convert.ToDouble(dataReader.GetValue(column));
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(double?), dataReader, column));
            }
        }

        public static float? GetNullableFloat(DbDataReader dataReader, int column)
        {
            try
            {
                return Convert.ToSingle(dataReader.GetValue(column));
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(float?), dataReader, column));
            }
        }

        public static Guid? GetNullableGuid(DbDataReader dataReader, int column)
        {
            try
            {
                return dataReader.GetGuid(column);
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(Guid?), dataReader, column));
            }
        }

        public static short? GetNullableInt16(DbDataReader dataReader, int column)
        {
            try
            {
                return Convert.ToInt16(dataReader.GetValue(column));
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(short?), dataReader, column));
            }
        }

        public static int? GetNullableInt32(DbDataReader dataReader, int column)
        {
            try
            {
                // The same rounding and range rules as GetInt32 apply before the result is lifted
                // to int?.
                return Convert.ToInt32(dataReader.GetValue(column));
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(int?), dataReader, column));
            }
        }

        public static long? GetNullableInt64(DbDataReader dataReader, int column)
        {
            try
            {
                return Convert.ToInt64(dataReader.GetValue(column));
            }
            catch
            {
                throw new InvalidCastException(GetErrorMessage(typeof(long?), dataReader, column));
            }
        }
    }
}
