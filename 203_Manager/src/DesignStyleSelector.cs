using System.Windows;
using System.Windows.Controls;
using Manager.UIModels;
using Manager.ViewModels;

namespace Manager
{
    /// <summary>
    /// Modifies the style of a TreeNodeViewModel instance based on its Property of IsDesignable.
    /// </summary>
   public class DesignStyleSelector : StyleSelector
    {
        /// <summary>
        /// Gets or sets the default style.
        /// </summary>
        public Style DefaultStyle { get; set; }

        /// <summary>
        /// Gets or sets the alternate style.
        /// </summary>
        public Style AlternateStyle { get; set; }

        /// <summary>
        /// Select a neu Style based on the Property of an Item.
        /// </summary>
        /// <param name="item">The item.</param>
        /// <param name="container">The container.</param>
        /// <returns>Style for the item</returns>
        public override Style SelectStyle(object item, DependencyObject container)
        {
            // Items of any other type, including null, get DefaultStyle.
            var result = false;

            if (item is TreeNodeViewModel)
            {
                result = ((TreeNodeViewModel)item).IsDesignable;
            }
            else if (item is MenuItemProgramUIModel)
            {
                result = ((MenuItemProgramUIModel)item).IsDesignable;
            }

            if (result)
            {
                // Returns null when the matching style property was never set.
                return AlternateStyle;
            }

            return DefaultStyle;
        }
    }
}
