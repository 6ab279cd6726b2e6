using System;
using System.Data;
using System.Reflection;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Base of the ...Info classes: a plain copy of one row of an entity. Fill(DataRow) copies every
    /// column into the public field or writable property of the same name (case ignored), converting
    /// the value to the member's type; a null value leaves the member at its type's default.
    /// Fill(PrimaryKey) reads the row of the entity and is written by each Info class.
    /// </summary>
    [Serializable]
    public abstract class ClassEntityInfo
    {
        protected ClassEntityInfo()
        {
        }

        protected ClassEntityInfo(DataRow data)
        {
            Fill(data);
        }

        public abstract void Fill(params object[] PrimaryKey);

        public virtual void Fill(DataRow data)
        {
            if (data == null) return;
            const BindingFlags flags = BindingFlags.Public | BindingFlags.Instance | BindingFlags.IgnoreCase;
            Type type = GetType();
            foreach (DataColumn dc in data.Table.Columns)
            {
                object value = data[dc];
                FieldInfo fi = type.GetField(dc.ColumnName, flags);
                if (fi != null && !fi.IsInitOnly)
                {
                    fi.SetValue(this, ConvertValue(value, fi.FieldType));
                    continue;
                }
                PropertyInfo pi = type.GetProperty(dc.ColumnName, flags);
                if (pi != null && pi.CanWrite && pi.GetIndexParameters().Length == 0)
                {
                    pi.SetValue(this, ConvertValue(value, pi.PropertyType), null);
                }
            }
        }

        internal static object ConvertValue(object value, Type target)
        {
            Type underlying = Nullable.GetUnderlyingType(target);
            if (value == null || value is DBNull)
            {
                return (target.IsValueType && underlying == null) ? Activator.CreateInstance(target) : null;
            }
            Type t = underlying ?? target;
            if (t.IsInstanceOfType(value)) return value;
            if (t.IsEnum) return Enum.ToObject(t, Convert.ToInt32(value));
            if (t == typeof(Guid)) return new Guid(value.ToString());
            if (t == typeof(bool) && value is string) return Microsoft.VisualBasic.CompilerServices.Conversions.ToBoolean(value);
            return Convert.ChangeType(value, t, System.Globalization.CultureInfo.InvariantCulture);
        }
    }
}
