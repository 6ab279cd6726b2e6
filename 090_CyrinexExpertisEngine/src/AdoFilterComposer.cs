using System;
using System.Globalization;
using System.Text;

namespace Cyrinex.Expertis.Engine
{
	/// <summary>
	/// Composes filters in the expression syntax of ADO.NET (DataTable.Select, DataView.RowFilter,
	/// DataColumn.Expression): [Field] = 'text', #MM/dd/yyyy HH:mm:ss# dates, true/false booleans,
	/// invariant numbers and guids as quoted text, which the column converts to its own type.
	/// </summary>
	public class AdoFilterComposer : IFilterComposer
	{
		private const string cAnd = " AND ";
		private const string cOr = " OR ";
		private const string cNot = "NOT ";
		private const string cDateFormat = "MM/dd/yyyy HH:mm:ss";

		public string ComposeFilter(Filter filter)
		{
			StringBuilder result = new StringBuilder();
			string op = filter.UnionOperator == FilterUnionOperator.And ? cAnd : cOr;

			foreach (IFilter subFilter in filter)
			{
				string composed = subFilter.Compose(this);
				// Empty sub-filters add nothing.
				if (!string.IsNullOrEmpty(composed))
				{
					if (result.Length > 0)
						result.Append(op);
					result.Append(composed);
				}
			}

			if (result.Length > 0)
			{
				result.Insert(0, "(");
				result.Append(")");
			}
			return result.ToString();
		}

		public string ComposeFilter(IFilter filter)
		{
			return filter.Compose(this);
		}

		/// <summary>
		/// The expression of one field against a value (005's screens select the rows of a table they hold,
		/// e.g. a deposit's wines: [IDDeposito] = 'D1').
		/// </summary>
		public static string ComposeFilter(string field, FilterOperator filterOperator, object value)
		{
			return new AdoFilterComposer().ComposeFilterItem(new FilterItem(field, filterOperator, value));
		}

		public string ComposeFilterItem(FilterItem filterItem)
		{
			if (filterItem.Operator == FilterOperator.BitwiseAnd)
				return BitwiseAnd(filterItem.FieldName, filterItem.Value);
			return FieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + ValueToString(filterItem.DataType, filterItem.Value);
		}

		/// <summary>
		/// A field whose bits all lie within the mask ((field &amp; mask) = field): ADO.NET has no bit
		/// operators, so the field is one of the mask's subsets, e.g. mask 6 gives "[F] IN (6,4,2,0)".
		/// </summary>
		private static string BitwiseAnd(string fieldName, object value)
		{
			long mask = Convert.ToInt64(value, System.Globalization.CultureInfo.InvariantCulture);
			StringBuilder items = new StringBuilder("(");
			for (long s = mask; ; s = (s - 1) & mask)
			{
				if (items.Length > 1) items.Append(",");
				items.Append(s.ToString(System.Globalization.CultureInfo.InvariantCulture));
				if (s == 0) break;
			}
			items.Append(")");
			return FieldName(fieldName) + " IN " + items;
		}

		public string ComposeFilterItem(BetweenFilterItem filterItem)
		{
			string field = FieldName(filterItem.FieldName);
			string range = "(" + field + " >= " + ValueToString(filterItem.DataType, filterItem.Value1) + cAnd
				+ field + " <= " + ValueToString(filterItem.DataType, filterItem.Value2) + ")";
			return filterItem.Between ? range : cNot + range;
		}

		public string ComposeFilterItem(LikeFilterItem filterItem)
		{
			// '*' is the wildcard the program uses, and also the one ADO.NET takes.
			string like = FieldName(filterItem.FieldName) + " LIKE " + FormatValue(filterItem.Value);
			return filterItem.Like ? like : cNot + like;
		}

		public string ComposeFilterItem(InListFilterItem filterItem)
		{
			StringBuilder items = new StringBuilder("(");
			for (int i = 0; i < filterItem.Values.Length; i++)
			{
				if (i > 0)
					items.Append(",");
				items.Append(ValueToString(filterItem.DataType, filterItem.Values[i]));
			}
			items.Append(")");

			string inList = FieldName(filterItem.FieldName) + " IN " + items;
			return filterItem.InList ? inList : cNot + inList;
		}

		public string ComposeFilterItem(IsNullFilterItem filterItem)
		{
			string isNull = FieldName(filterItem.FieldName) + " IS NULL";
			return filterItem.IsNull ? isNull : cNot + isNull;
		}

