/*
 * Pins the exact text the three filter composers produce from Filter and FilterItem trees: the SQL
 * composer with bracketed names and N'' strings, the Oracle composer with upper-cased names and
 * to_date, and the Crystal composer with {table.field} names and "*" wildcards. A Filter joins its
 * items with its union operator inside parentheses, and a nested filter becomes a nested
 * parenthesis. No database is used.
 */
using System;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.OraDAL;
using Cyrinex.Expertis.Engine.SqlDAL;
using NUnit.Framework;

namespace Engine.Tests
{
    // The engine's filters as the DAL composes them into where clauses.
    [TestFixture]
    public class FilterCompositionTests
    {
        [Test]
        public void SqlComposesNestedAndOrFilters()
        {
            Filter filter = new Filter();
            filter.Add("IDArticulo", "A1");
            filter.Add("Cantidad", FilterOperator.GreaterThan, 5);
            Filter or = new Filter(FilterUnionOperator.Or);
            or.Add(new BooleanFilterItem("Activo", true));
            or.Add(new IsNullFilterItem("FechaBaja"));
            filter.Add(or);
            // An empty nested filter adds nothing to the text, as the expected string shows.
            filter.Add(new Filter());

            Assert.AreEqual("([IDArticulo] = N'A1' and [Cantidad] > 5 and ([Activo] = 1 or [FechaBaja] is null))",
                SqlFilterComposer.Compose(filter));
        }

        [Test]
        public void SqlComposesEveryOperatorAndNullValue()
        {
            Filter filter = new Filter();
            filter.Add("a", FilterOperator.LessThan, 1);
            filter.Add("b", FilterOperator.LessThanOrEqual, 2);
            filter.Add("c", FilterOperator.GreaterThanOrEqual, 3.5);
            filter.Add("d", FilterOperator.NotEqual, 4);
            // Equal to DBNull.Value gives "is null", and NotEqual to null gives "not ... is null",
            // so both null and DBNull are taken as no value.
            filter.Add("e", FilterOperator.Equal, DBNull.Value);
            filter.Add("f", FilterOperator.NotEqual, null);
            Assert.AreEqual("([a] < 1 and [b] <= 2 and [c] >= 3.5 and [d] <> 4 and [e] is null and not [f] is null)",
                SqlFilterComposer.Compose(filter));
        }

        [Test]
        public void SqlFormatsValuesOfEachType()
        {
            Guid id = new Guid("0f8fad5b-d9cb-469f-a165-70867728950e");
            Filter filter = new Filter();
            // Dates are written as yyyyMMdd HH:mm:ss.fff in quotes, e.g. 29 Feb 2024 13:05:09.007
            // as '20240229 13:05:09.007'.
            filter.Add("Fecha", new DateTime(2024, 2, 29, 13, 5, 9, 7));
            // The expected text shows 1 January 1800 written as '18990101 00:00:00.000', so a date
            // that early is not passed through as it is.
            filter.Add("Antigua", new DateTime(1800, 1, 1));
            filter.Add("ID", id);
            // The single quote inside the value is doubled: O'Brien becomes N'O''Brien'.
            filter.Add("Nombre", "O'Brien");
            Assert.AreEqual("([Fecha] = '20240229 13:05:09.007' and [Antigua] = '18990101 00:00:00.000' and "
                + "[ID] = '0F8FAD5B-D9CB-469F-A165-70867728950E' and [Nombre] = N'O''Brien')",
                SqlFilterComposer.Compose(filter));
        }

