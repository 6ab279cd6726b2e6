using System;
using System.Text;
using Microsoft.VisualBasic;

namespace Cyrinex.Expertis.Engine {
	/// <summary>
	/// Compone distintos tipos de filtros de selección para crystal report.
	/// </summary>
	public class CrystalFilterComposer : IFilterComposer {
		#region Constantes de comparación del SQLServer
		/// <summary>
		/// Comparison tokens are padded with spaces so they can be concatenated straight between a
		/// braced field name and a formatted value, e.g. "{T.Price}" + " &gt;= " + " 10".
		/// </summary>
		private const string LE = " <= ";
		private const string LT = " < ";
		private const string GT = " > ";
		private const string GE = " >= ";
		private const string EQ = " = ";
		private const string NE = " <> ";
		private const string cLike = " like ";
		private const string IsNull = " isnull";
		
		/// <summary>
		/// The union operators are also space-padded, so ComposeFilter can join sub-filters without
		/// adding separators of its own.
		/// </summary>
		private const string cAnd = " and ";
		private const string cOr = " or ";
		/// <summary>
		/// A range is written as "field in (a to b)", so " to " takes the place of the "and" in a
		/// between.
		/// </summary>
		private const string cBetween = " to ";
		/// <summary>
		/// Negative puts this prefix in front of a bracketed expression. It has no leading space,
		/// so it must start a sub-filter or follow a padded union operator.
		/// </summary>
		private const string cNot = "not ";
		private const string cIn = " in ";
		
		private const string SqlWildCard = "*";
		private const string cnInListSeparator = ",";
		
		/// <summary>
		/// Braces wrap the "alias.field" reference that FieldName builds, e.g. "{Orders.Date}".
		/// </summary>
		private const string cOpenBrace = "{";
		private const string cCloseBrace = "}";
		/// <summary>
		/// Square brackets delimit the value list of an in-list filter. Round brackets are kept for
		/// ranges and grouping.
		/// </summary>
		private const string cOpenEmbrace = "[";
		private const string cCloseEmbrace = "]";
		private const string cOpenBracket = "(";
		private const string cCloseBracket = ")";
		private const string cDot = ".";
		#endregion

		/// <summary>
		/// Table alias placed before every field name. It is set once in the constructor and shared
		/// by every filter this composer produces.
		/// </summary>
		private string mAlias;
		/// <summary>
		/// Decides how booleans are written. SqlServer gets "True"/"False"; any other provider gets
		/// "1"/"0".
		/// </summary>
		private ReportProviderType mReportProviderType;

		/// <summary>
		/// Compone la sentencia SQL a partir de un conjunto de filtros que son aditivos.
		/// </summary>
		/// <param name="filterItem">conjunto de filtros que son aditivos</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeFilter(Filter filterItem) {
			// Builds "(a and b and c)" or "(a or b)" from the items of one Filter. Nested Filters
			// come back already bracketed, so precedence survives any depth.
			StringBuilder lstrFilter = new StringBuilder();
			string lstrUnionOperator;
			// Any value other than And is treated as Or.
			if( filterItem.UnionOperator == FilterUnionOperator.And ) {
				lstrUnionOperator = cAnd;
			} else {
				lstrUnionOperator = cOr;
			}
			string lstrSubFilter;
			foreach( IFilter oFilterItem in filterItem ) {
				// A child may return null or empty, for example an empty nested Filter. Such
				// children are skipped so no dangling operator is written.
				lstrSubFilter = oFilterItem.Compose(this);
				if( !string.IsNullOrEmpty(lstrSubFilter) ) {
					// The operator goes only between non-empty parts, so one surviving child gives
					// "(a)" and not "( and a)".
					if( lstrFilter.Length > 0 ) {
						lstrFilter.Append(lstrUnionOperator);
					}
					lstrFilter.Append(lstrSubFilter);
				}
			}
			// With no non-empty children the result stays "" rather than "()". An enclosing Filter
			// then skips it as well.
			if( lstrFilter.Length > 0 ) {
				lstrFilter.Insert(0, cOpenBracket);
				lstrFilter.Append(cCloseBracket);
			}
			return lstrFilter.ToString();
		}//ComposeFilter
		/// <summary>
		/// Crea la cadena SQLServer a partir de un Filtro.
		/// </summary>
		/// <param name="filterItem">Filtro</param>
		/// <returns></returns>
		public string ComposeFilter(IFilter filterItem) {
			// Double dispatch: the item calls back the ComposeFilterItem overload that matches its
			// own concrete type.
			return filterItem.Compose(this);
		}//ComposeFilter
		/// <summary>
		/// Convierte un filtro en la negación de sí mismo.
		/// </summary>
		/// <param name="filterExpresion"></param>
		/// <returns></returns>
		/// <remarks></remarks>
		private string Negative(string filterExpresion) {
			// The bracket keeps the negation over the whole expression, e.g. "not ({T.A} in
			// [1,2])".
			return cNot + cOpenBracket + filterExpresion + cCloseBracket;
		}//Negative
		/// <summary>
		/// Crea la cadena SQLServer a partir de un filtro de tipo Between.
		/// </summary>
		/// <param name="filterItem">Filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeFilterItem(BetweenFilterItem filterItem) {
			string lstrValue1;
			string lstrValue2;
			
