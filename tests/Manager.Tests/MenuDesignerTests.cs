/*
 * Builds, saves and deletes menus through MenuDesignHelper and MenuBuilder against the seeded menu
 * tree. A menu is a MenuItem of type Menu; MenuItemChildren rows link an item to its child items,
 * and MenuItemProgram rows place a program under an item, with MainMenuItemID naming the top menu.
 * The tests check that the design tree mirrors those links. They also check that one delete of a
 * new menu removes everything below it, and that a menu set as the base of another is left in
 * place.
 */
using System;
using System.Linq;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;
using Manager.UIModels;
using NUnit.Framework;

namespace Manager.Tests
{
    /// <summary>
    /// The menu designer (DesignMenusMainListViewModel and MenuDesignViewModel): the menus' list,
    /// the design tree of a menu (MenuBuilder), a new menu with an area and a program added as the
    /// designer adds them, and the deletion of a menu with everything below it (MenuDesignHelper).
    /// </summary>
    [TestFixture]
    public class MenuDesignerTests : ConsoleFixture
    {
        /// <summary>
        /// The seeded root menu, listed by the designer and used as the base of the inherited menu
        /// below.
        /// </summary>
        static readonly Guid RootMenuId = new Guid("b0000000-0000-0000-0000-000000000001");

        [Test]
        public void TheSeededMenuIsListedAndItsDesignTreeHoldsItsAreasAndTheirGroups()
        {
            Assert.IsTrue(MenuDesignHelper.GetMenuList().Any(m => m.MenuItemID == RootMenuId));

            var root = new MenuItemUIModel(ModelRepository.GetModel<MenuItem>(m => m.MenuItemID == RootMenuId));
            // GetMenu builds the design tree from the wrapped root; its first level holds the
            // areas, each with its parent set to the tree.
            DesignMenuItemModel tree = MenuBuilder.GetMenu(root);

            // The expected area count comes from the link rows, so the check does not depend on
            // how many areas are seeded.
            int areas = ModelRepository.GetList<MenuItemChildren>(c => c.MenuItemID == RootMenuId).Count();
            Assert.AreEqual(areas, tree.Children.Count);
            Assert.IsTrue(tree.Children.All(area => area.Depth == 1 && area.MenuItemType == MenuItemTypes.Area && area.Parent == tree));
            DesignMenuItemModel masters = tree.Children.Single(area => area.MenuItemDesc == "Maestros");
            // Nine is the number of groups seeded under the Maestros area.
            Assert.AreEqual(9, masters.Children.Count);
            Assert.IsTrue(masters.Children.All(group => group.Parent == masters && group.MenuItemType == MenuItemTypes.Group));
        }

        [Test]
        public void ANewMenuWithAnAreaAndAProgramIsSavedAndDeletedWithAllBelowIt()
        {
            // MenuDesignViewModel.ExecuteAddCommand: a new menu; AddNewMenuItem: an area in it
            // (AddChildToTheTree); then a program in the area.
            MenuItem menu = ModelRepository.GetNewModel<MenuItem>();
            menu.MenuItemID = Guid.NewGuid();
            menu.MenuItemDesc = "Menú de la consola";
            menu.DesignDescription = "Menú de la consola";
            menu.Type = (int)MenuItemTypes.Menu;

            MenuItem area = ModelRepository.GetNewModel<MenuItem>();
            area.MenuItemID = Guid.NewGuid();
            area.MenuItemDesc = "Área de la consola";
            area.Type = (int)MenuItemTypes.Area;
            // The link's MainMenuItemID is the menu itself, because the area sits directly under
            // it.
            MenuItemChildren link = ModelRepository.GetNewModel<MenuItemChildren>();
            link.MenuItemID = menu.MenuItemID;
            link.ChildMenuItemID = area.MenuItemID;
            link.MainMenuItemID = menu.MenuItemID;
            link.Hide = false;

            Program program = ModelRepository.GetModel<Program>(p => p.Alias == "CIMNTO");
            // The program entry is placed under the area, with the new menu as its main menu.
            MenuItemProgram entry = ModelRepository.GetNewModel<MenuItemProgram>();
            entry.MenuItemID = area.MenuItemID;
            entry.MainMenuItemID = menu.MenuItemID;
            entry.ProgramID = program.IDPrograma;
            // The fixture reset the shell's flag and nothing notified it since, so this passes on
            // the repository's pending changes.
            Assert.IsTrue(Shell.HasUnsavedChanges || ModelRepository.IsAnyChangePending());
            Save();

            var saved = new MenuItemUIModel(ReadBack<MenuItem>(m => m.MenuItemID == menu.MenuItemID));
            Assert.AreEqual(MenuItemTypes.Menu, saved.MenuItemType);
            DesignMenuItemModel tree = MenuBuilder.GetMenu(saved);
            Assert.AreEqual("Área de la consola", tree.Children.Single().MenuItemDesc);
            // IsChildOfAnyOther is true once the saved link row names the area as a child.
            Assert.IsTrue(MenuDesignHelper.IsChildOfAnyOther(area.MenuItemID));

            // The designer's delete of a whole menu (CompleteMenuDeleteDialog accepted).
            MenuDesignHelper.TryDeleteMenuItem(menu.MenuItemID);
            Save();
            Assert.IsNull(ReadBack<MenuItem>(m => m.MenuItemID == menu.MenuItemID));
            // The ReadBack above left the repository freshly read, so these lookups see the
            // database after the delete.
            Assert.IsNull(ModelRepository.GetModel<MenuItem>(m => m.MenuItemID == area.MenuItemID));
            Assert.IsFalse(ModelRepository.GetList<MenuItemChildren>(c => c.MenuItemID == menu.MenuItemID).Any());
            Assert.IsFalse(ModelRepository.GetList<MenuItemProgram>(p => p.MainMenuItemID == menu.MenuItemID).Any());
            Assert.IsNotNull(ModelRepository.GetModel<Program>(p => p.Alias == "CIMNTO"));
        }

        [Test]
        public void AMenuThatAnotherInheritsIsNotDeleted()
        {
            MenuItem menu = ModelRepository.GetNewModel<MenuItem>();
            menu.MenuItemID = Guid.NewGuid();
            menu.MenuItemDesc = "Menú heredado";
            menu.Type = (int)MenuItemTypes.Menu;
            // The new menu takes the seeded root as its base.
            menu.BaseMenuItemId = RootMenuId;
            Save();

            // Clearing first makes IsAnyChangePending below reflect only what TryDeleteMenuItem
            // does.
            ModelRepository.Clear();
            // The root is now the base of the new menu, so this call records no change and the
            // root is still found.
            MenuDesignHelper.TryDeleteMenuItem(RootMenuId);
            Assert.IsFalse(ModelRepository.IsAnyChangePending());
            Assert.IsNotNull(ModelRepository.GetModel<MenuItem>(m => m.MenuItemID == RootMenuId));

            // The inherited menu has no menu built on it, so its own delete goes through and is
            // saved.
            MenuDesignHelper.TryDeleteMenuItem(menu.MenuItemID);
            Save();
            Assert.IsNull(ReadBack<MenuItem>(m => m.MenuItemID == menu.MenuItemID));
        }
    }
}
