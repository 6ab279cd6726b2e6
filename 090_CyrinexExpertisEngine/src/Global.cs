using System;
using System.Collections;
using System.Data;
using System.Diagnostics;
using System.Globalization;
using System.IO;
using System.Net;
using System.Net.NetworkInformation;
using System.Reflection;
using System.Runtime.Serialization.Formatters.Binary;
using System.Text;
using System.Text.RegularExpressions;
using System.Xml.Serialization;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Utilities shared by every layer: null handling, comparison of values, quoting and message
    /// formatting, files and assemblies of the application folder, and the event log.
    /// The class is marked as a Visual Basic module, so Visual Basic callers reach its members also
    /// through the namespace (Engine.Length) and, where they import the namespace, by their name alone.
    /// </summary>
    [Microsoft.VisualBasic.CompilerServices.StandardModule]
    public static class Global
    {
        /// <summary>
        /// Program identifier of the separators of a menu.
        /// </summary>
        public static readonly Guid SEPARATOR_ID = Guid.Empty;

        private static string s_EventLogSource = "Expertis";

        /// <summary>
        /// Source under which WriteToEventLog writes; the host sets its own.
        /// </summary>
        public static string EventLogSource
        {
            get { return s_EventLogSource; }
            set { s_EventLogSource = string.IsNullOrEmpty(value) ? "Expertis" : value; }
        }

        #region Null handling and comparison

        private static bool IsNull(object value)
        {
            return value == null || value is DBNull;
        }

        /// <summary>
        /// The value, or valueIfNull when it is null or DBNull.
        /// </summary>
        public static object Nz(object value, object valueIfNull = null)
        {
            return IsNull(value) ? valueIfNull : value;
        }

        /// <summary>
        /// Length of the value's text; 0 for null or DBNull.
        /// </summary>
        public static int Length(object value)
        {
            if (IsNull(value))
            {
                return 0;
            }
            string text = value as string;
            return text != null ? text.Length : Convert.ToString(value, CultureInfo.CurrentCulture).Length;
        }

        /// <summary>
        /// True for null, DBNull, an empty or blank text and an empty Guid.
        /// </summary>
        public static bool IsEmptyValue(object value)
        {
            if (IsNull(value))
            {
                return true;
            }
            if (value is string)
            {
                return ((string)value).Trim().Length == 0;
            }
            if (value is Guid)
            {
                return (Guid)value == Guid.Empty;
            }
            return false;
        }

        public static bool IsGUID(string value)
        {
            Guid result;
            return !string.IsNullOrEmpty(value) && Guid.TryParse(value, out result);
        }

        private static bool IsNumber(object value)
        {
            switch (Type.GetTypeCode(value.GetType()))
            {
                case TypeCode.Byte:
                case TypeCode.SByte:
                case TypeCode.Int16:
                case TypeCode.UInt16:
                case TypeCode.Int32:
                case TypeCode.UInt32:
                case TypeCode.Int64:
                case TypeCode.UInt64:
                case TypeCode.Single:
                case TypeCode.Double:
                case TypeCode.Decimal:
                    return true;
                default:
                    return false;
            }
        }

        /// <summary>
        /// Compares two values as the database sees them: null and DBNull are equal, numbers are
        /// compared by value whatever their type, arrays element by element, and a value of another type
        /// is converted to the type of the first before comparing.
        /// </summary>
        public static bool AreEquals(object value1, object value2)
        {
            bool null1 = IsNull(value1);
            bool null2 = IsNull(value2);
            if (null1 || null2)
            {
                return null1 && null2;
            }

            if (IsNumber(value1) && IsNumber(value2))
            {
                try
                {
                    return Convert.ToDecimal(value1) == Convert.ToDecimal(value2);
                }
                catch (OverflowException)
                {
                    return Convert.ToDouble(value1) == Convert.ToDouble(value2);
                }
            }

            Array array1 = value1 as Array;
            Array array2 = value2 as Array;
            if (array1 != null && array2 != null && array1.Rank == 1 && array2.Rank == 1)
            {
                // Arrays (binary data, key values...) are equal when every element is.
                if (array1.Length != array2.Length)
                {
                    return false;
                }
                for (int i = 0; i < array1.Length; i++)
                {
                    if (!AreEquals(array1.GetValue(array1.GetLowerBound(0) + i), array2.GetValue(array2.GetLowerBound(0) + i)))
                    {
                        return false;
                    }
                }
                return true;
            }

            if (value1.GetType() == value2.GetType())
            {
                return value1.Equals(value2);
            }

            try
            {
                if (value1 is Guid)
                {
                    return value1.Equals(new Guid(value2.ToString()));
                }
                if (value2 is Guid)
                {
                    return value2.Equals(new Guid(value1.ToString()));
                }
                return value1.Equals(Convert.ChangeType(value2, value1.GetType(), CultureInfo.CurrentCulture));
            }
            catch (Exception ex) when (ex is FormatException || ex is InvalidCastException || ex is OverflowException)
            {
                return false;
            }
        }

        public static bool AreDifferents(object value1, object value2)
        {
            return !AreEquals(value1, value2);
        }

        /// <summary>
        /// Same as AreEquals, for comparisons written inline.
        /// </summary>
        public static bool Eq(object value1, object value2)
        {
            return AreEquals(value1, value2);
        }

        /// <summary>
        /// Whether a column can take part in the comparison of original values that detects concurrent
        /// changes: binary data and long texts cannot.
        /// </summary>
        public static bool IsComparableType(DataColumn column)
        {
            Type type = column.DataType;
            if (type == typeof(byte[]) || type == typeof(object))
            {
                return false;
            }
            if (type == typeof(string))
            {
                return column.MaxLength > 0 && column.MaxLength <= 4000;
            }
            return true;
        }

        #endregion

        #region Numbers

        /// <summary>
        /// Rounds half away from zero, on the decimal value of the number so that 2.675 gives 2.68.
        /// A negative number of decimals rounds to tens, hundreds...
        /// </summary>
        public static double xRound(double value, int decimals)
        {
            if (double.IsNaN(value) || double.IsInfinity(value))
            {
                return value;
            }
            if (decimals < 0)
            {
                double factor = Math.Pow(10, -decimals);
                return xRound(value / factor, 0) * factor;
            }
            if (decimals > 28)
            {
                decimals = 28;
            }
            try
            {
                return (double)Math.Round((decimal)value, decimals, MidpointRounding.AwayFromZero);
            }
            catch (OverflowException)
            {
                return Math.Round(value, Math.Min(decimals, 15), MidpointRounding.AwayFromZero);
            }
        }

        #endregion

        #region Text

        /// <summary>
        /// The text between single quotes. Quotes inside it are not doubled: PrepareSpecialCharacter
        /// does that before.
        /// </summary>
        public static string Quoted(this string value)
        {
            return "'" + value + "'";
        }

        public static string Quoted(object value)
        {
            return Quoted(IsNull(value) ? string.Empty : Convert.ToString(value, CultureInfo.InvariantCulture));
        }

        /// <summary>
        /// Doubles the single quotes of a text so it can go between quotes in a sentence.
        /// </summary>
        public static string PrepareSpecialCharacter(string value)
        {
            if (value == null)
            {
                return string.Empty;
            }
            return value.Replace("'", "''");
        }

        private static readonly Regex s_FormatItem = new Regex(@"\{(\d+)(?:,(-?\d+))?(?::([^{}]*))?\}", RegexOptions.Compiled);

        /// <summary>
        /// Puts the parameters into a message: each '|' takes the next parameter in turn, and {n}
        /// (with an optional alignment and format) takes parameter n. A marker without a parameter
        /// stays as it is.
        /// </summary>
        public static string ParseFormatString(this string format, params object[] parameters)
        {
            if (format == null)
            {
                return null;
            }
            if (parameters == null || parameters.Length == 0)
            {
                return format;
            }

            StringBuilder result = new StringBuilder(format.Length + 32);
            int next = 0;
            foreach (char c in format)
            {
                if (c == '|' && next < parameters.Length)
                {
                    result.Append(Convert.ToString(parameters[next++], CultureInfo.CurrentCulture));
                }
                else
                {
                    result.Append(c);
                }
            }

            return s_FormatItem.Replace(result.ToString(), match =>
            {
                int index = int.Parse(match.Groups[1].Value, CultureInfo.InvariantCulture);
                if (index >= parameters.Length)
                {
                    return match.Value;
                }
                object parameter = parameters[index];
                string text;
                if (match.Groups[3].Success && parameter is IFormattable)
                {
                    text = ((IFormattable)parameter).ToString(match.Groups[3].Value, CultureInfo.CurrentCulture);
                }
                else
                {
                    text = Convert.ToString(parameter, CultureInfo.CurrentCulture);
                }
                if (match.Groups[2].Success)
                {
                    int width = int.Parse(match.Groups[2].Value, CultureInfo.InvariantCulture);
                    text = width < 0 ? text.PadRight(-width) : text.PadLeft(width);
                }
                return text;
            });
        }

        #endregion

        #region Paths, files and assemblies

        /// <summary>
        /// Folder the application's assemblies run from.
        /// </summary>
        public static string GetServerAppPath()
        {
            return AppDomain.CurrentDomain.BaseDirectory;
        }

        /// <summary>
        /// Turns a configured path into one of this machine: environment variables are expanded,
        /// separators follow the system, and a relative path is taken from the application folder.
        /// </summary>
        public static string ConvertPath(string path)
        {
            if (string.IsNullOrEmpty(path))
            {
                return path;
            }
            string result = Environment.ExpandEnvironmentVariables(path.Trim());
            if (Path.DirectorySeparatorChar != '\\')
            {
                result = result.Replace('\\', Path.DirectorySeparatorChar);
            }
            if (!Path.IsPathRooted(result))
            {
                result = Path.Combine(GetServerAppPath(), result);
            }
            return result;
        }

        /// <summary>
        /// True when a file or a folder exists at the path.
        /// </summary>
        public static bool FileExists(string path)
        {
            return !string.IsNullOrEmpty(path) && (File.Exists(path) || Directory.Exists(path));
        }

        public static byte[] ReadBytesFromFile(string fileName)
        {
            return File.ReadAllBytes(fileName);
        }

        /// <summary>
        /// Writes the bytes to the file, creating its folder when missing.
        /// </summary>
        public static void WriteBytesToFile(byte[] content, string fileName)
        {
            string folder = Path.GetDirectoryName(Path.GetFullPath(fileName));
            if (!string.IsNullOrEmpty(folder) && !Directory.Exists(folder))
            {
                Directory.CreateDirectory(folder);
            }
            File.WriteAllBytes(fileName, content ?? new byte[0]);
        }

        public static void SerializeToXmlFile(string fileName, object value)
        {
            string folder = Path.GetDirectoryName(Path.GetFullPath(fileName));
            if (!string.IsNullOrEmpty(folder) && !Directory.Exists(folder))
            {
                Directory.CreateDirectory(folder);
            }
            XmlSerializer serializer = new XmlSerializer(value.GetType());
            using (StreamWriter writer = new StreamWriter(fileName, false, Encoding.UTF8))
            {
                serializer.Serialize(writer, value);
            }
        }

        /// <summary>
        /// The object kept in the file; the default (Nothing) when there is no file or its content
        /// is not such an object, so callers start afresh.
        /// </summary>
        public static T DeserializeFromXmlFile<T>(string fileName)
        {
            if (string.IsNullOrEmpty(fileName) || !File.Exists(fileName))
            {
                return default(T);
            }
            XmlSerializer serializer = new XmlSerializer(typeof(T));
            using (StreamReader reader = new StreamReader(fileName, true))
            {
                try
                {
                    return (T)serializer.Deserialize(reader);
                }
                catch (InvalidOperationException)
                {
                    return default(T);
                }
            }
        }

        /// <summary>
        /// Serializes a job's parameters for the xJob table.
        /// </summary>
        public static object SerializeParam(object value)
        {
            if (value == null)
            {
                return null;
            }
            using (MemoryStream stream = new MemoryStream())
            {
                new BinaryFormatter().Serialize(stream, value);
                return stream.ToArray();
            }
        }

        /// <summary>
        /// Loads an assembly given by file (with or without extension) or by name. A name that is not
        /// loaded yet is looked for in the application folder.
        /// </summary>
        public static Assembly LoadAssembly(string assembly)
        {
            if (string.IsNullOrEmpty(assembly))
            {
                throw new ArgumentNullException("assembly");
            }

            string path = ConvertAssemblyFile(assembly);
            if (path != null)
            {
                return Assembly.LoadFrom(path);
            }

            string simpleName = assembly;
            string extension = Path.GetExtension(simpleName);
            if (extension.Equals(".dll", StringComparison.OrdinalIgnoreCase) || extension.Equals(".exe", StringComparison.OrdinalIgnoreCase))
            {
                simpleName = Path.GetFileNameWithoutExtension(simpleName);
            }
            foreach (Assembly loaded in AppDomain.CurrentDomain.GetAssemblies())
            {
                if (string.Equals(loaded.GetName().Name, simpleName, StringComparison.OrdinalIgnoreCase))
                {
                    return loaded;
                }
            }

            string inAppFolder = ConvertAssemblyFile(Path.Combine(GetServerAppPath(), Path.GetFileName(assembly)));
            if (inAppFolder != null)
            {
                return Assembly.LoadFrom(inAppFolder);
            }
            return Assembly.Load(simpleName);
        }

        private static string ConvertAssemblyFile(string assembly)
        {
            string path = assembly;
            if (Path.DirectorySeparatorChar != '\\')
            {
                path = path.Replace('\\', Path.DirectorySeparatorChar);
            }
            if (path.IndexOf(Path.DirectorySeparatorChar) < 0 && !File.Exists(path))
            {
                return null;
            }
            foreach (string candidate in new[] { path, path + ".dll", path + ".exe" })
            {
                if (File.Exists(candidate))
                {
                    return Path.GetFullPath(candidate);
                }
            }
            return null;
        }

        /// <summary>
        /// Name of this machine with its domain.
        /// </summary>
        public static string GetFullMachineName()
        {
            string hostName = Dns.GetHostName();
            string domainName = null;
            try
            {
                domainName = IPGlobalProperties.GetIPGlobalProperties().DomainName;
            }
            catch (NetworkInformationException)
            {
            }
            if (string.IsNullOrEmpty(domainName) || domainName == "(none)" || hostName.EndsWith("." + domainName, StringComparison.OrdinalIgnoreCase))
            {
                return hostName;
            }
            return hostName + "." + domainName;
        }

        #endregion

        #region Data

        /// <summary>
        /// Empty table of marked records (xNumericCheck for numeric keys, xTextCheck for the others)
        /// that SaveServerChecks copies to the database.
        /// </summary>
        public static DataTable CreateCheckDataTable(FilterType type)
        {
            DataTable table = new DataTable(type == FilterType.Numeric ? "xNumericCheck" : "xTextCheck");
            table.Columns.Add("IdProcess", typeof(Guid));
            table.Columns.Add("IdEnlace", type == FilterType.Numeric ? typeof(double) : typeof(string));
            for (int i = 1; i <= 10; i++)
            {
                table.Columns.Add("CantidadMarca" + i.ToString(CultureInfo.InvariantCulture), typeof(double));
            }
            return table;
        }

        #endregion

        #region Event log

        public static void WriteToEventLog(Exception exception)
        {
            WriteToEventLog(exception, null);
        }

        public static void WriteToEventLog(Exception exception, string message, params object[] parameters)
        {
            StringBuilder text = new StringBuilder();
            if (!string.IsNullOrEmpty(message))
            {
                text.AppendLine(message.ParseFormatString(parameters));
            }
            if (exception != null)
            {
                text.Append(exception.ToString());
            }
            WriteEntry(EventLogEntryType.Error, text.ToString());
        }

        public static void WriteToEventLog(EventLogEntryType entryType, string message, params object[] parameters)
        {
            WriteEntry(entryType, (message ?? string.Empty).ParseFormatString(parameters));
        }

        /// <summary>
        /// Writes to the system event log under EventLogSource. Where the system has no event log (Mono
        /// on Unix without MONO_EVENTLOG_TYPE), or it refuses the entry, the entry goes to the trace
        /// listeners and the error output.
        /// </summary>
        private static void WriteEntry(EventLogEntryType entryType, string message)
        {
            bool hasEventLog = Environment.OSVersion.Platform == PlatformID.Win32NT
                || !string.IsNullOrEmpty(Environment.GetEnvironmentVariable("MONO_EVENTLOG_TYPE"));
            if (hasEventLog)
            {
                try
                {
                    EventLog.WriteEntry(EventLogSource, message, entryType);
                    return;
                }
                catch (Exception ex) when (ex is InvalidOperationException || ex is ArgumentException || ex is System.Security.SecurityException || ex is System.ComponentModel.Win32Exception)
                {
                    message = message + Environment.NewLine + "(event log: " + ex.Message + ")";
                }
            }
            string line = string.Format(CultureInfo.InvariantCulture, "{0:u} {1} {2}: {3}", DateTime.Now, EventLogSource, entryType, message);
            Trace.WriteLine(line);
            Console.Error.WriteLine(line);
        }

        #endregion
    }
}