			// Both ends are formatted with the item's DataType. Value1 and Value2 were already
			// converted to that type when they were set.
			lstrValue1 = ConvertToString(filterItem.DataType, filterItem.Value1);
			lstrValue2 = ConvertToString(filterItem.DataType, filterItem.Value2);
			//Sustituimos el and de la creación del between por el  to que SQLserver hace que actue como un between.
			string lstrFilter = FieldName(filterItem.FieldName) + cIn + cOpenBracket + lstrValue1 + cBetween + lstrValue2 + cCloseBracket;
			// Between false gives the complement of the range through Negative.
			if( filterItem.Between ) {
				return lstrFilter;
			} else {
				return Negative(lstrFilter);
			}
		}//ComposeFilterItem

		/// <summary>
		/// Crea la cadena SQLServer a partir de un filtro de tipo Boolean.
		/// </summary>
		/// <param name="filterItem">Filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeFilterItem(BooleanFilterItem filterItem) {
			// The operator is taken as given. Operators outside the six comparisons fall back to "
			// = " in OperatorToString.
			return FieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + FormatBoolean(filterItem.Value);
		}

		/// <summary>
		/// Crea la cadena SQLServer a partir de un filtro de tipo Date.
		/// </summary>
		/// <param name="filterItem">Filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeFilterItem(DateFilterItem filterItem) {
			// Dates from a DateFilterItem keep their time part. A FilterItem of type DateTime goes
			// through FormatDate and keeps only year, month and day.
			return ComposeDateFilter(filterItem.FieldName, filterItem.Operator, filterItem.Value);
		}

		/// <summary>
		/// Crea la cadena SQLServer a partir de un filtro de un dato dado.
		/// </summary>
		/// <param name="filterItem">datos del filtro del dato</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeFilterItem(FilterItem filterItem) {
			string lstrValue;
			// Value was already converted to DataType by the FilterItem setter, so the cast in
			// ConvertToString matches the type.
			lstrValue = ConvertToString(filterItem.DataType, filterItem.Value);
			string filter = FieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + lstrValue;
			return filter;
		}

		/// <summary>
		/// Crea la cadena SQLServer a partir de un filtro de selección In.
		/// </summary>
		/// <param name="filterItem">Filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeFilterItem(InListFilterItem filterItem) {
			//In es de la forma: field IN [ d1 , d2, d3 ]
			StringBuilder lstrInList = new StringBuilder();

			lstrInList.Append(cOpenEmbrace);
			// An empty Values array gives "field in []".
			for( int i = 0; i <= (filterItem.Values.Length - 1); i++ ) {
				if( i > 0 ) {
					lstrInList.Append(cnInListSeparator);
				}
				// Each element is formatted separately, so strings are quoted and escaped one by
				// one before the commas are added.
				lstrInList.Append(ConvertToString(filterItem.DataType, filterItem.Values[i]));
			}
			lstrInList.Append(cCloseEmbrace);
			string lstrFilter = FieldName(filterItem.FieldName) + cIn + lstrInList.ToString();
			if( filterItem.InList ) {
				return lstrFilter;
			} else {
				return Negative(lstrFilter);
			}
		}//ComposeFilterItem	

		/// <summary>
		/// Crea la cadena SQLServer a partir de un filtro de campo nulo o no nulo.
		/// </summary>
		/// <param name="filterItem">Filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeFilterItem(IsNullFilterItem filterItem) {
			// Written as a function call, e.g. " isnull({T.A})". The leading space comes from the
			// constant.
			string lstrIsNull = IsNull + cOpenBracket + FieldName(filterItem.FieldName) + cCloseBracket;
			if( filterItem.IsNull ) {
				return lstrIsNull;
			} else {
				return Negative(lstrIsNull);
			}
		}

		/// <summary>
		/// Crea la cadena SQLServer a partir de un filtro de numérico.
		/// </summary>
		/// <param name="filterItem">Filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeFilterItem(NumberFilterItem filterItem) {
			return FieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + FormatNumeric(filterItem.Value);
		}

		/// <summary>
		/// Crea la cadena SQLServer a partir de un filtro de texto.
		/// </summary>
		/// <param name="filterItem">Filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeFilterItem(StringFilterItem filterItem) {
			return FieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + FormatString(filterItem.Value);
		}

		/// <summary>
		/// Crea la cadena SQLServer a partir de un filtro de tipo Like.
		/// </summary>
		/// <param name="filterItem">Filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeFilterItem(LikeFilterItem filterItem) {
            // Any "%" in the pattern becomes "*", the wildcard used here. FormatString then escapes and
            // quotes it like any other text.
            string lstrValue = Strings.Replace(filterItem.Value, "%", SqlWildCard, 1, -1, CompareMethod.Text);
			string lstrFilter = FieldName(filterItem.FieldName) + cLike + FormatString(lstrValue);
			if( filterItem.Like ) {
				return lstrFilter;
			} else {
				return Negative(lstrFilter);
			}
		}//ComposeFilterItem

		/// <summary>
		/// Crea la cadena SQLServer a partir de un filtro de tipo Guid.
		/// </summary>
		/// <param name="filterItem">Filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeFilterItem(GuidFilterItem filterItem) {
			return FieldName(filterItem.FieldName) + OperatorToString(filterItem.Operator) + FormatGuid(filterItem.Value);
		}
		/// <summary>
		/// Crea la cadena SQLServer que no devuelve filas.
		/// </summary>
		/// <param name="filterItem">Filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeFilterItem(NoRowsFilterItem filterItem) {
			// A constant false condition, so the report selects no records. FilterItem.Empty
			// produces this.
			return "1=2";
		}
		#region Generadores

		/// <summary>
		/// Crea la cadena SQLServer de filtro de un determinado campo con un valor acordes al tipo del valor dado.
		/// </summary>
		/// <param name="fieldName">campo del filtro</param>
		/// <param name="operator">Operacion</param>
		/// <param name="value">valor</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeFilter(string fieldName, FilterOperator @operator, object value) {
			// The filter type is inferred from the runtime type of value, so value must not be
			// null (GetType would throw).
			return ComposeFilter(fieldName, @operator, value, Filter.SystemTypeToFilterType(value.GetType()));
		}

		/// <summary>
		/// Crea la cadena SQLServer de filtro de un determinado campo con un valor acordes al tipo dado.
		/// </summary>
		/// <param name="fieldName">campo del filtro</param>
		/// <param name="operator">Operacion</param>
		/// <param name="value">valor</param>
		/// <param name="systemType">tipo del valor como tipo del sistema</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeFilter(string fieldName, FilterOperator @operator, object value, Type systemType) {
			return ComposeFilter(fieldName, @operator, value, Filter.SystemTypeToFilterType(systemType));
		}

		/// <summary>
		/// Crea la cadena SQLServer de filtro de un determinado campo con un valor acordes al tipo dado.
		/// </summary>
		/// <param name="fieldName">campo del filtro</param>
		/// <param name="operator">Operacion</param>
		/// <param name="value">valor</param>
		/// <param name="filterType">tipo del filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>

		public string ComposeFilter(string fieldName, FilterOperator @operator, object value, FilterType filterType) {
			string lstrValue;
			lstrValue = ConvertToString(filterType, value);
			// The value is not normalised here as it is in FilterItem, so value must already be of
			// the CLR type that filterType casts to in ConvertToString (for example a double for
			// Numeric).
			return FieldName(fieldName) + OperatorToString(@operator) + lstrValue;
		}

		/// <summary>
		/// Crea la cadena SQLServer a partir de un filtro de tipo numérico.
		/// </summary>
		/// <param name="fieldName">campo del filtro</param>
		/// <param name="operator">Operacion</param>
		/// <param name="value">valor</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeNumericFilter(string fieldName, FilterOperator @operator, double value) {
			return FieldName(fieldName) + OperatorToString(@operator) + FormatNumeric(value);
		}

		/// <summary>
		/// Crea la cadena SQLServer a partir de un filtro de tipo Date.
		/// </summary>
		/// <param name="fieldName">campo del filtro</param>
		/// <param name="operator">Operacion</param>
		/// <param name="value">valor</param>
		/// <returns></returns>
		/// <remarks></remarks>
        public string ComposeDateFilter(string fieldName, FilterOperator @operator, DateTime value) {
            // Full date and time, e.g. 2001-03-04 05:06:07 gives "DateTime(2001, 3, 4, 5, 6, 7)".
            // Milliseconds are dropped.
            string filterValue = string.Format("DateTime({0}, {1}, {2}, {3}, {4}, {5})", 
                value.Year, value.Month, value.Day, value.Hour, value.Minute, value.Second);
			return FieldName(fieldName) + OperatorToString(@operator) + filterValue;
		}

		/// <summary>
		/// Crea la cadena SQLServer a partir de un filtro de tipo texto.
		/// </summary>
		/// <param name="fieldName">campo del filtro</param>
		/// <param name="operator">Operacion</param>
		/// <param name="value">valor</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeStringFilter(string fieldName, FilterOperator @operator, string value) {
			return FieldName(fieldName) + OperatorToString(@operator) + FormatString(value);
		}

		/// <summary>
		/// Crea la cadena SQLServer a partir de un filtro de tipo boolean.
		/// </summary>
		/// <param name="fieldName">campo del filtro</param>
		/// <param name="operator">Operacion</param>
		/// <param name="value">valor</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public string ComposeBooleanFilter(string fieldName, FilterOperator @operator, bool value) {
			return FieldName(fieldName) + OperatorToString(@operator) + FormatBoolean(value);
		}

		/// <summary>
		/// Crea la cadena SQLServer a partir de un filtro de tipo Guid.
		/// </summary>
		/// <param name="fieldName">campo del filtro</param>
		/// <param name="operator">Operacion</param>
		/// <param name="value">valor</param>
		/// <returns></returns>
		/// <remarks></remarks>

		public string ComposeGuidFilter(string fieldName, FilterOperator @operator, System.Guid value) {
			return FieldName(fieldName) + OperatorToString(@operator) + FormatGuid(value);
		}
		#endregion
		#region SQLSyntax
		/// <summary>
		/// Traduce la operacion indicada a la cadena SQLServer asociada al operador.
		/// </summary>
		/// <param name="operation">Operacion</param>
		/// <returns></returns>
		/// <remarks></remarks>
		static private string OperatorToString(FilterOperator operation) {
			switch( operation ) {
				case FilterOperator.Equal:
					return EQ;
				case FilterOperator.GreaterThan:
					return GT;
				case FilterOperator.GreaterThanOrEqual:
					return GE;
				case FilterOperator.LessThan:
					return LT;
				case FilterOperator.LessThanOrEqual:
					return LE;
				case FilterOperator.NotEqual:
					return NE;
				// Operators without a mapping become equality.
				default:
					return EQ;
			}
		}//OperatorToString
		/// <summary>
		/// Convierte el valor suministrado a una cadena SQLServer acorde al tipo dado en el parámetro dataType.
		/// </summary>
		/// <param name="dataType">tipo del valor</param>
		/// <param name="value">valor</param>
		/// <returns></returns>
		/// <remarks></remarks>
		private string ConvertToString(FilterType dataType, object value) {
			switch( dataType ) {
				case FilterType.DateTime:
					// The direct casts need value to already be of the CLR type of dataType
					// (double for Numeric, not int). Otherwise InvalidCastException is thrown.
					return FormatDate((DateTime)value);
				case FilterType.Numeric:
					return FormatNumeric((double)value);
				case FilterType.String:
					return FormatString((string)value);
				case FilterType.Boolean:
					return FormatBoolean((bool)value);
				case FilterType.Guid:
					if( value is System.Guid ) {
						return FormatGuid((System.Guid)value);
					} else {
						// Non-Guid values are parsed from their text. A bad format throws
						// FormatException.
						return FormatGuid(new System.Guid(value.ToString()));
					}
				default:
					// Types with no case fall through to ToString, with no quoting.
					return value.ToString();
			}
		}//ConvertToString
		/// <summary>
		/// Formatea un dato de tipo texto para su uso en el filtro SQLServer.
		/// </summary>
		/// <param name="value">valor en modo texto</param>
		/// <returns></returns>
		/// <remarks></remarks>

		static private string FormatString(string value) {
			// Special characters are prepared before quoting, so the added quotes are not
			// themselves escaped.
			return Global.Quoted(Global.PrepareSpecialCharacter(value));
		}//FormatString

		/// <summary>
		/// Formatea un dato de tipo DATE para su uso en el filtro SQLServer.
		/// </summary>
		/// <param name="value">valor en modo texto</param>
		/// <returns></returns>
		/// <remarks></remarks>
		static private string FormatDate(DateTime value) {
			// Only the date part is kept, e.g. 2001-03-04 14:00 gives "Date (2001, 3, 4)".
			return string.Format("Date ({0}, {1}, {2})", value.Year, value.Month, value.Day);
		}//FormatDate

		/// <summary>
		/// Formatea un dato de tipo numérico para su uso en el filtro SQLServer.
		/// </summary>
		/// <param name="value">valor en modo texto</param>
		/// <returns></returns>
		/// <remarks></remarks>
		static private string FormatNumeric(double value) {
			// Conversion.Str always uses "." as the decimal separator and puts a leading space
			// before non-negative numbers, e.g. 12.5 gives " 12.5". This keeps the output the same
			// under any culture.
			return Conversion.Str(value);
		}//FormatNumeric
		/// <summary>
		/// Formatea un dato de tipo boolean para su uso en el filtro SQLServer.
		/// </summary>
		/// <param name="value">valor en modo texto</param>
		/// <returns></returns>
		/// <remarks></remarks>
		private string FormatBoolean(bool value) {
			if( mReportProviderType == ReportProviderType.SqlServer ) {
				return Convert.ToString(value);
			} else if( value ) {
				return "1";
			} else {
				return "0";
			}
		}//FormatBoolean

		/// <summary>
		/// Formatea un dato de tipo Guid para su uso en el filtro SQLServer.
		/// </summary>
		/// <param name="value">valor en modo texto</param>
		/// <returns></returns>
		/// <remarks></remarks>
		private string FormatGuid(Guid value) {
			// Upper case makes a GUID formatted here match the text produced by
			// Filter.ObjectToCorrectObject for String filters.
			string lstrValue = value.ToString().ToUpper();
			return Global.Quoted(lstrValue);
		}//FormatGuid

		/// <summary>
		/// Une el nombre de la tabla con el del campo en formato SQLServer.
		/// </summary>
		/// <param name="fieldName">nombre del campo</param>
		/// <returns></returns>
		/// <remarks></remarks>
		private string FieldName(string fieldName) {
			// For example, alias "Orders" and field "Date" give "{Orders.Date}". The field name is
			// inserted as given.
			return cOpenBrace + mAlias + cDot + fieldName + cCloseBrace;
		}//FieldName
		#endregion
		public CrystalFilterComposer(string @alias, ReportProviderType reportProviderType) {
			mAlias = @alias;
			mReportProviderType = reportProviderType;
		}

		/// <summary>
		/// A composer for the report of the alias in the report's own formula syntax (041's work order
		/// prints), as for SQL Server.
		/// </summary>
		public CrystalFilterComposer(string @alias) : this(@alias, ReportProviderType.Crystal) {
		}
	}
}
