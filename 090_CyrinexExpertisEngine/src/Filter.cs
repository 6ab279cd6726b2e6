using System;
using System.Collections;

namespace Cyrinex.Expertis.Engine
{

	#region Filter and FilterItem classes
	/// <summary>
	/// Elemento de filtro que puede combinarse con otro mediante los operadores And/Or.
	/// </summary>
	[Serializable()]
	public abstract class AditiveItem : IFilter
	{
		/// <summary>
		/// Compone el filtro con un compositor dado.
		/// </summary>
		/// <param name="composer">compositor del filtro</param>
		/// <returns></returns>
		public abstract string Compose(IFilterComposer composer);

		/// <summary>
		/// Operador que une dos elementos en una expresión and.
		/// </summary>
		/// <param name="itemA"></param>
		/// <param name="itemB"></param>
		/// <returns></returns>
		public static Filter operator &(AditiveItem itemA, AditiveItem itemB)
		{
			// Always creates a new And filter holding both operands, even when one of them is
			// already an And filter.
			Filter result = new Filter(FilterUnionOperator.And);
			result.Add(itemA);
			result.Add(itemB);
			return result;
		}

		/// <summary>
		/// Operador que une dos elementos en una expresión or.
		/// </summary>
		/// <param name="itemA"></param>
		/// <param name="itemB"></param>
		/// <returns></returns>
		public static Filter operator |(AditiveItem itemA, AditiveItem itemB)
		{
			// Same as the & operator but with Or. Operands are added as children, not flattened.
			Filter result = new Filter(FilterUnionOperator.Or);
			result.Add(itemA);
			result.Add(itemB);
			return result;
		}

		protected AditiveItem()
		{
		}
	}//AditiveItem

	/// <summary>
	/// A list of filter expressions, evaluated using an And/Or logical operator
	/// </summary>
	/// <example>
	/// <code>
	///	    Filter filter;
	///		filter = new Filter(FilterUnionOperator.Or);
	///		filter.Add("FieldName", value1);
	///		filter.Add("FieldName", value2);
	///		filter.Add("FieldName", value3);
	///		</code>
	/// </example>
	[Serializable()]
	public class Filter : CollectionBase, IFilter
	{

		/// <summary>
		/// Indica el operador de unión de los elementos del filtro.
		/// </summary>
		public FilterUnionOperator UnionOperator;
		
		#region Operadores
		
		/// <summary>
		/// Representa el símbolo menor que.
		/// </summary>
		/// <remarks></remarks>
		public const string LE = "<=";
		/// <summary>
		/// Representa el símbolo menor igual que.
		/// </summary>
		/// <remarks></remarks>
		public const string LT = "<";
		/// <summary>
		/// Representa el símbolo mayor que.
		/// </summary>
		/// <remarks></remarks>
		public const string GT = ">";
		/// <summary>
		/// Representa el símbolo mayor igual que.
		/// </summary>
		/// <remarks></remarks>
		public const string GE = ">=";
		/// <summary>
		/// Representa el símbolo igual que.
		/// </summary>
		/// <remarks></remarks>
		public const string EQ = "=";
		/// <summary>
		/// Representa el símbolo distinto que.
		/// </summary>
		/// <remarks></remarks>
		public const string NE = "<>";
		#endregion
		
		#region WildCards

		/// <summary>
		/// Class wild card character, string form
		/// </summary>
		/// <remarks>Used to wild card matching in strings</remarks>
		public const string WildCard = "*";
		#endregion

		/// <summary>
		/// Crear un objeto nuevo del tipo definido y lo incializa.
		/// </summary>
		/// <remarks></remarks>
		public Filter() : this(FilterUnionOperator.And){
		}

		/// <summary>
		/// Crear un objeto nuevo del tipo definido con un operador de unión determinado.
		/// </summary>
		/// <param name="unionOperator">operador de unión</param>
		/// <remarks></remarks>
		public Filter(FilterUnionOperator unionOperator) {
			// The union operator applies to every direct child. Mixed logic needs nested Filter
			// instances.
			this.UnionOperator = unionOperator;
		}

		/// <summary>A filter (And) holding the given item.</summary>
		public Filter(IFilter filterItem) : this(FilterUnionOperator.And) {
			Add(filterItem);
		}
		/// <summary>
		/// Agrega un nuevo ítem a la colección.
		/// </summary>
		/// <param name="filterItem">ítem del filtro</param>
		/// <remarks></remarks>
		public virtual void Add(IFilter filterItem)
		{
			List.Add(filterItem);
		}

		/// <summary>
		/// Agrega un nuevo ítem a la colección.
		/// </summary>
		/// <param name="fieldName">nombre del campo del ítem</param>
		/// <param name="value">valor del ítem</param>
		/// <remarks></remarks>
		public virtual void Add(string fieldName, object value)
		{
			this.Add(fieldName, FilterOperator.Equal, value);
		}

