/*
 * Supplies the keys used to look up image resources. Each static property returns a
 * ComponentResourceKey that pairs the ImageResources type with a fixed string id. A lookup through
 * one of these keys finds the resource dictionary entry declared with an equal type and id.
 * Nothing is cached, and the keys hold no state beyond those two values.
 */
using System.Windows;

namespace Manager
{
    /// <summary>
    /// Each property read builds a new key object. Lookups still succeed because
    /// ComponentResourceKey compares by its type and resource id, not by instance, so two reads of
    /// SaveButtonSource give equal keys.
    /// </summary>
    public static class ImageResources
    {
        /// <summary>
        /// The five Save keys below differ only in their id string, so each of those images needs
        /// its own resource entry under the matching id.
        /// </summary>
        public static ComponentResourceKey SaveButtonSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "SaveButtonSource"); }
        }

        public static ComponentResourceKey SaveErrorButtonSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "SaveErrorButtonSource"); }
        }

        public static ComponentResourceKey SaveOkButtonSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "SaveOkButtonSource"); }
        }

        public static ComponentResourceKey SaveWarningButtonSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "SaveWarningButtonSource"); }
        }

        public static ComponentResourceKey SaveInfoButtonSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "SaveInfoButtonSource");}
        }

        public static ComponentResourceKey AddButtonSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "AddButtonSource"); }
        }

        public static ComponentResourceKey DeleteButtonSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "DeleteButtonSource"); }
        }

        public static ComponentResourceKey RefreshButtonSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "RefreshButtonSource"); }
        }

        public static ComponentResourceKey DiscardButtonSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "DiscardButtonSource"); }
        }

        /// <summary>
        /// This key uses the id string RedoButtonSource, not the property name, so the matching
        /// resource entry must be declared under RedoButtonSource.
        /// </summary>
        public static ComponentResourceKey ReButtonSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "RedoButtonSource"); }
        }

        public static ComponentResourceKey ExpertisIconSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "ExpertisIconSource"); }
        }

        public static ComponentResourceKey ClearIconSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "ClearIconSource"); }
        }

        public static ComponentResourceKey CompareIconSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "CompareIconSource"); }
        }

        public static ComponentResourceKey NavDownRedIconSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "NavDownRedIconSource"); }
        }

        public static ComponentResourceKey NavUpGreenIconSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "NavUpGreenIconSource"); }
        }

        public static ComponentResourceKey SelectIconSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "SelectIconSource"); }
        }

        public static ComponentResourceKey TableSqlSelectIconSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "TableSqlSelectIconSource"); }
        }

        public static ComponentResourceKey ExpandIconSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "ExpandIconSource"); }
        }

        public static ComponentResourceKey MinimizeIconSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "MinimizeIconSource"); }
        }

        /// <summary>
        /// For every key here, what must match a resource is the id string, not the property name.
        /// Changing an id string breaks the match with any resource declared under the old id,
        /// while renaming only the property does not.
        /// </summary>
        public static ComponentResourceKey SearchIconSource
        {
            get { return new ComponentResourceKey(typeof(ImageResources), "SearchIconSource"); }
        }
    }
}
