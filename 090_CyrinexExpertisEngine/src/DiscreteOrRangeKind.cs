/*
 * Kinds of value: single, range, or both, numbered 0 to 2.
 */
namespace Cyrinex.Expertis.Engine
{
    public enum DiscreteOrRangeKind
    {
        DiscreteValue = 0,
        RangeValue = 1,
        DiscreteAndRangeValue = 2
    }
}
