/*
 * Turns filter objects and loose field, operator and value triples into Oracle WHERE text.
 * ComposeFilter(Filter) walks a group, passes this composer to each member's Compose and joins the
 * non-empty results. The ComposeFilterItem overloads build "field operator value" text from shared
 * private helpers: FormatFieldName normalises identifiers, OperatorToString maps operators, and
 * ValueToString with the Format helpers renders literals. String comparisons wrap the field in
 * UPPER and upper-case the literal, so matching ignores case. The class has no instance fields, so
 * the static members can reuse one shared instance without carrying anything between calls.
 */
using System;
using System.Text;
using System.Globalization;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Engine.OraDAL
{
    public class OraFilterComposer : IFilterComposer
    {
        /// <summary>
        /// Shared instance behind Default and the static Compose; it holds no state, so any caller
        /// can use it.
        /// </summary>
        private static OraFilterComposer s_composerInstance = new OraFilterComposer();

        private const string LE = " <= ";
        private const string LT = " < ";
        private const string GT = " > ";
        private const string GE = " >= ";
        private const string EQ = " = ";
        private const string NE = " != ";
        private const string cLike = " like ";
        private const string IsNull = " is null";
        private const string cAnd = " and ";
        private const string cOr = " or ";
        private const string cBetween = " between ";
        private const string cNot = "not ";
        private const string cIn = " in ";

        private const string OracleWildCard = "%";

        /// <summary>
        /// A .NET custom format whose double-quoted parts are copied literally, so FormatDate
        /// yields to_date('&lt;value as yyyy/MM/dd:HH:mm:ss&gt;', 'yyyy/mm/dd:hh24:mi:ss'), which
        /// Oracle parses back with the matching mask.
        /// </summary>
        private const string cnDateTimeFormat = "\"to_date('\"yyyy/MM/dd:HH:mm:ss\"', 'yyyy/mm/dd:hh24:mi:ss')\"";
        private const string cnInListSeparator = ",";

        private const int cnOracleMinYear = 1899;

        #region IFilterComposer Members

        /// <summary>
        /// Joins each member's text with the group's operator and wraps the whole in parentheses,
        /// so it keeps its grouping inside a larger expression; any operator other than And is
        /// treated as or. Members that compose to null or empty, such as a LikeFilterItem with no
        /// value, are skipped before a separator is written, so no dangling operator appears.
        /// Example with And over "A = 1", "" and "B = 2": the result is "(A = 1 and B = 2)". A
        /// group with no non-empty members returns an empty string with no parentheses.
        /// </summary>
        public string ComposeFilter(Filter oFilter)
        {
            StringBuilder sb = new StringBuilder();
            string strUnOp = null;

            if (oFilter.UnionOperator == FilterUnionOperator.And)
            {
                strUnOp = cAnd;
            }
            else
            {
                strUnOp = cOr;
            }

            foreach (IFilter item in oFilter)
            {
                string stmp = item.Compose(this);
                if (!String.IsNullOrEmpty(stmp))
                {
                    if (sb.Length > 0)
                    {
                        sb.Append(strUnOp);
                    }
                    sb.Append(stmp);
                }
            }

            if (sb.Length > 0)
            {
                sb.Insert(0, "(");
                sb.Append(")");
            }

            return sb.ToString();
        }

        /// <summary>
        /// Returns whatever the filter builds with this composer; unlike the group overload it adds
        /// no parentheses, and a null filter throws NullReferenceException.
        /// </summary>
        public string ComposeFilter(IFilter oFilter)
        {
            return oFilter.Compose(this);
        }

        /// <summary>
        /// Both bounds are rendered with the item's single DataType. For a numeric Precio from 1 to
        /// 5 the result is "PRECIO between 1 and 5", or "not PRECIO between 1 and 5" when Between
        /// is false.
        /// </summary>
        public string ComposeFilterItem(BetweenFilterItem oFilterItem)
        {
            string strValue1 = ValueToString(oFilterItem.DataType, oFilterItem.Value1);
            string strValue2 = ValueToString(oFilterItem.DataType, oFilterItem.Value2);

            if (oFilterItem.Between)
            {
                return FormatFieldName(oFilterItem.FieldName) + cBetween + strValue1 + cAnd + strValue2;
            }
            else
            {
                return cNot + FormatFieldName(oFilterItem.FieldName) + cBetween + strValue1 + cAnd + strValue2;
            }
        }

        public string ComposeFilterItem(BooleanFilterItem oFilterItem)
        {
            return FormatFieldName(oFilterItem.FieldName) + OperatorToString(oFilterItem.Operator) +
                FormatBoolean(oFilterItem.Value);
        }

        public string ComposeFilterItem(DateFilterItem oFilterItem)
        {
            return FormatFieldName(oFilterItem.FieldName) + OperatorToString(oFilterItem.Operator) +
                FormatDate(oFilterItem.Value);
        }

        /// <summary>
        /// For String data the field is wrapped in UPPER to match the upper-cased literal, e.g.
        /// field Nombre with Equal gives UPPER(NOMBRE) = followed by the upper-cased N-prefixed
        /// literal.
        /// </summary>
        public string ComposeFilterItem(FilterItem oFilterItem)
        {
            string strValue = ValueToString(oFilterItem.DataType, oFilterItem.Value);

            string fieldName;
            if (oFilterItem.DataType == FilterType.String)
            {
                fieldName = ToUpperFieldName(oFilterItem.FieldName);
            }
            else
            {
                fieldName = FormatFieldName(oFilterItem.FieldName);
            }

            return fieldName + OperatorToString(oFilterItem.Operator) + strValue;
        }

        /// <summary>
        /// Values must be an object[], or the cast throws InvalidCastException. Each element is
        /// rendered with the item's DataType and separated by commas, so numeric 1, 2, 3 on field
        /// Id gives "ID in (1,2,3)"; an empty array gives "()".
        /// </summary>
        public string ComposeFilterItem(InListFilterItem oFilterItem)
        {
            var strItems = new StringBuilder();

            strItems.Append("(");
            for (int i = 0; i <= ((object[]) oFilterItem.Values).Length - 1; i++)
            {
                if (i > 0)
                {
                    strItems.Append(cnInListSeparator);
                }
                strItems.Append(ValueToString(oFilterItem.DataType, ((object[]) oFilterItem.Values)[i]));
            }
            strItems.Append(")");

            string fieldName = oFilterItem.DataType == FilterType.String
                                   ? ToUpperFieldName(oFilterItem.FieldName)
                                   : FormatFieldName(oFilterItem.FieldName);

            if (oFilterItem.InList)
            {
                return fieldName + cIn + strItems;
            }
            else
            {
                return cNot + fieldName + cIn + strItems;
            }
        }

        /// <summary>
        /// A comparison with null never matches in SQL, so the is null form is used; false gives
        /// "not FIELD is null".
        /// </summary>
        public string ComposeFilterItem(IsNullFilterItem oFilterItem)
        {
            if (oFilterItem.IsNull)
            {
                return FormatFieldName(oFilterItem.FieldName) + IsNull;
            }
            else
            {
                return cNot + FormatFieldName(oFilterItem.FieldName) + IsNull;
            }
        }

        public string ComposeFilterItem(NumberFilterItem oFilterItem)
        {
            return FormatFieldName(oFilterItem.FieldName) + OperatorToString(oFilterItem.Operator) +
                FormatNumeric(oFilterItem.Value);
        }

        /// <summary>
        /// Both sides are upper-cased, so the comparison ignores case.
        /// </summary>
        public string ComposeFilterItem(StringFilterItem oFilterItem)
        {
            //para romper la correspondencia directa entre índices en la base de datos y este string
            //fijarse que ahora no se usa la función UPPER sobre el filtro 
            return ToUpperFieldName(oFilterItem.FieldName) + OperatorToString(oFilterItem.Operator) +
                FormatFilterString(oFilterItem.Value);

        }

        /// <summary>
        /// Asterisks become the Oracle % wildcard before quoting, so ab* matches any text starting
        /// with AB once both sides are upper-cased. A null or empty value returns null, which
        /// ComposeFilter drops from its group.
        /// </summary>
        public string ComposeFilterItem(LikeFilterItem oFilterItem)
        {
            if (!String.IsNullOrEmpty(oFilterItem.Value))
            {
                String likeFormatted = oFilterItem.Value.Replace("*", "%");

                string fieldName = ToUpperFieldName(oFilterItem.FieldName);
                if (oFilterItem.Like)
                {
                    return fieldName + cLike + FormatFilterString(likeFormatted);
                }
                else
                {
                    return cNot + fieldName + cLike + FormatFilterString(likeFormatted);
                }
            }
            return null;
        }

        public string ComposeFilterItem(GuidFilterItem oFilterItem)
        {
            return FormatFieldName(oFilterItem.FieldName) + OperatorToString(oFilterItem.Operator) +
                FormatGuid(oFilterItem.Value);
        }

        /// <summary>
        /// An always-false condition: it yields no rows and still keeps the WHERE clause well
        /// formed.
        /// </summary>
        public string ComposeFilterItem(NoRowsFilterItem oFilterItem)
        {
            return "1=2";
        }

        #endregion

        public static string Compose(IFilter filter)
        {
            //fijarse que no se crea un OraFilterComposer cada vez sino
            //que se reutiliza el mismo, porque en .Net los recursos para garbage collect
            //son afectados por la creacion de muchos objetos temporales
            return s_composerInstance.ComposeFilter(filter);
        }

        public static OraFilterComposer Default
        {
            get { return s_composerInstance; }
        }

        /// <summary>
        /// The value must be non-null, because its runtime type chooses the FilterType.
        /// </summary>
        public static string ComposeFilter(string fieldName, FilterOperator filterOperator, object value)
        {
            return ComposeFilter(fieldName, filterOperator, value, Filter.SystemTypeToFilterType(value.GetType()));
        }

        public static string ComposeFilter(string fieldName, FilterOperator filterOperator, object value, Type systemType)
        {
            return ComposeFilter(fieldName, filterOperator, value, Filter.SystemTypeToFilterType(systemType));
        }

        /// <summary>
        /// For String data the field becomes UPPER(NAME); the later FormatFieldName call leaves
        /// that unchanged, because the text is already upper-case and has no brackets.
        /// </summary>
        public static string ComposeFilter(string fieldName
            , FilterOperator filterOperator, object value, FilterType filterType)
        {
            string strValue = ValueToString(filterType, value);

            if (filterType == FilterType.String)
            {
                fieldName = ToUpperFieldName(fieldName);
            }

            return FormatFieldName(fieldName) + OperatorToString(filterOperator) + strValue;
        }

        public static string ComposeNumericFilter(string fieldName, FilterOperator filterOperator, double value)
        {
            return FormatFieldName(fieldName) + OperatorToString(filterOperator) + FormatNumeric(value);
        }

        public static string ComposeDateFilter(string fieldName, FilterOperator filterOperator, DateTime value)
        {
            return FormatFieldName(fieldName) + OperatorToString(filterOperator) + FormatDate(value);
        }

        public static string ComposeStringFilter(string fieldName, FilterOperator filterOperator, string value)
        {
            return ToUpperFieldName(fieldName) + OperatorToString(filterOperator) + FormatFilterString(value);
        }

        public static string ComposeBooleanFilter(string fieldName, FilterOperator filterOperator, bool value)
        {
            return FormatFieldName(fieldName) + OperatorToString(filterOperator) + FormatBoolean(value);

        }

        public static string ComposeGuidFilter(string fieldName, FilterOperator filterOperator, Guid value)
        {
            return FormatFieldName(fieldName) + OperatorToString(filterOperator) + FormatGuid(value);

        }

        /// <summary>
        /// Square brackets become Oracle double quotes, and the whole name is upper-cased
        /// invariantly, so [Fecha] gives "FECHA" and IdArticulo gives IDARTICULO.
        /// </summary>
        private static string FormatFieldName(string fieldName)
        {
            //notación con [] no es aceptada por oracle
            return fieldName.Replace("[", "\"").Replace("]", "\"").ToUpperInvariant();
        }

        /// <summary>
        /// Each operator maps to its symbol padded with spaces; any other value returns an empty
        /// string, which leaves the field and the value side by side.
        /// </summary>
        private static string OperatorToString(FilterOperator operation)
        {
            FilterOperator enumTemp = operation;
            if (enumTemp == FilterOperator.Equal)
            {
                return EQ;
            }
            else if (enumTemp == FilterOperator.GreaterThan)
            {
                return GT;
            }
            else if (enumTemp == FilterOperator.GreaterThanOrEqual)
            {
                return GE;
            }
            else if (enumTemp == FilterOperator.LessThan)
            {
                return LT;
            }
            else if (enumTemp == FilterOperator.LessThanOrEqual)
            {
                return LE;
            }
            else if (enumTemp == FilterOperator.NotEqual)
            {
                return NE;
            }
            else
            {
                return string.Empty;
            }
        }

        /// <summary>
        /// Picks the formatter by FilterType after a Convert call. For Guid it accepts a Guid or
        /// any value whose ToString is valid Guid text; other text makes the Guid constructor throw
        /// FormatException. Unknown types give an empty string.
        /// </summary>
        private static string ValueToString(FilterType dataType, object value)
        {
            FilterType enumTemp = dataType;
            switch (enumTemp)
            {
                case FilterType.Date:
                    return FormatDate(Convert.ToDateTime(value));
                case FilterType.Numeric:
                    return FormatNumeric(Convert.ToDouble(value));
                case FilterType.String:
                    return FormatFilterString(Convert.ToString(value));
                case FilterType.Boolean:
                    return FormatBoolean(Convert.ToBoolean(value));
                case FilterType.Guid:
                    if ((value is Guid))
                        return FormatGuid((Guid) value);

                    return FormatGuid(new Guid(value.ToString()));
                default:
                    return string.Empty;
            }
        }

        /// <summary>
        /// Upper-cases the whole N-prefixed literal, so it compares against UPPER(field) regardless
        /// of case.
        /// </summary>
        private static string FormatFilterString(string value)
        {
            //romper la correspondencia directa entre , este string y los campos en la base de datos
            //para no usar los indices en los campos de tipo String
            return FormatString(value).ToUpper();
        }

        private static string FormatString(string value)
        {
            return "N" + Global.Quoted(Global.PrepareSpecialCharacter(value));
        }

        /// <summary>
        /// Years before 1899 are moved forward by whole years. A value in 1850 gets AddYears(49)
        /// and keeps its month, day and time in 1899, except that 29 February becomes 28 February.
        /// </summary>
        private static string FormatDate(DateTime value)
        {
            // en Oracle los valores de fecha valen desde el "01/01/-4712" hasta "31/12/9999"
            // pero la base de Expertis se trabaja con valor minimo en el 1899
            if (value.Year < cnOracleMinYear)
            {
                value = value.AddYears(cnOracleMinYear - value.Year);
            }

            return value.ToString(cnDateTimeFormat);
        }

        /// <summary>
        /// "G" with the invariant culture always uses '.' for decimals and no group separators:
        /// 1234.5 gives 1234.5, and very large values switch to exponent form such as 1E+20.
        /// </summary>
        private static string FormatNumeric(double value)
        {
            return value.ToString("G", CultureInfo.InvariantCulture);
        }

        /// <summary>
        /// Boolean and Guid literals come from the type resolver held by OraAdminData, so they are
        /// written the same way that resolver writes those types elsewhere.
        /// </summary>
        private static string FormatBoolean(bool value)
        {
            return OraAdminData.TypeResolver.Format(value);
        }

        private static string FormatGuid(Guid value)
        {
            return OraAdminData.TypeResolver.Format(value);
        }

        /// <summary>
        /// Wraps the normalised field, so [Nombre] gives UPPER("NOMBRE").
        /// </summary>
        private static string ToUpperFieldName(string fieldName)
        {
            return String.Format("UPPER({0})", FormatFieldName(fieldName));
        }
    } //end class
} //end namespace