		/// <summary>
		/// Agrega un nuevo ítem a la colección.
		/// </summary>
		/// <param name="fieldName">nombre del campo del ítem</param>
		/// <param name="operator">operador</param>
		/// <param name="value">valor del ítem</param>
		/// <remarks></remarks>
		public virtual void Add(string fieldName, [System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.DefaultParameterValue(FilterOperator.Equal)] FilterOperator @operator, object value)
		{

			// A null or DBNull value can only be checked for being null. Equal means "is null";
			// every other operator becomes "is not null".
			if (value == null || value is System.DBNull)
			{
				//Para valores nulos o DBNulls sólo cabe comprobarlos que son nulos o no son nulos.
				this.Add(new IsNullFilterItem(fieldName, @operator == FilterOperator.Equal));
				//solo vale como condición =: aqui se comprueba si es nulo ó no es nulo
				return;
			}
			//Si no, convertir el tipo que viene y añadirlo.
			this.Add(fieldName, @operator, value, Filter.SystemTypeToFilterType(value.GetType()));
		}

		/// <summary>
		/// Agrega un nuevo ítem a la colección.
		/// </summary>
		/// <param name="fieldName">nombre del campo del ítem</param>
		/// <param name="operator">operador</param>
		/// <param name="value">valor del ítem</param>
		/// <param name="systemType">tipo del valor como tipo del sistema</param>
		/// <remarks></remarks>
		public virtual void Add(string fieldName, FilterOperator @operator, object value, Type systemType)
		{
			//Convertir al tipo propio del filtro
			this.Add(fieldName, @operator, value, Filter.SystemTypeToFilterType(systemType));
		}

		/// <summary>
		/// Agrega un nuevo ítem a la colección.
		/// </summary>
		/// <param name="fieldName">nombre del campo del ítem</param>
		/// <param name="operator">Operador</param>
		/// <param name="value">Valor del filtro</param>
		/// <param name="dataType">tipo del valor</param>
        /// <remarks>
        /// Los valores DateTime se envían sin formato, agregando el filtro mediante un
        /// FilterItem.
        /// </remarks>
		// The operator may be left out by the callers (Add(field, , value, type)): Equal.
		public virtual void Add(string fieldName, [System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.DefaultParameterValue(FilterOperator.Equal)] FilterOperator @operator, object value, FilterType dataType)
		{
			if (dataType == FilterType.Automatic)
			{
				// The type comes from the value, a null value included.
				this.Add(fieldName, @operator, value);
				return;
			}
			if (@operator == FilterOperator.IsNull)
			{
				Add(new IsNullFilterItem(fieldName, true));
				return;
			}
			if (@operator == FilterOperator.Like)
			{
				// A LIKE on the text given.
				Add(new LikeFilterItem(fieldName, Convert.ToString(value)));
				return;
			}
			//Creemos un filtro y añadámoslo.
			FilterItem item = new FilterItem();
			// DataType must be set before Value, because the Value setter converts the value using
			// the current DataType.
			item.FieldName = fieldName;
			item.DataType = dataType;
			item.Operator = @operator;
			item.Value = value;
			Add(item);
		}

		#region Indexer

		/// <summary>
		/// Devuelve el item correspondiente a la posición pasada como parámetro.
		/// </summary>
		/// <remarks></remarks>
		public virtual IFilter this[int index]
		{
			get
			{
				return List[index] as IFilter;
			}
			set
			{
				List[index] = value;
			}
		}
		#endregion

		#region IFilter

		/// <summary>
		/// Compone el filtro que contiene la colección con un compositor dado.
		/// </summary>
		/// <param name="composer">compositor del filtro</param>
		/// <returns></returns>
		public string Compose(IFilterComposer composer)
		{
			// An empty Filter composes to null, so a parent filter skips it and writes nothing.
			return Count > 0 ? composer.ComposeFilter(this) : null;
		}
		#endregion

		#region Private methods

		/// <summary>
		/// Convierte un tipo del sistema a un tipo de filtro.
		/// </summary>
		/// <param name="systemType"></param>
		/// <returns></returns>
		/// <remarks></remarks>
		public static FilterType SystemTypeToFilterType(Type systemType)
		{
			// Enums count as numbers, so they are compared by their numeric value.
			if( systemType == typeof(Int32) 
                || systemType == typeof(Decimal) 
                || systemType == typeof(Int16) 
                || systemType == typeof(Byte)
                || systemType == typeof(Int64)
                || systemType == typeof(Single)
                || systemType == typeof(Double)
                || systemType.IsEnum)
			{
				return FilterType.Numeric;
			}
			else if( systemType == typeof(DateTime) )
			{
				return FilterType.DateTime;
			}
			else if( systemType == typeof(bool) )
			{
				return FilterType.Boolean;
			}
			else if( systemType == typeof(Guid) )
			{
				return FilterType.Guid;
			}
			else
			{
				// Any type not listed, including char and unsigned integers, is treated as text
				// and quoted.
				return FilterType.String;
			}
		}