        [Test]
        public void SqlComposesLikeInListAndBetween()
        {
            Filter filter = new Filter(FilterUnionOperator.Or);
            // "*" in a like pattern becomes "%"; the items built with false are negated with a
            // leading "not".
            filter.Add(new LikeFilterItem("Desc", "ab*"));
            filter.Add(new LikeFilterItem("Desc", "x", false));
            // With FilterType.Numeric the string "2" is written unquoted, as 2.
            filter.Add(new InListFilterItem("Tipo", new object[] { 1, "2" }, FilterType.Numeric));
            filter.Add(new InListFilterItem("Cod", new object[] { "a" }, FilterType.String, false));
            filter.Add(new BetweenFilterItem("Precio", 1, 2.5, FilterType.Numeric));
            // A dotted name has each part bracketed: T.Precio becomes [T].[Precio].
            filter.Add(new BetweenFilterItem("T.Precio", 1, 2, FilterType.Numeric, false));
            Assert.AreEqual("([Desc] like N'ab%' or not [Desc] like N'x' or [Tipo] in (1,2) or not [Cod] in (N'a') or "
                + "[Precio] between 1 and 2.5 or not [T].[Precio] between 1 and 2)",
                SqlFilterComposer.Compose(filter));
        }

        [Test]
        public void CrystalComposesLikeWithItsOwnWildcard()
        {
            // The screens' like filters carry "%" (e.g. 041 CIComOT); the report's selection takes "*".
            Filter filter = new Filter();
            // The "%" of the pattern becomes "*", and a negated like is wrapped as not (...),
            // unlike the SQL composer's form.
            filter.Add(new LikeFilterItem("DescOT", "%bomba%"));
            filter.Add(new LikeFilterItem("Texto", "ab*", false));
            Assert.AreEqual("({LSTMNTOOT.DescOT} like '*bomba*' and not ({LSTMNTOOT.Texto} like 'ab*'))",
                filter.Compose(new CrystalFilterComposer("LSTMNTOOT")));
        }

        [Test]
        public void NoRowsAndEmptyFilters()
        {
            // FilterItem.Empty composes to 1=2, which matches no rows; an empty Filter composes to
            // null; an in-list of booleans is refused when built.
            Assert.AreEqual("1=2", SqlFilterComposer.Compose(FilterItem.Empty));
            Assert.IsNull(new Filter().Compose(SqlFilterComposer.Default));
            Assert.Throws<NotSupportedException>(() => new InListFilterItem("x", FilterType.Boolean));
        }

        [Test]
        public void FilterOperatorsExtendOrWrap()
        {
            Filter and = new Filter();
            and.Add("a", 1);
            // & on an And filter adds the item to it and returns the same instance.
            Filter same = and & new NumberFilterItem("b", 2);
            Assert.AreSame(and, same);
            Assert.AreEqual(2, and.Count);

            // | on an And filter returns a new Or filter that wraps it, hence the extra
            // parentheses.
            Filter wrapped = and | new NumberFilterItem("c", 3);
            Assert.AreNotSame(and, wrapped);
            Assert.AreEqual("(([a] = 1 and [b] = 2) or [c] = 3)", SqlFilterComposer.Compose(wrapped));

            // & on two plain items makes a new And filter of both.
            Filter pair = new NumberFilterItem("x", 1) & new NumberFilterItem("y", 2);
            Assert.AreEqual(FilterUnionOperator.And, pair.UnionOperator);
            Assert.AreEqual("([x] = 1 and [y] = 2)", SqlFilterComposer.Compose(pair));
        }

        [Test]
        public void OracleComposesUpperCaseNamesAndItsOwnFormats()
        {
            Filter filter = new Filter();
            filter.Add("IDArticulo", "ab");
            // NotEqual is written != and the date goes through to_date with its own format.
            filter.Add("Fecha", FilterOperator.NotEqual, new DateTime(2024, 2, 29, 13, 5, 9));
            filter.Add(new LikeFilterItem("Desc", "a*"));
            filter.Add(new IsNullFilterItem("Baja", false));
            // Values are upper-cased along with the names: 'ab' becomes N'AB' and the like pattern
            // 'a*' becomes N'A%'.
            Assert.AreEqual("(UPPER(IDARTICULO) = N'AB' and FECHA != to_date('2024/02/29:13:05:09', 'yyyy/mm/dd:hh24:mi:ss') and "
                + "UPPER(DESC) like N'A%' and not BAJA is null)",
                OraFilterComposer.Compose(filter));
        }
    }
}
