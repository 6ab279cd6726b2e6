/*
 * Builds, for each menu item, a record linking it to its chain of base items and giving it a
 * depth. A base's depth always ends up at least one more than the depth of any item built on it.
 * GetItemInfo registers an item and walks its bases the first time that item is asked for.
 * GetBaseIDs then follows the resulting Base links.
 */
using System;
using System.Collections.Generic;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;

namespace Manager
{
    internal class MenuBuildingInfo
    {
        /// <summary>
        /// Starts at 0, and the setter below only ever raises it.
        /// </summary>
        int m_depth;

        public MenuBuildingInfo(MenuItem item)
        {
            this.Item = item;
        }

        public MenuItem Item { get; private set; }
        public MenuBuildingInfo Base { get; set; }

        public int Depth
        {
            get { return m_depth; }
            set
            {
                // Smaller or equal values are ignored. Raising the depth pushes depth + 1 up the
                // Base chain. For example, setting 3 on an item whose base has depth 2 lifts that
                // base to 4, and its own base to at least 5.
                if (m_depth < value)
                {
                    this.m_depth = value;
                    if (this.Base != null)
                        this.Base.Depth = m_depth + 1;
                }
            }
        }
    }

    internal class MenuBuildingContext
    {
        /// <summary>
        /// One shared info per MenuItem, so an item used as a base by several items keeps a single
        /// depth and a single Base link.
        /// </summary>
        Dictionary<MenuItem, MenuBuildingInfo> ItemsInfo;

        public MenuBuildingContext(MenuItem rootMenuItem)
        {
            this.RootMenuItem = rootMenuItem;
            ItemsInfo = new Dictionary<MenuItem, MenuBuildingInfo>();
        }

        public MenuItem RootMenuItem { get; private set; }


        public MenuBuildingInfo GetItemInfo(MenuItem item)
        {
            MenuBuildingInfo info;

            // Only the first request for an item walks its bases. An item first registered as some
            // other item's base is returned as it is, with whatever Base link was set then.
            if (!ItemsInfo.TryGetValue(item, out info))
            {
                info = this.CreateAndAddItemInfo(item);

                MenuBuildingInfo iter = info;
                int depth = iter.Depth;
                // Depth grows by one per step. With bases B then C for a new item A, the depths
                // are A 0, B 1 and C 2.
                foreach (MenuItem baseItem in MenuBuilder.GetBaseItems(item))
                {
                    depth++;
                    MenuBuildingInfo baseInfo = this.CreateAndAddItemInfo(baseItem);

                    // Overwrites any Base link an already-registered base item had before.
                    iter.Base = baseInfo;
                    if (baseInfo.Depth < depth)
                        baseInfo.Depth = depth;

                    iter = baseInfo;
                }
            }
            return info;
        }

        /// <summary>
        /// Returns the existing entry when there is one, so shared bases are never duplicated.
        /// </summary>
        private MenuBuildingInfo CreateAndAddItemInfo(MenuItem item)
        {
            MenuBuildingInfo baseInfo;
            if (!ItemsInfo.TryGetValue(item, out baseInfo))
            {
                baseInfo = new MenuBuildingInfo(item);
                ItemsInfo.Add(item, baseInfo);
            }
            return baseInfo;
        }

        public List<Guid> GetBaseIDs(MenuItem item)
        {
            List<Guid> list = new List<Guid>();

            var info = this.GetItemInfo(item);
            // The item itself is not listed, only its bases, nearest first. The list is empty when
            // there is no base.
            while (info.Base != null)
            {
                info = info.Base;
                list.Add(info.Item.MenuItemID);
            }

            return list;
        }

    }
}