		/// <summary>
		/// Convierte un objeto a un tipo determinado de filtro.
		/// </summary>
		/// <param name="value"></param>
		/// <param name="dataType"></param>
		/// <returns></returns>
		/// <remarks></remarks>
		internal static object ObjectToCorrectObject(object value, FilterType dataType)
		{
			switch( dataType )
			{
				case FilterType.String:
					if( value is Guid )
					{
						// GUID text is upper-cased to match FormatGuid, so string and Guid forms
						// of one value produce the same literal.
						return value.ToString().ToUpper();
					}
					return value.ToString();
				case FilterType.DateTime:
					return Convert.ToDateTime(value);
				case FilterType.Numeric:
					return Convert.ToDouble(value);
				case FilterType.Boolean:
					return Convert.ToBoolean(value);
				case FilterType.Guid:
					if( value is Guid )
					{
						return value;
					}
					// A string value must be in a format that Guid accepts, or a FormatException
					// is thrown.
					return new System.Guid(value.ToString());
				default:
					// Unknown types store null.
					return null;
			}
		}
		#endregion

		#region Operadores
		/// <summary>
		/// Operador que une una subexpresión and o una expresión propia de ese tipo con una expresión dada de cualquier tipo. 
		/// </summary>
		/// <param name="filter">Filtro</param>
		/// <param name="filterItem">Item</param>
		/// <returns></returns>
		public static Filter operator &(Filter filter, IFilter filterItem)
		{
			Filter result = null;
			// An existing And filter is extended in place and returned, so "f & x" changes f
			// itself. Only an Or or null left side gets a new And wrapper.
			if( filter != null && filter.UnionOperator == FilterUnionOperator.And )
			{
				result = filter;
			}
			else
			{
				result = new Filter(FilterUnionOperator.And);
				if( filter != null )
				{
					result.Add(filter);
				}
			}
			// A null right side is ignored, so "null & null" gives an empty And filter that
			// composes to nothing.
			if( filterItem != null )
			{
				result.Add(filterItem);
			}
			return result;
		}

		/// <summary>
		/// Operador que une una subexpresión or o una expresión propia de ese tipo con una expresión dada de cualquier tipo. 
		/// </summary>
		/// <param name="filter"></param>
		/// <param name="filterItem"></param>
		/// <returns></returns>
		/// <remarks></remarks>
		public static Filter operator |(Filter filter, IFilter filterItem)
		{
			Filter result = null;
			// Mirror of the & operator: an Or filter is extended in place, anything else is
			// wrapped in a new Or.
			if( filter != null && filter.UnionOperator == FilterUnionOperator.Or )
			{
				result = filter;
			}
			else
			{
				result = new Filter(FilterUnionOperator.Or);
				if( filter != null )
				{
					result.Add(filter);
				}
			}
			if( filterItem != null )
			{
				result.Add(filterItem);
			}
			return result;
		}
		#endregion
	}//Filter



	/// <summary>
	/// Generic individual filter for any data type
	/// </summary>
	/// <example>Demonstrates the creation of a filter of a <see cref="string"/> data type.
	/// <code>
	///		FilterItem item;
	///		item = new FilterItem("FieldName", FilterOperator.LessThan, value);
	/// </code>
	/// </example>
	/// <example>Demonstrates the creation of a date filter that does <b>NOT</b> specify the filter's type.
	/// <code>
	///		FilterItem item;
	///		item = new FilterItem("FieldName", FilterOperator.LessThan, value);
	/// </code>
	///	</example>
	[Serializable()]
	public class FilterItem : AditiveItem
	{
		/// <summary>
		/// Nombre del campo
		/// </summary>
		public string FieldName;

		/// <summary>
		/// Tipo del valor
		/// </summary>
		public FilterType DataType;

		/// <summary>
		/// Operador utilizado
		/// </summary>
		public FilterOperator Operator;

		/// <summary>
		/// Creates a new instance of the filter class
		/// </summary>
		public FilterItem()
		{
		}

		/// <summary>
		/// Creates a new instance of the filter class
		/// </summary>
		/// <param name="field">
		/// The filter property
		/// </param>
		/// <param name="value">
		/// The value of the filter
		/// </param>
		/// <example>For a property called "Name" that exists on an instance of class Foo,
		///	<code>FilterItem item;
		///			item = new FilterItem("Name", "Fred");</code>	
		/// </example>
		/// <remarks></remarks>
		public FilterItem(string field, object value) : this(field, FilterOperator.Equal, value, Filter.SystemTypeToFilterType(value.GetType()))
		{
		}

