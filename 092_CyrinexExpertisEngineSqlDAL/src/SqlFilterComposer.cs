using System;
using System.Globalization;
using System.Text;

namespace Cyrinex.Expertis.Engine.SqlDAL
{
	// Composer for SQL
	public class SqlFilterComposer : IFilterComposer
	{
		private static SqlFilterComposer s_composerInstance = new SqlFilterComposer();

		// Las siguientes constantes contienen los símbolos para
		// las operaciones permitidas.
		private const String LE    = " <= ";
		private const String LT    = " < ";
		private const String GT    = " > ";
		private const String GE    = " >= ";
		private const String EQ    = " = ";
		private const String NE    = " <> ";
		private const String cLike = " like ";
		private const String IsNull = " is null";
		private const String cAnd = " and ";
		private const String cOr = " or ";
		private const String cBetween = " between ";
		private const String cNot = "not ";
		private const String cIn = " in ";
		private static char[] _delimiters = new char[] { '(', '[' };
		private const string SqlWildCard = "%";
		private const string cnDateTimeFormat = "\"'\"yyyyMMdd HH\":\"mm\":\"ss\".\"fff\"'\"";
		private const string cnInListSeparator = ",";
		private const int cnSqlMinYear = 1899;

		public static String Compose(IFilter filter)
		{
			return s_composerInstance.ComposeFilter(filter);
		}

		public static SqlFilterComposer Default
		{
			get
			{
				return s_composerInstance;
			}
		}

		// IFilterComposer members
		public String ComposeFilter(Filter filter)
		{
			StringBuilder result = new StringBuilder();
			
			String op = (filter.UnionOperator == FilterUnionOperator.And ? cAnd : cOr);
			
			// Filter out sub-filters and concatenate the composed string
			// using the appropriate union operator.
			foreach(IFilter aFilter in filter)
			{
				String subFilterComposed = aFilter.Compose(this);
				
				// Only filters that return a value are added
				if(!string.IsNullOrEmpty(subFilterComposed))
				{
					if(result.Length > 0)
						result.Append(op);
					result.Append(subFilterComposed);
				}
			}

			if (result.Length>0 )
			{
				// Add paren on the left and the right of the composed
				// string.
				result.Insert(0, "(");
				result.Append(")");
			}
			return result.ToString();
		}

		public String ComposeFilter(IFilter filter)
		{
			return filter.Compose(this);
		}

		public String ComposeFilterItem(BetweenFilterItem filterItem)
		{
			String val1 = ValueToString(filterItem.DataType, filterItem.Value1);
			String val2 = ValueToString(filterItem.DataType, filterItem.Value2);

			if (filterItem.Between)
				return SqlFieldName(filterItem.FieldName) + cBetween + val1 + cAnd + val2;
			else
				return cNot + SqlFieldName(filterItem.FieldName) + cBetween + val1 + cAnd + val2;
		}
		
		public String ComposeFilterItem(BooleanFilterItem filterItem)
		{
			return SqlFieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + FormatValue(filterItem.Value);
		}
		
		public String ComposeFilterItem(DateFilterItem filterItem)
		{
			return SqlFieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + FormatValue(filterItem.Value);
		}

		public String ComposeFilterItem(FilterItem filterItem)
		{
			String val = ValueToString(filterItem.DataType, filterItem.Value);
			if (filterItem.Operator == FilterOperator.BitwiseAnd)
				return "(" + SqlFieldName(filterItem.FieldName) + " & " + val + ")" + EQ + SqlFieldName(filterItem.FieldName);
			return SqlFieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + val;
		}

		public String ComposeFilterItem(InListFilterItem filterItem)
		{
			StringBuilder items = new StringBuilder();

			items.Append("(");
			for (int i=0; i<filterItem.Values.Length;i++)
			{
				if (i>0) items.Append(cnInListSeparator);
				items.Append(ValueToString(filterItem.DataType, filterItem.Values[i]));
			}
			items.Append(")");

			if (filterItem.InList)
				return SqlFieldName(filterItem.FieldName)+cIn+items.ToString();
			else
				return cNot+SqlFieldName(filterItem.FieldName)+cIn+items.ToString();
		}

