using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;

namespace Manager.DragNDrop
{
    /// <summary>
    /// Helpers for the data of a drag of several items.
    /// </summary>
    public static class TypeUtilities
    {
        /// <summary>
        /// A List of the most derived type that all the items share (object when none), holding
        /// the items, so a drop target can check the type of what it gets.
        /// </summary>
        public static IEnumerable CreateDynamicallyTypedList(IEnumerable source)
        {
            List<object> items = source.Cast<object>().ToList();
            Type type = GetCommonBaseClass(items.Where(item => item != null).Select(item => item.GetType()));
            IList list = (IList)Activator.CreateInstance(typeof(List<>).MakeGenericType(type));
            foreach (object item in items)
            {
                list.Add(item);
            }
            return list;
        }

        static Type GetCommonBaseClass(IEnumerable<Type> types)
        {
            Type common = null;
            foreach (Type type in types)
            {
                if (common == null)
                {
                    common = type;
                    continue;
                }
                while (!common.IsAssignableFrom(type))
                {
                    common = common.BaseType;
                }
            }
            return common ?? typeof(object);
        }
    }
}
