/*
 * Holds one object of any type in the Data dependency property of a Freezable, so the value can be
 * set and read back through the WPF property system.
 */
using System.Windows;

namespace Manager
{
    public class BindingProxy : Freezable
    {
        /// <summary>
        /// Every Freezable subclass must supply this; WPF calls it to get a fresh, empty instance
        /// when it clones the object.
        /// </summary>
        protected override Freezable CreateInstanceCore()
            {
            return new BindingProxy();
            }

        #region Dependency Properties

        public static readonly DependencyProperty DataProperty =
            DependencyProperty.Register("Data", typeof(object), typeof(BindingProxy), new UIPropertyMetadata(null));

        public object Data
            {
            get { return GetValue(DataProperty); }
            set { SetValue(DataProperty, value); }
            }
        #endregion
        }
    }
