using System;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Filtro para comprobar si un campo tiene valor NULL o no
    /// </summary>
    [Serializable()]
    public class IsNullFilterItem : AditiveItem
    {
        /// <summary>
        /// Campo a comprobar
        /// </summary>
        public string FieldName;

        /// <summary>
        /// Valor de comprobación NULO true/false
        /// </summary>
        public bool IsNull;

        /// <summary>
        /// Compone el filtro IsNull.
        /// </summary>
        /// <param name="composer">Compositor al que se le enviará el filtro para obtener los parámetros.</param>
        /// <returns>Cadena de Filtro.</returns>
        public override string Compose(IFilterComposer composer)
        {
            // Passing this with its concrete type lets the composer pick its overload for this
            // filter, so the filter text is built by the composer rather than here.
            return composer.ComposeFilterItem(this);
        }

        /// <summary>
        /// Constructor del filtro que compara si el campo es nulo
        /// </summary>
        /// <param name="field">Campo</param>
        public IsNullFilterItem(string field) : this(field, true)
        {
        }
        /// <summary>
        /// Constructor del filtro IsNull.
        /// </summary>
        /// <param name="field">Campo a comparar con el nulo.</param>
        /// <param name="isNullValue">Valor a comprobar.</param>
        public IsNullFilterItem(string field, bool isNullValue)
        {
            // The field name is stored as given, with no check for null or empty.
            FieldName = field;
            // True asks whether the field is NULL, false whether it holds a value; the
            // one-argument constructor passes true.
            IsNull = isNullValue;
        }
    }
}
