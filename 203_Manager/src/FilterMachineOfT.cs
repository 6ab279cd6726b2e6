/*
 * Wraps a compiled item-and-word predicate and applies it to a whole search phrase, requiring
 * every space-separated word to match.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;

namespace Manager
{
    public class FilterMachine<TSource> : IFilterMachine
    {
        private readonly Func<TSource, string, bool> _compiledLambda;

        public FilterMachine(Expression bodyExpresion, params ParameterExpression[] parameters)
        {
            // create a compiled lambda that uses our expression based on the type
            _compiledLambda = Expression.Lambda<Func<TSource, string, bool>>(bodyExpresion, parameters).Compile();
        }

        private bool MultiplePartsFilter(TSource item, string filterString)
        {
            // Split the filterstring by spaces and treat them as filter octettes
            bool result = true;
            // Splitting on single spaces means "red car" must match both words; a double space
            // yields an empty part, which matches any item whose tested property is non-null.
            // filterString must not be null.
            var filterArray = filterString.Split(' ');

            for (int i = 0; i < filterArray.Length; i++)
            {
                result &= _compiledLambda(item, filterArray[i]);
            }

            return result;
        }

        public IEnumerable Filter(IEnumerable items)
        {
            // Lazy: FilterText is read when the result is enumerated, and items must be an
            // IEnumerable<TSource>.
            return ((IEnumerable<TSource>)items).Where(item => MultiplePartsFilter(item, FilterText));
        }

        public bool FilterResult(object item)
        {
            return MultiplePartsFilter((TSource)item, FilterText);
        }

        public string FilterText { get;set; }
    }
}
