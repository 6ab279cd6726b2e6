using System;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Rows of an entity a user may see, as an IProfile class gives them. A simple profile is a filter
    /// on the entity's own columns (SimpleFilter); a complex one links the entity to the rows of another
    /// source that pass WhereClause (ComplexFilter).
    /// </summary>
    [Serializable]
    public class ProfileFilter
    {
        public ProfileType FilterType;
        public IFilter SimpleFilter;
        public ComplexFilter ComplexFilter;

        /// <summary>
        /// The profile's condition in the composer's syntax, joined with AND to the given filter when
        /// there is one: the simple filter, or for a complex profile the condition on its source.
        /// </summary>
        public string ComposeFilter(IFilterComposer composer, IFilter filter)
        {
            IFilter profileCondition = this.FilterType == ProfileType.ComplexProfile ? this.ComplexFilter.WhereClause : this.SimpleFilter;
            Filter result = new Filter(FilterUnionOperator.And);
            if (profileCondition != null)
            {
                result.Add(profileCondition);
            }
            if (filter != null)
            {
                result.Add(filter);
            }
            return result.Count == 0 ? string.Empty : result.Compose(composer);
        }
    }
}