		/// <summary>
		/// Creates a new instance of the filter class
		/// </summary>
		/// <param name="field">The filter property</param>
		/// <param name="newOperator">The comparison operator</param>
		/// <param name="filterValue">The value of the filter</param>
		/// <example>For a property called "Age" that exists on an instance of class Foo,
		///	<code>FilterItem item;
		///			item = new FilterItem("Age", Filter.GT, 20);</code>	
		///			Creates a filter for people whose age is greater than 20 years
		/// </example>
		/// <remarks></remarks>
		public FilterItem(string field, FilterOperator newOperator, object filterValue) : this(field, newOperator, filterValue, Filter.SystemTypeToFilterType(filterValue.GetType()))
		{
		}

		/// <summary>
		/// Create a new filter for a field of a particular type
		/// </summary>
		/// <param name="field">The filter property</param>
		/// <param name="filterOp">The operator</param>
		/// <param name="filterValue">The value for the filter</param>
		/// <param name="dataType">The data type</param>
		/// <remarks></remarks>
		public FilterItem(string field, FilterOperator filterOp, object filterValue, FilterType dataType)
		{
			// DataType is assigned before Value so that the setter converts filterValue to the
			// requested type.
			FieldName = field;
			Operator = filterOp;
			// Automatic takes the type of the value (text for a null value).
			DataType = dataType == FilterType.Automatic
				? (filterValue == null || filterValue is DBNull ? FilterType.String : Filter.SystemTypeToFilterType(filterValue.GetType()))
				: dataType;
			Value = filterValue;
		}

		#region Properties
		private object mValue;

		/// <summary>
		/// Gets or sets the <see cref="System.Object"/> value that represents the value of the filter item.
		/// </summary>
		public object Value
		{
			get
			{
				return this.mValue;
			}
			set
			{
				// Stores the value already converted to DataType. Changing DataType later does not
				// convert a value that is already stored.
				this.mValue = Filter.ObjectToCorrectObject(value, this.DataType);
			}
		}
		#endregion

		/// <summary>
		/// Compone el filtro con un compositor dado.
		/// </summary>
		/// <param name="composer">compositor del filtro</param>
		/// <returns></returns>
		public override string Compose(IFilterComposer composer)
		{

			return composer.ComposeFilterItem(this);
		}

		/// <summary>
		/// Shared instance that selects no rows.
		/// </summary>
		public static readonly IFilter Empty = new NoRowsFilterItem();
	}//FilterItem

	/// <summary>
	/// Filters for a single between expression, e.g. Sales between 50 and 65.
	/// </summary>
	[Serializable()]
	public class BetweenFilterItem : AditiveItem
	{
		/// <summary>
		/// Nombre del campo
		/// </summary>
		public string FieldName;
		
		/// <summary>
		/// Tipo del valor
		/// </summary>
		public FilterType DataType;

		private object mValue1;

		private object mValue2;
		
		/// <summary>
		/// Indice si queremos que sea Between o NOT BETWEEN
		/// </summary>
		public bool Between;

		/// <summary>
		/// Compone el filtro con un compositor dado.
		/// </summary>
		/// <param name="composer">compositor del filtro</param>
		/// <returns></returns>
		public override string Compose(IFilterComposer composer)
		{
			return composer.ComposeFilterItem(this);
		}


		/// <summary>
		/// Crea un filtro BETWEEN
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="value1">valor desde</param>
		/// <param name="value2">valor hasta</param>
		/// <param name="dataType">tipo del valor</param>
		/// <remarks></remarks>
		public BetweenFilterItem(string field, object value1, object value2, FilterType dataType) : this(field, value1, value2, dataType, true)
		{
		}

		/// <summary>
		/// A BETWEEN of the type of its values (the planning calendar's dates, 079): dates as
		/// DateTime, booleans, guids and strings as theirs, anything else as Numeric.
		/// </summary>
		public BetweenFilterItem(string field, object value1, object value2)
			: this(field, value1, value2,
				value1 is DateTime ? FilterType.DateTime
				: value1 is bool ? FilterType.Boolean
				: value1 is Guid ? FilterType.Guid
				: value1 is string ? FilterType.String
				: FilterType.Numeric, true)
		{
		}

		/// <summary>
		/// Crear un nuevo filtro between con unos valores desde hasta del mismo tipo indicado.
		/// </summary>
		/// <param name="field">campo a usar en el filtro</param>
		/// <param name="value1">valor desde</param>
		/// <param name="value2">valor hasta</param>
		/// <param name="dataType">tipo de datos de la expresión between</param>
		/// <param name="isBetween">es un between verdadero o un not between falso</param>
		/// <remarks></remarks>
		public BetweenFilterItem(string field, object value1, object value2, FilterType dataType, bool isBetween)
		{
			FieldName = field;
			// DataType must be set before Value1 and Value2 so that both ends are converted to it.
			DataType = dataType;
			Between = isBetween;
			Value1 = value1;
			Value2 = value2;
		}

