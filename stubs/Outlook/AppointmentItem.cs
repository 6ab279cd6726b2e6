// Stands in for Outlook's AppointmentItem (an appointment of the calendar) and its user-defined
// properties (UserProperties), which 165 uses to link an appointment to its activity or task.
using System;
using System.Collections.Generic;
using System.Globalization;

namespace Microsoft.Office.Interop.Outlook
{
    public enum OlImportance { olImportanceLow = 0, olImportanceNormal = 1, olImportanceHigh = 2 }

    public enum OlUserPropertyType { olNumber = 3 }

    public class AppointmentItem : Elemento
    {
        public AppointmentItem()
        {
            Importance = OlImportance.olImportanceNormal;
            UserProperties = new UserProperties();
        }

        public string Subject { get; set; }
        public DateTime Start { get; set; }
        public DateTime End { get; set; }
        public string Body { get; set; }
        public bool ReminderSet { get; set; }
        public OlImportance Importance { get; set; }
        public UserProperties UserProperties { get; }

        /// <summary>Keeps the appointment in the calendar (added on its first save).</summary>
        public void Save() { Almacen.Guardar(Almacen.Calendario, this); }

        /// <summary>Takes the appointment out of the calendar.</summary>
        public void Delete() { Almacen.Borrar(Almacen.Calendario, this); }
    }

    public class UserProperties
    {
        readonly Dictionary<string, UserProperty> propiedades = new Dictionary<string, UserProperty>(StringComparer.OrdinalIgnoreCase);

        public int Count { get { return propiedades.Count; } }

        /// <summary>A new property of the item, of the given type (or the one it already has).</summary>
        public UserProperty Add(string Name, OlUserPropertyType Type)
        {
            UserProperty p;
            if (!propiedades.TryGetValue(Name, out p))
            {
                p = new UserProperty(Name, Type);
                propiedades.Add(Name, p);
            }
            return p;
        }

        /// <summary>The property of that name, or Nothing when the item has none.</summary>
        public UserProperty Item(string Name)
        {
            UserProperty p;
            return propiedades.TryGetValue(Name, out p) ? p : null;
        }
    }

    public class UserProperty
    {
        object valor;
        internal UserProperty(string name, OlUserPropertyType type) { Name = name; Type = type; }

        public string Name { get; }
        public OlUserPropertyType Type { get; }

        /// <summary>The value, held as the property's type holds it (a number as a Double).</summary>
        public object Value
        {
            get { return valor; }
            set { valor = Type == OlUserPropertyType.olNumber && value != null ? (object)Convert.ToDouble(value, CultureInfo.CurrentCulture) : value; }
        }
    }
}
