/*
 * Builds the design-time tree of menu nodes under a root item. GetMenu wraps the root as a
 * designable node and creates a MenuBuildingContext, which holds each item's depth and base IDs
 * for the whole build. SetChildren then recurses. For each node it collects child links defined on
 * the node and on its base items. It keeps those whose main item lies on the node's chain of
 * ancestors and their bases. It then resolves hidden links against visible ones, sets depth,
 * designable and hideable flags, sorts the new nodes and inserts them into Children before
 * descending into each.
 */
#region Directivas Using

using System;
using System.Collections.Generic;
using System.Linq;

using Cyrinex.Expertis.Engine.SystemDataObjects;

using Manager.Models;
using Manager.UIModels;

#endregion

namespace Manager.Models
{
    /// <summary>
    /// Construye los elementos del menú y atributos visuales.
    /// </summary>
    internal static class MenuBuilder
    {
        /// <summary>
        /// Obtiene el árbol de diseño del menú a partir del item principal.
        /// </summary>
        /// <returns></returns>
        public static DesignMenuItemModel GetMenu(MenuItemUIModel mainItem)
        {
            DesignMenuItemModel nodes = new DesignMenuItemModel(mainItem);

            nodes.IsDesignable = true;
            MenuBuildingContext context = new MenuBuildingContext(mainItem.Data);
            SetChildren(nodes, context);

            return nodes;
        }

        private static MenuItem GetMenuItem(Guid menuItemID)
        {
            return ModelRepository.GetModel<MenuItem>(mi => mi.MenuItemID.Equals(menuItemID));
        }

        public static List<MenuItem> GetBaseItems(MenuItem item)
        {
            var baseItems = new List<MenuItem>();

            // Walks the BaseMenuItemId chain upward. The result leaves out the starting item and
            // lists the nearest base first.
            while (item.BaseMenuItemId != null)
            {
                item = GetMenuItem(item.BaseMenuItemId.Value);
                baseItems.Add(item);
            }

            return baseItems;
        }

        public static void SetChildren(DesignMenuItemModel node, MenuBuildingContext context)
        {
            var children = CreateChildrenList(node, context);

            var menuNodes = new List<DesignMenuItemModel>();
            // A child may appear in one hidden link and one or more visible links. Its visible
            // links are skipped, so only the hidden link produces a node.
            var hiddenChildrenIDs = children.Where(ch => ch.Hide).Select(ch => ch.ChildMenuItemID).ToList();

            foreach (MenuItemChildren child in children)
            {
                if (hiddenChildrenIDs.Contains(child.ChildMenuItemID) && !child.Hide)
                    continue;

                var item = new MenuItemUIModel(GetMenuItem(child.ChildMenuItemID));

                var mainItem = GetMenuItem(child.MainMenuItemID);
                int depth = 0;

                if (child.Hide)
                {
                    // A hidden link takes its depth from the main item of that child's visible
                    // link.
                    var visibleChild = children.First(ch => ch.ChildMenuItemID.Equals(child.ChildMenuItemID) && !ch.Hide);
                    mainItem = GetMenuItem(visibleChild.MainMenuItemID);
                }

                // The depth is stored in the context, so the next recursion level can read it
                // through GetItemInfo as its parent depth.
                depth = context.GetItemInfo(mainItem).Depth + 1;
                context.GetItemInfo(item.Data).Depth = depth;

                var designable = false;

                // If the root has no base item, every node is designable. Otherwise only visible
                // links defined directly on the root are designable, and links inherited from base
                // items are not.
                if (context.RootMenuItem.BaseMenuItemId == null)
                    designable = true;
                else
                    designable = child.MainMenuItemID.Equals(context.RootMenuItem.MenuItemID) && !child.Hide ? true : false;

                var menuNodeType = new DesignMenuItemModel(item)
                {
                    Parent = node,
                    Order = child.Order,
                    Depth = depth,
                    MainId = child.MainMenuItemID,
                    IsDesignable = designable,
                    IsHidden = child.Hide,
                    IsHideable = true
                };

                menuNodes.Add(menuNodeType);

                // A child of a hidden parent cannot be hidden itself. A designable child stops its
                // parent from being hideable. Under a parent that is not hideable, only a hidden
                // parent that has a MainId blocks its children.
                if (menuNodeType.Parent.IsHideable)
                {
                    if (menuNodeType.Parent.IsHidden)
                        menuNodeType.IsHideable = false;

                    if (menuNodeType.IsDesignable)
                        menuNodeType.Parent.IsHideable = false;
                }
                else if (menuNodeType.Parent.MainId != null && menuNodeType.Parent.IsHidden)
                    menuNodeType.IsHideable = false;

            }

            // When no child of a non-root node is designable, each hideable child takes the
            // parent's hideable flag.
            if (node.Parent != null && !menuNodes.Any(item => item.IsDesignable))
            {
                foreach (var itemNode in menuNodes)
                    if (itemNode.IsHideable)
                        itemNode.IsHideable = node.IsHideable;
            }

            // Deeper items come first; equal depths keep Order ascending.
            menuNodes.Sort(CompareChildNodes);

            foreach (var menuNode in menuNodes)
            {
                // Order is used as an index only while it fits. With 2 existing children, Order 1
                // inserts at position 1 and Order 5 appends.
                if (node.Children.Count >= menuNode.Order)
                    node.Children.Insert(menuNode.Order, menuNode);
                else
                    node.Children.Add(menuNode);

                SetChildren(menuNode, context);
            }
        }

        private static IEnumerable<MenuItemChildren> CreateChildrenList(DesignMenuItemModel node, MenuBuildingContext context)
        {
            var parents = CreateParentIDList(node, context);

            Func<Guid, IEnumerable<MenuItemChildren>> getChildren =
                id => ModelRepository.GetList<MenuItemChildren>().Where(ch => ch.MenuItemID.Equals(id));

            var children = getChildren(node.MenuItemID);
            // Adds the links defined on each base item of this node to the node's own links.
            context.GetBaseIDs(node.Data).ForEach(bid => { children = children.Concat(getChildren(bid)); });

            children = children.Where(ch => parents.Contains(ch.MainMenuItemID)).ToList();

            var hiddenChildren = children.Where(ch => ch.Hide).ToList();

            var duplicated = new List<MenuItemChildren>(children);

            foreach (var hiddenChild in hiddenChildren)
            {
                // A hidden link defined on the root is kept. One defined elsewhere removes every
                // link for that child, itself included, from the returned copy.
                if (hiddenChild.MainMenuItemID == context.RootMenuItem.MenuItemID)
                    continue;

                var _duplicated = children.Where(item => item.ChildMenuItemID.Equals(hiddenChild.ChildMenuItemID)).ToList();

                foreach (var item in _duplicated)
                    duplicated.Remove(item);
            }

            return duplicated;
        }

        private static List<Guid> CreateParentIDList(DesignMenuItemModel node, MenuBuildingContext context)
        {
            var idList = new List<Guid>();

            while (node != null)
            {
                idList.Add(node.MenuItemID);
                // Each ancestor contributes its own ID followed by its base IDs, from the node up
                // to the root.
                idList = idList.Concat(context.GetBaseIDs(node.Data)).ToList();


                node = node.Parent;
            }

            return idList;
        }

        public static int CompareChildNodes(DesignMenuItemModel x, DesignMenuItemModel y)
        {
            // Negating the depth comparison sorts in descending depth.
            var comparisonResult = -x.Depth.CompareTo(y.Depth);
            if (comparisonResult == 0)
                comparisonResult = x.Order.CompareTo(y.Order);
            return comparisonResult;
        }
    }
}