		#region Propiedades

		/// <summary>
		/// Valor inicial del between.
		/// </summary>
		public object Value1
		{
			get
			{
				return this.mValue1;
			}
			set
			{
				// Converted on assignment, so the composer can cast it directly using DataType.
				this.mValue1 = Filter.ObjectToCorrectObject(value, this.DataType);
			}
		}//Desde

		/// <summary>
		/// Valor final del between.
		/// </summary>
		/// <remarks></remarks>
		public object Value2
		{
			get
			{
				return this.mValue2;
			}
			set
			{
				this.mValue2 = Filter.ObjectToCorrectObject(value, this.DataType);
			}
		}
		#endregion
	}//BetweenFilterItem

	/// <summary>
	/// Filters for a single like expression, e.g. Name like '*CCCD*'
	/// </summary>
	[Serializable()]
	public class LikeFilterItem : AditiveItem
	{
		/// <summary>
		/// Nombre del campo
		/// </summary>
		public string FieldName;
		
		/// <summary>
		/// Valor del filtro
		/// </summary>
		public string Value;
		
		/// <summary>
		/// Indica si quieres utilizar el Like o not Like
		/// </summary>
		public bool Like;

		/// <summary>
		/// Compone el filtro con un compositor dado.
		/// </summary>
		/// <param name="composer">compositor del filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public override string Compose(IFilterComposer composer)
		{
			return composer.ComposeFilterItem(this);
		}

		/// <summary>
		/// Crear un filtro LIKE con un campo y un valor de texto dado.
		/// </summary>
		/// <param name="field">campo a usar en el filtro</param>
		/// <param name="filterValue">valor a comparar</param>
		/// <remarks></remarks>
		public LikeFilterItem(string field, string filterValue) : this(field, filterValue, true)
		{
		}

		/// <summary>
		/// Crear un filtro LIKE con los datos indicados.
		/// </summary>
		/// <param name="field">campo a usar en el filtro</param>
		/// <param name="filterValue">valor a comparar con */.../.../*</param>
		/// <param name="isLike">si es like o not like</param>
		/// <remarks></remarks>
		public LikeFilterItem(string field, string filterValue, bool isLike)
		{
			FieldName = field;
			Like = isLike;
			Value = filterValue;
		}
	}//LikeFilterItem

	/// <summary>
	/// Filro que no devuelve filas.
	/// </summary>
	/// <remarks></remarks>
	[Serializable()]
	public class NoRowsFilterItem : AditiveItem
	{
		/// <summary>
		/// Compone el filtro con un compositor dado.
		/// </summary>
		/// <param name="composer">compositor del filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public override string Compose(IFilterComposer composer)
		{
			return composer.ComposeFilterItem(this);
		}
	}//NoRowsFilterItem

	/// <summary>
	/// Filter for an expression that looks like field in (1,2,3)
	/// </summary>
	[Serializable()]
	public class InListFilterItem : AditiveItem
	{
		/// <summary>
		/// Nombre del campo
		/// </summary>
		public string FieldName;
		
		/// <summary>
		/// Tipo del campo
		/// </summary>
		public FilterType DataType;
		
		/// <summary>
		/// Indica si quieres utilizar el In o Not In
		/// </summary>
		public bool InList;

		/// <summary>
		/// Lista de parámetros de selección.
		/// </summary>
		private object[] mValues = new object[0];

		/// <summary>
		/// Compone el filtro con un compositor dado.
		/// </summary>
		/// <param name="composer">compositor del filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public override string Compose(IFilterComposer composer)
		{
			return composer.ComposeFilterItem(this);
		}

		public InListFilterItem(string field, object[] filterValues, FilterType dataType) : this(field, filterValues, dataType, true)
		{
		}

		/// <summary>
		/// The list's type is that of its first value (as FilterItem(field, value) takes it); an
		/// empty list is numeric.
		/// </summary>
		public InListFilterItem(string field, object[] filterValues) : this(field, filterValues, ListType(filterValues), true)
		{
		}

		private static FilterType ListType(object[] filterValues)
		{
			foreach (object v in filterValues)
			{
				if (v != null && !(v is DBNull)) return Filter.SystemTypeToFilterType(v.GetType());
			}
			return FilterType.Numeric;
		}

		public InListFilterItem(string field, object[] filterValues, FilterType dataType, bool isInList) : this(field, dataType, isInList)
		{
			this.Values = filterValues;
		}

		public InListFilterItem(string field, FilterType dataType) : this(field, dataType, true)
		{
		}

