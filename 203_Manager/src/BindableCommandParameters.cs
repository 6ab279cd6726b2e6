/*
 * Wraps command parameters in a Freezable. Target is an attached IInputElement property, read on
 * any element through GetTarget and SetTarget, or on an instance through the read-only Target.
 */
using System.Windows;
using Cyrinex.Expertis.Engine.UI;

namespace Manager
{
    public class BindableCommandParameters : Freezable
    {
        public static IInputElement GetTarget(DependencyObject obj)
        {
            return (IInputElement)obj.GetValue(TargetProperty);
        }

        public static void SetTarget(DependencyObject obj, IInputElement value)
        {
            obj.SetValue(TargetProperty, value);
        }

        private static readonly DependencyProperty TargetProperty =
            DependencyProperty.RegisterAttached("Target", typeof(IInputElement), typeof(BindableCommandParameters));

        public object Target
        {
            get { return GetValue(TargetProperty); }
        }

        /// <summary>
        /// CommandName and TargetRequired are plain CLR properties, so XAML can set them but a
        /// binding cannot target them.
        /// </summary>
        public string CommandName { get; set; }
        public bool TargetRequired { get; set; }

        protected override Freezable CreateInstanceCore()
        {
            return new BindableCommandParameters();
        }
    }
}
