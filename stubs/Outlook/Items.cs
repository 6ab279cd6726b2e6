// Stands in for Outlook's Items collection (a folder's items): walking them (GetFirst, GetNext),
// restricting them and finding one by a filter in Outlook's own syntax ("[Start] >= '...'",
// "[FirstName]='Ana' and [CompanyName]='X'"): conditions on the items' properties joined by "and",
// texts compared without case, dates read in the current culture as Outlook reads them.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Reflection;
using System.Text.RegularExpressions;

namespace Microsoft.Office.Interop.Outlook
{
    public class Items
    {
        readonly List<object> elementos;
        int posicion = -1;

        internal Items(List<object> elementos) { this.elementos = elementos; }

        public int Count { get { return elementos.Count; } }

        /// <summary>The first item, or Nothing when there is none.</summary>
        public object GetFirst()
        {
            posicion = 0;
            return Actual();
        }

        /// <summary>The item after the last one returned, or Nothing past the end.</summary>
        public object GetNext()
        {
            posicion++;
            return Actual();
        }

        object Actual() { return posicion < elementos.Count ? elementos[posicion] : null; }

        /// <summary>A new collection of the items that meet the filter.</summary>
        public Items Restrict(string Filter)
        {
            var condiciones = Condicion.Leer(Filter);
            return new Items(elementos.FindAll(e => Condicion.Cumple(condiciones, e)));
        }

        /// <summary>The first item that meets the filter, or Nothing.</summary>
        public object Find(string Filter)
        {
            var condiciones = Condicion.Leer(Filter);
            return elementos.Find(e => Condicion.Cumple(condiciones, e));
        }
    }

    class Condicion
    {
        static readonly Regex Patron = new Regex(@"\[(\w+)\]\s*(>=|<=|<>|=|>|<)\s*'((?:[^']|'')*)'", RegexOptions.Compiled);
        string propiedad, operador, valor;

        internal static List<Condicion> Leer(string filtro)
        {
            var condiciones = new List<Condicion>();
            int fin = 0;
            foreach (Match m in Patron.Matches(filtro ?? string.Empty))
            {
                string entre = filtro.Substring(fin, m.Index - fin).Trim();
                if (!(condiciones.Count == 0 ? entre.Length == 0 : string.Equals(entre, "and", StringComparison.OrdinalIgnoreCase)))
                    throw new ArgumentException("Condición no válida: " + filtro);
                condiciones.Add(new Condicion { propiedad = m.Groups[1].Value, operador = m.Groups[2].Value, valor = m.Groups[3].Value.Replace("''", "'") });
                fin = m.Index + m.Length;
            }
            if (condiciones.Count == 0 || filtro.Substring(fin).Trim().Length > 0)
                throw new ArgumentException("Condición no válida: " + filtro);
            return condiciones;
        }

        internal static bool Cumple(List<Condicion> condiciones, object item)
        {
            return condiciones.TrueForAll(c => c.Cumple(item));
        }

        bool Cumple(object item)
        {
            PropertyInfo p = item.GetType().GetProperty(propiedad, BindingFlags.Public | BindingFlags.Instance | BindingFlags.IgnoreCase);
            if (p == null) throw new ArgumentException("Propiedad desconocida: " + propiedad);
            object actual = p.GetValue(item, null);
            int comparacion;
            if (p.PropertyType == typeof(DateTime))
                comparacion = ((DateTime)actual).CompareTo(DateTime.Parse(valor, CultureInfo.CurrentCulture));
            else
                comparacion = string.Compare(Convert.ToString(actual, CultureInfo.CurrentCulture) ?? string.Empty, valor, StringComparison.CurrentCultureIgnoreCase);
            switch (operador)
            {
                case "=": return comparacion == 0;
                case "<>": return comparacion != 0;
                case ">": return comparacion > 0;
                case "<": return comparacion < 0;
                case ">=": return comparacion >= 0;
                default: return comparacion <= 0;
            }
        }
    }
}
