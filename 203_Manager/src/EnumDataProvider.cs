/*
 * Supplies an enum type's member names sorted alphabetically and split into words, with any
 * caller-supplied extra entries placed ahead of them.
 */
using System;
using System.Linq;

namespace Manager
{
    using System.Collections.Generic;
    using System.Text.RegularExpressions;

    public class EnumDataProvider
    {
        public System.Collections.IEnumerable GetNames(Type type, params string[] list)
        {
            var output = list.OfType<string>().ToList();

            GetNames(type).Cast<string>().ToList().ForEach(s => output.Add(string.Copy(s)));

            return output.ToArray();
        }
        public System.Collections.IEnumerable GetNames(Type type)
        {
            var regExp = new Regex("[A-Z]");
            // The raw names are sorted before spacing, and the replacement starts at index 1 so a
            // leading capital gets no space, e.g. "NotChanged" becomes "Not Changed".
            return Enum.GetNames(type).OrderBy(s => s).Select(s => regExp.Replace(s, " $&", int.MaxValue, 1)).ToArray();
        }
    }
}
