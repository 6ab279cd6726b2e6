using System;
using System.Windows.Data;

namespace Manager
{
    /// <summary>
    /// Converter de mierda para lanzar un evento
    /// </summary>
    public class EventConverter : IValueConverter
    {
        /// <summary>
        /// Evento que se produce al convertir un valor
        /// </summary>
        public event EventHandler Converted;

        /// <summary>
        /// Evento que se produce al convertir un valor a la inversa
        /// </summary>
        public event EventHandler ConvertedBack;

        /// <summary>
        /// Convert
        /// </summary>
        /// <param name="value"></param>
        /// <param name="targetType"></param>
        /// <param name="parameter"></param>
        /// <param name="culture"></param>
        /// <returns></returns>
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Raised before the value is returned, so handlers run during the binding update; with
            // no subscribers the conversion still passes through.
            if (Converted != null)
                Converted(this, EventArgs.Empty);

            // The value is returned unchanged whatever the target type, parameter or culture, so
            // the converter only observes the binding.
            return value;
        }

        /// <summary>
        /// ConvertBack
        /// </summary>
        /// <param name="value"></param>
        /// <param name="targetType"></param>
        /// <param name="parameter"></param>
        /// <param name="culture"></param>
        /// <returns></returns>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Raised once for each value pushed back from the target, before the source is
            // updated.
            if (ConvertedBack != null)
                ConvertedBack(this, EventArgs.Empty);

            // Passed back as is, so the source receives exactly what the target held.
            return value;
        }
    }
}
