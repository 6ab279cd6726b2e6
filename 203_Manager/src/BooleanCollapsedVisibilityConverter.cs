/*
 * Maps a value whose text parses as a boolean to Visible for true and Collapsed for false, and
 * passes values back unchanged.
 */
using System;
using System.Windows;
using System.Windows.Data;

namespace Manager
{
    public class BooleanCollapsedVisibilityConverter : IValueConverter
    {
        #region IValueConverter Members

        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            Visibility retVal = Visibility.Visible;
            // A null value, or text other than true or false, throws inside the try, and the
            // swallowed exception leaves the default Visible, e.g. "yes" shows the element.
            try
            {
                bool newVal = bool.Parse(value.ToString());
                if (newVal)
                {
                    retVal = Visibility.Visible;
                }
                else
                {
                    retVal = Visibility.Collapsed;
                }
            }
            catch (Exception)
            {
            }

            return retVal;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return value;
        }

        #endregion
    }
}
