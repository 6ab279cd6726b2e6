/*
 * Builds, compiles and caches predicates that test whether a search word occurs in an item's
 * string properties, ignoring case and diacritics under the current culture. CompileSearchLambda
 * tests one named property, or, when the name is null, each public property whose first
 * ModelColumnAttribute is searchable; CompileFilterLambda tests the listed property names. Both
 * join one BuildExpression test per property with OrElse and wrap the result in a FilterMachine<T>
 * for the item type. They store it in KeyedFilters, so later calls with the same key share one
 * instance and its FilterText.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Linq.Expressions;
using System.Reflection;

namespace Manager
{
    internal static class FilterMachine
    {
        /// <summary>
        /// Keyed by item type and the requested property names, so each compiled filter is reused
        /// only by calls that ask for the same properties.
        /// </summary>
        static readonly Dictionary<Tuple<Type, string>, IFilterMachine> KeyedFilters = new Dictionary<Tuple<Type, string>, IFilterMachine>();

        public static IFilterMachine CompileSearchLambda(Type itemType, string filterPropertyName)
        {
            // The "S:" prefix keeps these keys apart from CompileFilterLambda's "F:" keys, so a
            // search on "Name" gives "S:Name" and never collides with a filter over ["Name"]; a
            // null name gives "S:".
            var cacheKey = Tuple.Create(itemType, "S:" + filterPropertyName);
            if (!KeyedFilters.ContainsKey(cacheKey))
            {
                // we need to find a body expression using the following equivalent C# lambda:
                // (Item item, string findString) => item.PropertyName.Contains(findString);
                ParameterExpression itemParam = Expression.Parameter(itemType, "item");
                ParameterExpression stringParam = Expression.Parameter(typeof(string), "findString");
                Expression filterExpression = null; 
                // The culture is read when the filter is built, so a cached filter keeps the
                // culture of its first call.
                Expression compareInfoInstance = Expression.Constant(CultureInfo.CurrentCulture.CompareInfo);
                Expression compareOptions = Expression.Constant(CompareOptions.IgnoreCase | CompareOptions.IgnoreNonSpace);

                if (filterPropertyName == null)
                {
                    foreach (PropertyInfo propInfo in itemType.GetProperties(
                        BindingFlags.Public | BindingFlags.Instance))
                    {
                        var searchableAttr = propInfo.GetCustomAttributes(typeof(ModelColumnAttribute), true);

                        // Only the first ModelColumnAttribute returned decides whether the
                        // property is searched.
                        if (searchableAttr.Length > 0 && ((ModelColumnAttribute)searchableAttr[0]).IsSearchable)
                        {
                            Expression newExpre
                                = BuildExpression(itemParam, propInfo, stringParam, compareInfoInstance, compareOptions);
                            // For searchable properties A, B and C this yields (A || B) || C, so
                            // evaluation stops at the first matching property.
                            filterExpression = filterExpression == null ? // current expre is first
                                newExpre : Expression.OrElse(filterExpression, newExpre);
                        }
                    }
                }
                else
                {
                    PropertyInfo propInfo = itemType.GetProperty(filterPropertyName, BindingFlags.Public | BindingFlags.Instance);
                    
                    if (propInfo != null)
                    {
                        filterExpression = BuildExpression(itemParam, propInfo, stringParam, compareInfoInstance, compareOptions);
                    }
                }

                // Failures are not cached, so a missing or non-searchable property is looked up
                // again on every call.
                if (filterExpression == null)
                {
                    return null;
                }

                // The item and text parameters are passed in that order to match the compiled
                // Func<TSource, string, bool>.
                KeyedFilters.Add(cacheKey, (IFilterMachine)Activator.CreateInstance(
                    typeof(FilterMachine<>).MakeGenericType(itemType), filterExpression, itemParam, stringParam));
            }

            return KeyedFilters[cacheKey];
        }

        public static IFilterMachine CompileFilterLambda(Type itemType, List<string> filterablePropertyList)
        {
            // The key keeps list order and duplicates, so ["A","B"] and ["B","A"] compile two
            // separate filters.
            var cacheKey = Tuple.Create(itemType, "F:" + string.Join(",", filterablePropertyList));
            if (!KeyedFilters.ContainsKey(cacheKey))
            {
                // we need to find a body expression using the following equivalent C# lambda:
                // (Item item, string findString) => item.PropertyName.Contains(findString);
                ParameterExpression itemParam = Expression.Parameter(itemType, "item");
                ParameterExpression stringParam = Expression.Parameter(typeof(string), "findString");
                Expression filterExpression = null;
                Expression compareInfoInstance = Expression.Constant(CultureInfo.CurrentCulture.CompareInfo);
                Expression compareOptions = Expression.Constant(CompareOptions.IgnoreCase | CompareOptions.IgnoreNonSpace);

                // Listed names the type lacks are skipped, and the test order follows
                // GetProperties rather than the list.
                foreach (PropertyInfo propInfo in itemType.GetProperties(
                    BindingFlags.Public | BindingFlags.Instance).Where(item => filterablePropertyList.Contains(item.Name)))
                {
                    Expression newExpre
                        = BuildExpression(itemParam, propInfo, stringParam, compareInfoInstance, compareOptions);
                    filterExpression = filterExpression == null ? // current expre is first
                        newExpre : Expression.OrElse(filterExpression, newExpre);
                }

                if (filterExpression == null)
                {
                    return null;
                }

                KeyedFilters.Add(cacheKey, (IFilterMachine)Activator.CreateInstance(
                    typeof(FilterMachine<>).MakeGenericType(itemType), filterExpression, itemParam, stringParam));
            }

            return KeyedFilters[cacheKey];
        }

        private static Expression BuildExpression(Expression itemParam, PropertyInfo propInfo, Expression stringParam, Expression compareInfoInstance, Expression compareOptions)
        {
            // Builds item.Prop != null && CompareInfo.IndexOf(item.Prop, word, options) >= 0; the
            // property must be a string for this IndexOf overload to be found.
            Expression propertyAccess = Expression.Property(itemParam, propInfo);
            // AndAlso short-circuits, so IndexOf never receives a null property value.
            Expression nullCheckExpression = Expression.NotEqual(propertyAccess, Expression.Constant(null));
            Expression indexOfCall = Expression.Call(compareInfoInstance, "IndexOf", null, propertyAccess, stringParam, compareOptions);
            // IndexOf returns -1 when the word is absent, so a match at index 0 counts: "menu" in
            // "Menu item" is true, and so is an empty word.
            Expression indexBiggerThanZeroExp = Expression.GreaterThanOrEqual(indexOfCall, Expression.Constant(0));
            return Expression.AndAlso(nullCheckExpression, indexBiggerThanZeroExp);
        }
    }
}