		public String ComposeFilterItem(IsNullFilterItem filterItem)
		{
			if (filterItem.IsNull)
			{
				return SqlFieldName(filterItem.FieldName) + IsNull;
			}
			else
			{
				return cNot + SqlFieldName(filterItem.FieldName) + IsNull;
			}
		}

		public String ComposeFilterItem(NumberFilterItem filterItem)
		{
			if (filterItem.Operator == FilterOperator.BitwiseAnd)
				return "(" + SqlFieldName(filterItem.FieldName) + " & " + FormatValue(filterItem.Value) + ")" + EQ + SqlFieldName(filterItem.FieldName);
			return SqlFieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + FormatValue(filterItem.Value);
		}

		public String ComposeFilterItem(StringFilterItem filterItem)
		{
			return SqlFieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + FormatValue(filterItem.Value);
		}

		public String ComposeFilterItem(LikeFilterItem filterItem)
		{
			//sustituidos los caracteres de comodín *,
			//únicos admitidos por Expertis, por caracteres de comodín de sql
			//%
			String strvalue = filterItem.Value.Replace("*", SqlWildCard);

			if (filterItem.Like)
			{
				return SqlFieldName(filterItem.FieldName) + cLike + FormatValue(strvalue);
			}
			else
			{
				return cNot + SqlFieldName(filterItem.FieldName) + cLike + FormatValue(strvalue);
			}
		}

		public String ComposeFilterItem(GuidFilterItem filterItem)
		{
			return SqlFieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + FormatValue(filterItem.Value);
		}

		public String ComposeFilterItem(NoRowsFilterItem filterItem)
		{
			return "1=2"; //no se admiten constantes en la clausula where como "true"
		}
		
		// end IFilterComposer members

		/// <summary>
		/// Genera un texto con el filtro especificado
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operator"></param>
		/// <param name="value"></param>
		/// <returns></returns>
		public static string ComposeFilter(string fieldName, FilterOperator @operator, object value)
		{
			return SqlFilterComposer.ComposeFilter(fieldName, @operator, value, Filter.SystemTypeToFilterType(value.GetType()));
		}
		/// <summary>
		/// Genera un texto con el filtro especificado
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operator"></param>
		/// <param name="value"></param>
		/// <returns></returns>
		public static string ComposeFilter(string fieldName, FilterOperator @operator, object value, Type systemType)
		{
			return SqlFilterComposer.ComposeFilter(fieldName, @operator, value, Filter.SystemTypeToFilterType(systemType));
		}

		/// <summary>
		/// Genera un texto con el filtro especificado
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operator"></param>
		/// <param name="value"></param>
		/// <returns></returns>
		public static string ComposeFilter(string fieldName, FilterOperator @operator, object value, FilterType filterType)
		{
			String val = ValueToString(filterType, value);
			return fieldName + SqlFilterComposer.OperatorToString(@operator) + val;
		}

