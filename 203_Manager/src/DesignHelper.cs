/*
 * Reports whether code runs under a visual designer, reading the flag once and returning the same
 * cached value from both the static and the instance property.
 */
using System.ComponentModel;
using System.Windows;

namespace Manager
{
    public class DesignHelper
    {
        public static bool IsInDesignModeStatic
        {
            get
            {
                if (_isInDesignMode == null)
                {
                    DependencyProperty prop = DesignerProperties.IsInDesignModeProperty;
                    // Uses the default value in the design-mode property's metadata for
                    // FrameworkElement; a null _isInDesignMode only means it has not been read
                    // yet.
                    _isInDesignMode
                        = (bool)DependencyPropertyDescriptor.FromProperty(prop, typeof(FrameworkElement))
                        .Metadata.DefaultValue;
                }
                
                return _isInDesignMode.Value;
            }
        }
        private static bool? _isInDesignMode;

        public bool IsInDesignMode { get { return IsInDesignModeStatic; } }

    }
}