		public string ComposeFilterItem(DateFilterItem filterItem)
		{
			return FieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + FormatValue(filterItem.Value);
		}

		public string ComposeFilterItem(NumberFilterItem filterItem)
		{
			if (filterItem.Operator == FilterOperator.BitwiseAnd)
				return BitwiseAnd(filterItem.FieldName, filterItem.Value);
			return FieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + FormatValue(filterItem.Value);
		}

		public string ComposeFilterItem(StringFilterItem filterItem)
		{
			return FieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + FormatValue(filterItem.Value);
		}

		public string ComposeFilterItem(BooleanFilterItem filterItem)
		{
			return FieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + FormatValue(filterItem.Value);
		}

		public string ComposeFilterItem(GuidFilterItem filterItem)
		{
			return FieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + FormatValue(filterItem.Value);
		}

		public string ComposeFilterItem(NoRowsFilterItem filterItem)
		{
			return "1 = 0";
		}

		/// <summary>
		/// The condition of a Guid column in the syntax of a DataView's RowFilter.
		/// </summary>
		public static string ComposeGuidFilter(string fieldName, FilterOperator guidOperator, object value)
		{
			return new AdoFilterComposer().ComposeFilterItem(new GuidFilterItem(fieldName, guidOperator, value));
		}

		/// <summary>
		/// The condition of a numeric column in the syntax of a DataView's RowFilter.
		/// </summary>
		public static string ComposeNumericFilter(string fieldName, FilterOperator @operator, double value)
		{
			return new AdoFilterComposer().ComposeFilterItem(new NumberFilterItem(fieldName, @operator, value));
		}

		/// <summary>
		/// The condition of a date column in the syntax of a DataView's RowFilter (the vineyards' analyses of a day).
		/// </summary>
		public static string ComposeDateFilter(string fieldName, FilterOperator @operator, DateTime value)
		{
			return new AdoFilterComposer().ComposeFilterItem(new DateFilterItem(fieldName, @operator, value));
		}

		/// <summary>
		/// The condition of a text column in the syntax of a DataView's RowFilter (the organisation
		/// charts' children of a node).
		/// </summary>
		public static string ComposeStringFilter(string fieldName, FilterOperator @operator, string value)
		{
			return new AdoFilterComposer().ComposeFilterItem(new StringFilterItem(fieldName, @operator, value));
		}

		/// <summary>
		/// A plain column name goes between brackets; one that already has them, or is an
		/// expression, is left as it is.
		/// </summary>
		private static string FieldName(string fieldName)
		{
			if (fieldName.IndexOfAny(new[] { '[', '(' }) >= 0)
				return fieldName;
			return "[" + fieldName.Replace("]", "\\]") + "]";
		}

		private static string OperatorToString(FilterOperator operation)
		{
			switch (operation)
			{
				case FilterOperator.Equal:
					return " = ";
				case FilterOperator.NotEqual:
					return " <> ";
				case FilterOperator.GreaterThan:
					return " > ";
				case FilterOperator.GreaterThanOrEqual:
					return " >= ";
				case FilterOperator.LessThan:
					return " < ";
				case FilterOperator.LessThanOrEqual:
					return " <= ";
				default:
					throw new ArgumentException("Operador no válido");
			}
		}

		private static string ValueToString(FilterType dataType, object value)
		{
			if (value == null || value is DBNull)
				return "NULL";

			switch (dataType)
			{
				case FilterType.DateTime:
					return FormatValue(Convert.ToDateTime(value));
				case FilterType.Numeric:
					return FormatValue(Convert.ToDouble(value));
				case FilterType.Boolean:
					return FormatValue(Convert.ToBoolean(value));
				case FilterType.Guid:
					return FormatValue(value is Guid ? (Guid)value : new Guid(value.ToString()));
				default:
					return FormatValue(value.ToString());
			}
		}

		private static string FormatValue(string value)
		{
			return "'" + (value ?? string.Empty).Replace("'", "''") + "'";
		}

		private static string FormatValue(DateTime value)
		{
			return "#" + value.ToString(cDateFormat, CultureInfo.InvariantCulture) + "#";
		}

		private static string FormatValue(double value)
		{
			return value.ToString("R", CultureInfo.InvariantCulture);
		}

		private static string FormatValue(bool value)
		{
			return value ? "true" : "false";
		}

		private static string FormatValue(Guid value)
		{
			return "'" + value.ToString() + "'";
		}
	}
}