		/// <summary>
		/// Genera un texto con el filtro especificado
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operator"></param>
		/// <param name="value"></param>
		/// <returns></returns>
		public static string ComposeNumericFilter(string fieldName, FilterOperator @operator, double value)
		{
			return fieldName + OperatorToString(@operator) + FormatValue(value);
		}
		/// <summary>
		/// Genera un texto con el filtro especificado
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operator"></param>
		/// <param name="value"></param>
		/// <returns></returns>
		public static string ComposeDateFilter(string fieldName, FilterOperator @operator, DateTime value)
		{
			return fieldName + SqlFilterComposer.OperatorToString(@operator) + SqlFilterComposer.FormatValue(value);
		}
		/// <summary>
		/// Genera un texto con el filtro especificado
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operator"></param>
		/// <param name="value"></param>
		/// <returns></returns>
		public static string ComposeStringFilter(string fieldName, FilterOperator @operator, string value)
		{
			return fieldName + SqlFilterComposer.OperatorToString(@operator) + SqlFilterComposer.FormatValue(value);
		}
		/// <summary>
		/// Genera un texto con el filtro especificado
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operator"></param>
		/// <param name="value"></param>
		/// <returns></returns>
		public static string ComposeBooleanFilter(string fieldName, FilterOperator @operator, bool value)
		{
			return fieldName + SqlFilterComposer.OperatorToString(@operator) + SqlFilterComposer.FormatValue(value);
		}
		/// <summary>
		/// Genera un texto con el filtro especificado
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operator"></param>
		/// <param name="value"></param>
		/// <returns></returns>
		public static string ComposeGuidFilter(string fieldName, FilterOperator @operator, Guid value)
		{
			return fieldName + SqlFilterComposer.OperatorToString(@operator) + SqlFilterComposer.FormatValue(value);
		}
		/// <summary>
		/// Devuelve el nombre de campo para consulta en SQL
		/// </summary>
		/// <param name="fieldName"></param>
		/// <returns></returns>
		private static string SqlFieldName(string fieldName)
		{
			if (fieldName.IndexOfAny(_delimiters) < 0)
			{
				return "[" + fieldName.Replace(".", "].[") + "]";
			}
			else
			{
				return fieldName;
			}
		}

		/// <summary>
		/// Genera una cadena que representa la operación de filtro
		/// especificada por el parámetro.
		/// </summary>
		/// <param name="operation"></param>
		/// <returns></returns>
		private static string OperatorToString(FilterOperator operation)
		{
			switch (operation)
			{
				case FilterOperator.Equal:
					return EQ;
				case FilterOperator.Greater:
					return GT;
				case FilterOperator.GreaterOrEqual:
					return GE;
				case FilterOperator.Less:
					return LT;
				case FilterOperator.LessOrEqual:
					return LE;
				case FilterOperator.NotEqual:
					return NE;
				default:
					throw new ArgumentException("Operador no válido");
			}
		}

		internal static String ValueToString(FilterType dataType, object value)
		{
			switch (dataType)
			{
				case FilterType.Date:
					return FormatValue((DateTime)value);
				case FilterType.Numeric:
					return FormatValue(Convert.ToDouble(value));
				case FilterType.String:
					return FormatValue((String)value);
				case FilterType.Boolean:
					return FormatValue(Convert.ToBoolean(value));
				case FilterType.Guid:
					if (value is Guid)
					{
						return FormatValue((Guid)value);
					}
					return FormatValue(new Guid(value.ToString()));
			}
			return string.Empty;
		}

		public static String FormatValue(string value)
		{
			return "N" + Expertis.Engine.Global.Quoted(Expertis.Engine.Global.PrepareSpecialCharacter(value));
		}
		public static String FormatValue(DateTime value)
		{
			//max sql value: 9999-12-31
			//min sql value: 1754-01-01
			if (value.Year < cnSqlMinYear)
			{
				value = value.AddYears(cnSqlMinYear - value.Year);
			}

			return value.ToString(cnDateTimeFormat);
		}
		public static String FormatValue(double value)
		{
			return value.ToString("G", CultureInfo.InvariantCulture);
		}
		public static String FormatValue(bool value)
		{
			return value ? "1" : "0";
		}
		public static String FormatValue(Guid value)
		{
			return Global.Quoted(((Guid)value).ToString().ToUpper());
		}
		public static String FormatValue(object value)
		{
			if (value is string)
			{
				return FormatValue((string)value);
			}
			else if (value is double || value is decimal || value is Single || value is byte || value is short || value is int || value is long)
			{
				return FormatValue(System.Convert.ToDouble(value));
			}
			else if (value is bool)
			{
				return FormatValue((bool)value);
			}
			else if (value is DateTime)
			{
				return FormatValue((DateTime)value);
			}
			else if (value is Guid)
			{
				return FormatValue((Guid)value);
			}
			else if (value == null || value is DBNull)
			{
				return "null";
			}
			else if (value is Byte[])
			{
				return null;
			}
			return FormatValue(value.ToString());
		}
	}
}
