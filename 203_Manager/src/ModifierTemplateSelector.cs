namespace Manager
{
    using System.Windows;
    using System.Windows.Controls;
    using Cyrinex.Expertis.Engine;
    using Cyrinex.Expertis.Engine.BE;
    using System.Windows.Controls.Primitives;

    /// <summary>
    /// This is a DataTemplateSelector, it chooses between the different
    /// DataTemplates that are defined in a DataTemplate.
    /// </summary>
    public class ModifierTemplateSelector : DataTemplateSelector
    {
        /// <summary>
        /// The template depends on these two properties alone: Filter conditions get
        /// FilterModifierTemplate unless the trigger is AsignadaAlAutomatico; every other case gets
        /// TimeModifierTemplate. Both come from the main window's resources, and TryFindResource
        /// returns null if a key is missing.
        /// </summary>
        public ConditionType ConditionType { get; set; }
        public AlertTrigger ActionTrigger { get; set; }

        /// <summary>
        /// Chooses between the filter and time templates to display in the AlertRow Control.
        /// </summary>
        /// <param name="item"></param>
        /// <param name="container"></param>
        /// <returns></returns>
        public override DataTemplate SelectTemplate(object item, DependencyObject container)
        {
            // hack: using AlertTrigger = 8 because that means that this ControlTemplate is being overriden explicitly by some method because it is for a value (automatic)
            return
                (ConditionType == ConditionType.Filter && ActionTrigger != AlertTrigger.Time)
                ? (DataTemplate)Application.Current.MainWindow.TryFindResource("FilterModifierTemplate")
                : (DataTemplate)Application.Current.MainWindow.TryFindResource("TimeModifierTemplate"); 
        }
    }
}
