using System.Collections;

namespace Manager
{
    /// <summary>
    /// A compiled text filter over the items of one type (see FilterMachine): the items whose
    /// searchable properties contain every space-separated part of FilterText.
    /// </summary>
    public interface IFilterMachine
    {
        string FilterText { get; set; }

        IEnumerable Filter(IEnumerable items);

        bool FilterResult(object item);
    }
}
