/*
 * Visitor contract that turns filter objects into text: each filter item kind has its own
 * ComposeFilterItem overload, so an IFilter's Compose can call back the one for its own type.
 * Every implementer must supply every overload, and a new item kind needs one added here.
 */
#region Usings
#endregion

namespace Cyrinex.Expertis.Engine
{
	#region IFilterComposer
	public interface IFilterComposer
	{
        string ComposeFilter(Filter filterItem);
        /// <summary>
        /// Overloads are picked by the argument's static type, so an item held in an IFilter
        /// variable lands here, not in its specific overload.
        /// </summary>
        string ComposeFilter(IFilter filterItem);
        string ComposeFilterItem(FilterItem filterItem);
        string ComposeFilterItem(BetweenFilterItem filterItem);
        string ComposeFilterItem(LikeFilterItem filterItem);
        string ComposeFilterItem(InListFilterItem filterItem);
        string ComposeFilterItem(IsNullFilterItem filterItem);
        string ComposeFilterItem(DateFilterItem filterItem);
        string ComposeFilterItem(NumberFilterItem filterItem);
        string ComposeFilterItem(StringFilterItem filterItem);
        string ComposeFilterItem(BooleanFilterItem filterItem);
        string ComposeFilterItem(GuidFilterItem filterItem);
        string ComposeFilterItem(NoRowsFilterItem filterItem);
	}
	#endregion
}
