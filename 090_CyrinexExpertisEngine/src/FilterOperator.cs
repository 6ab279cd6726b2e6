#region Usings
#endregion

namespace Cyrinex.Expertis.Engine
{
    #region FilterOperator
    /// <summary>
    /// Operador permitido
    /// </summary>
    public enum FilterOperator
    {
        /// <summary>
        /// Values match the first six of ASearchFilterOperator, but the types are separate.
        /// </summary>
        Equal = 0,
        LessThan = 1,
        LessThanOrEqual = 2,
        GreaterThan = 3,
        GreaterThanOrEqual = 4,
        NotEqual = 5,
        // Other names the data providers' composers use for the same operators.
        Greater = GreaterThan, GreaterOrEqual = GreaterThanOrEqual, MajorEqualThan = GreaterThanOrEqual,
        Less = LessThan, LessOrEqual = LessThanOrEqual, MinorEqualThan = LessThanOrEqual,
        // Names the search control uses; it keeps search operators (ASearchFilterOperator) in
        // the same numbers: none chosen yet, and the date range.
        Equality = Equal, GreatherThanOrEqual = GreaterThanOrEqual,
        Undefined = -1, CurrentWeek = 19,
        // Names the screens use for the same comparisons.
        ExactEqual = Equal, IgualQue = Equal,
        Different = NotEqual, Distinct = NotEqual, DistinctTo = NotEqual, Unequal = NotEqual,
        MoreThan = GreaterThan, More = GreaterThan, BiggerThan = GreaterThan, GraterThan = GreaterThan, MajorThan = GreaterThan,
        MoreThanOrEqual = GreaterThanOrEqual, MoreOrEqual = GreaterThanOrEqual, MoreOrEqualThan = GreaterThanOrEqual,
        MoreEqual = GreaterThanOrEqual, MoreEqualThan = GreaterThanOrEqual, MoreThanEqual = GreaterThanOrEqual,
        BiggerOrEqual = GreaterThanOrEqual, BiggerOrEqualThan = GreaterThanOrEqual, BiggerEqualThan = GreaterThanOrEqual,
        BiggerThanEqual = GreaterThanOrEqual, BiggerThanOrEqual = GreaterThanOrEqual, GreaterEqual = GreaterThanOrEqual,
        GreaterOrEqualThan = GreaterThanOrEqual, GreaterThanEqual = GreaterThanOrEqual, GreatOrEqualThan = GreaterThanOrEqual,
        GreatherOrEqualThat = GreaterThanOrEqual, MajorOrEqual = GreaterThanOrEqual,
        Minor = LessThan, SmallerThan = LessThan,
        LessEqual = LessThanOrEqual, LessEqualThan = LessThanOrEqual, LessOrEqualThan = LessThanOrEqual,
        LessThanEqual = LessThanOrEqual, LesserThanOrEqual = LessThanOrEqual, MinorOrEqual = LessThanOrEqual,
        // The transfers' query (019) NotIn for a line state left out (one value: not equal).
        NotIn = NotEqual,
        SmallerOrEqual = LessThanOrEqual, SmallerOrEqualThat = LessThanOrEqual, SmallerThanOrEqual = LessThanOrEqual,
        // The rental deposits' names for a value above zero and for one at or below zero.
        Positive = GreaterThan, NegativeIncludeZero = LessThanOrEqual,
        // A LIKE on a text (041's preventive queries); Filter.Add makes it a LikeFilterItem.
        Like = 20,
        // A numeric field whose bits all lie within the value given, a mask ((field & value) = field):
        // the purchase self-invoicing's delivery lines of the types that go into stock.
        BitwiseAnd = 21,
        // The field is null, whatever the value (the wine cost queries' empty deposits); Filter.Add makes it an IsNullFilterItem.
        IsNull = 22
    }
    #endregion
}
