namespace Manager
{
    using System;
    using System.Globalization;
    using System.Windows;
    using System.Windows.Data;

    /// <summary>
    /// True maps to Visible and false to Hidden, so the element keeps its layout space. A true
    /// parameter swaps the mapping.
    /// </summary>
    [ValueConversion(typeof(bool), typeof(Visibility), ParameterType = typeof(bool))]
    public class BooleanVisibilityConverter : IValueConverter
    {
        /// <summary>
        /// Converts a bool value to visibility.
        /// </summary>
        /// <param name="value">The bool value.</param>
        /// <param name="targetType">The type system.Boolean.</param>
        /// <param name="parameter">The parameter true inverts the result (Hidden when true).</param>
        /// <returns></returns>
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            bool flag;
            // The parameter is parsed from its text, so true or "True" both invert. Null or
            // unparseable text leaves flag false.
            Boolean.TryParse((parameter ?? "false").ToString(), out flag);

            if (flag)
                return (bool)value ? Visibility.Hidden : Visibility.Visible;
                
            return (bool)value ? Visibility.Visible : Visibility.Hidden;
        }

        /// <summary>
        /// Converts a visiblity value to bool.
        /// </summary>
        /// <param name="value">The visibility value.</param>
        /// <param name="targetType">The type we are converting.</param>
        /// <param name="parameter">The parameter selects which visibility value is converted to true.</param>
        /// <returns></returns>
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            bool flag;
            // Collapsed always converts back to false, whatever the parameter.
            Boolean.TryParse((parameter ?? "false").ToString(), out flag);

            if (flag)
                return (Visibility)value == Visibility.Visible;
                
            return (Visibility)value == Visibility.Hidden;
        }
    }
}