		public InListFilterItem(string field, FilterType dataType, bool isInList)
		{
			FieldName = field;
			DataType = dataType;
			InList = isInList;
			// The check runs after the fields are set, but the constructor still throws for
			// Boolean lists.
			if( dataType == FilterType.Boolean )
			{
				throw new NotSupportedException();
			}
		}
		#region Properties

		/// <summary>
		/// Valores del filtro LIST
		/// </summary>
		/// <remarks></remarks>
		public object[] Values
		{
			get
			{
				return this.mValues;
			}
			set
			{
				// Copies into a new array with each element converted to DataType. Later changes
				// to the caller's array are not seen. A null array throws.
				mValues = new object[value.Length];
				for( int i = 0; i <= value.Length - 1; i++ )
				{
					this.mValues[i] = Filter.ObjectToCorrectObject(value[i], this.DataType);
				}
			}
		}
		#endregion
	}//InListFilterItem

	/// <summary>
	/// Filter for an date expression, e.g. Date >= 01/01/2001
	/// </summary>
	[Serializable()]
	public class DateFilterItem : AditiveItem
	{
		
		/// <summary>
		/// Nombre del campo
		/// </summary>
		public string FieldName;
		
		/// <summary>
		/// Operador utilizado
		/// </summary>
		public FilterOperator Operator;
		
		/// <summary>
		/// Indica el valor del filtro
		/// </summary>
		public DateTime Value;

		/// <summary>
		/// Compone el filtro con un compositor dado.
		/// </summary>
		/// <param name="composer">compositor del filtro</param>
		/// <returns></returns>
		public override string Compose(IFilterComposer composer)
		{
			return composer.ComposeFilterItem(this);
		}

		/// <summary>
		/// Crear un filtro DateFilterItem con un campo y un valor con operador igual que.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="filterValue">valor</param>
		/// <remarks></remarks>
		public DateFilterItem(string field, DateTime filterValue) : this(field, FilterOperator.Equal, filterValue)
		{
		}

		/// <summary>
		///  Crear un filtro DateFilterItem con un campo y un valor con operador igual que.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="filterValue">valor</param>
		/// <remarks></remarks>
		public DateFilterItem(string field, string filterValue) : this(field, FilterOperator.Equal, filterValue)
		{
		}

		/// <summary>
		///  Crear un filtro DateFilterItem con un campo y un valor con operador igual que.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="filterValue">valor</param>
		/// <remarks></remarks>
		public DateFilterItem(string field, object filterValue) : this(field, FilterOperator.Equal, filterValue)
		{
		}

		/// <summary>
        /// Crear un filtro DateFilterItem con un campo, operador y valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="dateOperator">operador</param>
		/// <param name="filterValue">valor</param>
		/// <remarks></remarks>
		public DateFilterItem(string field, FilterOperator dateOperator, DateTime filterValue)
		{
			FieldName = field;
			Operator = dateOperator;
			Value = filterValue;
		}

		/// <summary>
		/// Crear un filtro DateFilterItem con un campo, operador y valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="dateOperator">operador</param>
		/// <param name="filterValue">valor</param>
		/// <remarks></remarks>
		public DateFilterItem(string field, FilterOperator dateOperator, string filterValue)
		{
			FieldName = field;
			Operator = dateOperator;
			// Convert.ToDateTime parses the text with the current culture. An unparseable string
			// throws FormatException.
			Value = Convert.ToDateTime(filterValue);
		}

		/// <summary>
		/// Crear un filtro DateFilterItem con un campo, operador y valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="dateOperator">operador</param>
		/// <param name="filterValue">valor</param>
		/// <remarks></remarks>
		public DateFilterItem(string field, FilterOperator dateOperator, object filterValue)
		{
			FieldName = field;
			Operator = dateOperator;
			// A null value becomes DateTime.MinValue.
			Value = Convert.ToDateTime(filterValue);
		}
	}//public class DateFilterItem

	/// <summary>
	/// Filter for a single numeric expression, e.g. Sales >= 20000
	/// </summary>
	[Serializable()]
	public class NumberFilterItem : AditiveItem
	{

		/// <summary>
		/// Crear un filtro númerico con un campo y un valor con operador igual que.
		/// </summary>
		/// <param name="field">campo a utilizar</param>
		/// <param name="filterValue">valor a comparar</param>
		/// <remarks></remarks>
		public NumberFilterItem(string field, double filterValue) : this(field, FilterOperator.Equal, filterValue)
		{
		}

		/// <summary>
		/// Crear un filtro númerico con un campo y un valor con operador igual que.
		/// </summary>
		/// <param name="field">campo a utilizar en el filtro</param>
		/// <param name="filterValue">valor a comparar</param>
		/// <remarks></remarks>
		public NumberFilterItem(string field, string filterValue) : this(field, FilterOperator.Equal, filterValue)
		{
		}

