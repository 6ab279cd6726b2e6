/*
 * Wraps a reflected property together with the first ModelColumnAttribute found on it, searching
 * inherited attributes too. DisplayName resolves a caption in this order: an explicitly assigned
 * name, the name of an associated sibling property, the attribute's name, and finally localised
 * text keyed by the property name.
 */
using System;
using System.Linq;
using System.Reflection;

namespace Manager
{
    public class ModelProperties
    {
        string _displayName;

        public ModelProperties(PropertyInfo propertyInfo)
        {
            this.Property = propertyInfo;
            var ats = Property.GetCustomAttributes(typeof(ModelColumnAttribute), true);
            // Only the first matching attribute is kept. This is null when the property has none.
            this.Attributes = ats.Length>0? ats[0] as ModelColumnAttribute: null;
        }

        public PropertyInfo Property
        {
            get;
            set;
        }

        public ModelColumnAttribute Attributes
        {
            get;
            private set;
        }

        public string Name
        {
            get
            {
                return this.Property.Name;
            }
        }

        public string DisplayName
        {
            get
            {
                // The name computed from the attribute or the localised text is not stored, so it
                // is resolved again on every read.
                string displayName = _displayName;
                if (displayName == null)
                {
                    if (this.AssociatedProperty != null)
                        return this.AssociatedProperty.DisplayName;

                    displayName = Attributes.DisplayName ??
                        LocalisationProvider.GetLocalisedText(this.Name);
                }
                return displayName;
            }
            set
            {
                _displayName = value;
            }
        }

        public ModelProperties AssociatedProperty
        {
            get
            {
                // Sibling properties are looked up in Util.ModelProperties by the property's
                // reflected type. The result is null when no association is declared or the type
                // is not registered, and otherwise the first sibling whose name matches
                // AssociatedTo.
                if (this.Attributes?.AssociatedTo == null ||
                    !Util.ModelProperties.TryGetValue(Property.ReflectedType, out var properties))
                    return null;
                return properties.FirstOrDefault(x => x.Name.Equals(Attributes.AssociatedTo));
            }
        }

    }
}
