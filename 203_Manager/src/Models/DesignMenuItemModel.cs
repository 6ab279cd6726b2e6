using System;
using System.Collections.Generic;
using Manager.UIModels;
using Manager.Models;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.UI;
using System.Windows;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Manager.Models
{
    /// <summary>
    /// Design-time menu node linking parent, children, depth and order over the wrapped menu item
    /// data.
    /// </summary>
    public class DesignMenuItemModel : MenuItemUIModel
    {
        bool _isHideable;

        public DesignMenuItemModel(MenuItemUIModel item)
            : base(item.Data)
        {
            Children = new List<DesignMenuItemModel>();
        }

        public int Order { get; set; }

        public DesignMenuItemModel Parent { get; set; }

        public int Depth { get; set; }

        /// <summary>
        /// Indica a que elemento principal está asociado el elemento.
        /// Si el valor es null, entonces no tiene asociado principal, es decir que es ese principal.
        /// </summary>
        public Guid? MainId { get; set; }

        public List<DesignMenuItemModel> Children { get; private set; }

        public bool IsDesignable { get; set; }

        public bool IsHidden { get; set; }

        public bool IsHideable
        {
            get
            {
                return _isHideable;
            }
            set
            {
                // Making a node not hideable propagates up through visible parents, stopping at
                // the first hidden parent or the root.
                if (!value && Parent != null && !Parent.IsHidden)
                {
                    Parent.IsHideable = value;
                }
                _isHideable = value;
            }
        }
    }
}