		/// <summary>
		/// Crear un filtro númerico con un campo y un valor con operador igual que.
		/// </summary>
		/// <param name="field">campo a utilizar en el filtro</param>
		/// <param name="filterValue">valor a comparar</param>
		/// <remarks></remarks>
		public NumberFilterItem(string field, object filterValue) : this(field, FilterOperator.Equal, filterValue)
		{
		}

		/// <summary>
		/// Crear un filtro númerico con un campo, un operador y un valor dado.
		/// </summary>
		/// <param name="field">campo</param>
		/// <param name="numberOperator">operador</param>
		/// <param name="filterValue">valor</param>
		/// <remarks></remarks>
		public NumberFilterItem(string field, FilterOperator numberOperator, double filterValue)
		{
			FieldName = field;
			Operator = numberOperator;
			Value = filterValue;
		}

		/// <summary>
		/// Crear un filtro númerico con un campo, un operador y un valor dado.
		/// </summary>
		/// <param name="field">campo</param>
		/// <param name="numberOperator">operador</param>
		/// <param name="filterValue">valor</param>
		/// <remarks></remarks>
		public NumberFilterItem(string field, FilterOperator numberOperator, string filterValue)
		{
			FieldName = field;
			Operator = numberOperator;
			// Parsed with the current culture, so the decimal separator of the text must match it.
			Value = Convert.ToDouble(filterValue);
		}

		/// <summary>
		/// Crear un filtro númerico con un campo, un operador y un valor dado.
		/// </summary>
		/// <param name="field">campo</param>
		/// <param name="numberOperator">operador</param>
		/// <param name="filterValue">valor</param>
		/// <remarks></remarks>
		public NumberFilterItem(string field, FilterOperator numberOperator, object filterValue)
		{
			FieldName = field;
			Operator = numberOperator;
			// A null value gives 0.
			Value = Convert.ToDouble(filterValue);
		}
		#region Properties
		/// <summary>
		/// Nombre del campo
		/// </summary>
		public string FieldName;

		/// <summary>
		/// Operador utilizado.
		/// </summary>
		public FilterOperator Operator;

		/// <summary>
		/// Valor del filtro.
		/// </summary>
		public double Value = double.NaN;
		#endregion

		/// <summary>
		/// Compone el filtro con un compositor dado.
		/// </summary>
		/// <param name="composer">compositor del filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public override string Compose(IFilterComposer composer)
		{
			return composer.ComposeFilterItem(this);
		}
	}//public class NumberFilterItem

	/// <summary>
	/// Filter for a single character based expression, e.g. State = 'MA'
	/// </summary>
	[Serializable()]
	public class StringFilterItem : AditiveItem
	{
		/// <summary>
		/// Crear un nuevo filtro con un nombre y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public StringFilterItem(string field, string filterValue) : this(field, FilterOperator.Equal, filterValue)
		{
		}

		/// <summary>
		/// Crear un nuevo filtro con un nombre y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public StringFilterItem(string field, object filterValue) : this(field, FilterOperator.Equal, filterValue)
		{
		}

		/// <summary>
		/// Crear un nuevo filtro con un nombre, un operador y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="stringOperator">operador</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public StringFilterItem(string field, FilterOperator stringOperator, string filterValue)
		{
			FieldName = field;
			Operator = stringOperator;
			Value = filterValue;
		}

		/// <summary>
		/// Crear un nuevo filtro con un nombre, un operador y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="stringOperator">operador</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public StringFilterItem(string field, FilterOperator stringOperator, object filterValue)
		{
			FieldName = field;
			Operator = stringOperator;
			// ToString throws when filterValue is null.
			Value = filterValue.ToString();
		}
		#region Properties
		/// <summary>
		/// Nombre del campo
		/// </summary>
		public string FieldName;
		
		/// <summary>
		/// Operador utilizado
		/// </summary>
		public FilterOperator Operator;
		
		/// <summary>
		/// Valor del campo
		/// </summary>
		public string Value;
		#endregion

		/// <summary>
		/// Compone el filtro con un compositor dado.
		/// </summary>
		/// <param name="composer">compositor del filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public override string Compose(IFilterComposer composer)
		{
			return composer.ComposeFilterItem(this);
		}


	}//StringFilterItem


	/// <summary>
	/// Filter for a single boolean expression, e.g. Active = True
	/// </summary>
	[Serializable()]
	public class BooleanFilterItem : AditiveItem
	{
		/// <summary>
		/// Crear un nuevo filtro con un nombre y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public BooleanFilterItem(string field, bool filterValue) : this(field, FilterOperator.Equal, filterValue)
		{
		}

		/// <summary>
		/// A flag that is set (field = True), as the article searches filter active purchase items.
		/// </summary>
		public BooleanFilterItem(string field) : this(field, FilterOperator.Equal, true)
		{
		}

		/// <summary>
		/// Crear un nuevo filtro con un nombre y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public BooleanFilterItem(string field, string filterValue) : this(field, FilterOperator.Equal, filterValue)
		{
		}


		/// <summary>
		/// Crear un nuevo filtro con un nombre y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public BooleanFilterItem(string field, object filterValue) : this(field, FilterOperator.Equal, filterValue)
		{
		}

		/// <summary>
		/// Crear un nuevo filtro con un nombre, un operador y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="booleanOperator">operador</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public BooleanFilterItem(string field, FilterOperator booleanOperator, bool filterValue)
		{
			FieldName = field;
			Operator = booleanOperator;
			Value = filterValue;
		}

		/// <summary>
		/// Crear un nuevo filtro con un nombre, un operador y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="booleanOperator">operador</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public BooleanFilterItem(string field, FilterOperator booleanOperator, string filterValue)
		{
			FieldName = field;
			Operator = booleanOperator;
			// Only "True" or "False" text, ignoring case, is accepted. Anything else throws
			// FormatException.
			Value = Convert.ToBoolean(filterValue);
		}

		/// <summary>
		/// Crear un nuevo filtro con un nombre, un operador y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="booleanOperator">operador</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public BooleanFilterItem(string field, FilterOperator booleanOperator, object filterValue)
		{
			FieldName = field;
			Operator = booleanOperator;
			Value = Convert.ToBoolean(filterValue);
		}
		#region Properties
		/// <summary>
		/// Nombre del campo.
		/// </summary>
		public string FieldName;

		/// <summary>
		/// Operador utilizado.
		/// </summary>
		public FilterOperator Operator;

		/// <summary>
		/// Valor del filtro.
		/// </summary>
		public bool Value;
		#endregion

		/// <summary>
		/// Compone el filtro con un compositor dado.
		/// </summary>
		/// <param name="composer">compositor del filtro</param>
		/// <returns></returns>
		/// <remarks></remarks>
		public override string Compose(IFilterComposer composer)
		{
			return composer.ComposeFilterItem(this);
		}
	}//BooleanFilterItem

	/// <summary>
	/// Filter for a single Guid based expression, e.g. State = 'MA'
	/// </summary>
	[Serializable()]
	public class GuidFilterItem : AditiveItem
	{
		/// <summary>
		/// Crear un nuevo filtro con un nombre y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public GuidFilterItem(string field, System.Guid filterValue) : this(field, FilterOperator.Equal, filterValue)
		{
		}

		/// <summary>
		/// Crear un nuevo filtro con un nombre y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public GuidFilterItem(string field, string filterValue) : this(field, FilterOperator.Equal, filterValue)
		{
		}

		/// <summary>
		/// Crear un nuevo filtro con un nombre y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public GuidFilterItem(string field, object filterValue) : this(field, FilterOperator.Equal, filterValue)
		{
		}

		/// <summary>
		/// Crear un nuevo filtro con un nombre, un operador y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="guidOperator">operador</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public GuidFilterItem(string field, FilterOperator guidOperator, System.Guid filterValue)
		{
			FieldName = field;
			Operator = guidOperator;
			Value = filterValue;
		}

		/// <summary>
		/// Crear un nuevo filtro con un nombre, un operador y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="guidOperator">operador</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public GuidFilterItem(string field, FilterOperator guidOperator, string filterValue)
		{
			FieldName = field;
			Operator = guidOperator;
			Value = new Guid(filterValue);
		}

		/// <summary>
		/// Crear un nuevo filtro con un nombre, un operador y un valor.
		/// </summary>
		/// <param name="field">nombre del campo</param>
		/// <param name="guidOperator">operador</param>
		/// <param name="filterValue">valor a asignar al campo</param>
		/// <remarks></remarks>
		public GuidFilterItem(string field, FilterOperator guidOperator, object filterValue)
		{
			FieldName = field;
			Operator = guidOperator;
			// Any value that is neither a Guid nor a string leaves Value as Guid.Empty.
			if (filterValue is Guid){
				Value = (System.Guid)filterValue;
            } else if (filterValue is string){
                Value = new System.Guid(filterValue.ToString());
            }
		}

		#region Properties
		/// <summary>
		/// Nombre del campo
		/// </summary>
		public string FieldName;

		/// <summary>
		/// Operador utilizado
		/// </summary>
		public FilterOperator Operator;
		
		/// <summary>
		/// Valor del filtro
		/// </summary>
		public System.Guid Value;
		#endregion
		/// <summary>
		/// Compone el filtro con un compositor dado.
		/// </summary>
		/// <param name="composer">compositor del filtro</param>
		/// <returns></returns>
		public override string Compose(IFilterComposer composer)
		{
			return composer.ComposeFilterItem(this);
		}


	}//GuidFilterItem
	#endregion
}
