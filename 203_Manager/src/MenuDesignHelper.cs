/*
 * Gathers menu-design queries and edits over the model repository: listing menu items, working out
 * which programs a selected tree node shows, and deleting menu items together with their links. A
 * menu item can have a base item (BaseMenuItemId) that it inherits from. It can also have child
 * links (MenuItemChildren) and program entries (MenuItemProgram), each scoped by a MainMenuItemID.
 * LoadProgramsList finds the root of the selected tree node and calls GetProgramList, which walks
 * from the main menu down to the selected item through base chains and child links; it then sets
 * edit and hide flags on each result. TryDeleteMenuItem recurses through child links and stops at
 * items that are still inherited or still shown as a child elsewhere.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Collections;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.ViewModels;
using Manager.UIModels;
using Manager.Models;

namespace Manager
{
internal static class MenuDesignHelper
{
  /// <summary>
  /// Returns items with Type 0 sorted by MenuItemDesc, the same Type 0 filter GetMenuParentList
  /// uses.
  /// </summary>
  public static IEnumerable<MenuItem> GetMenuList()
  {
    return ModelRepository.GetList<MenuItem>((MenuItem m) => m.Type == 0).OrderBy((MenuItem m) => m.MenuItemDesc);
  }
  /// <summary>
  /// One node of the breadth-first walk in GetProgramList: id is its sequence number starting at 1,
  /// parent is the id of the node it was reached from (null for the start node), and depth counts
  /// levels from the start.
  /// </summary>
  class Mnu
  {
    public int id;
    public Guid? menuId;
    public int? parent;
    public int depth;
  }
  /// <summary>
  /// Links a walk node id to each menu id in that node's base chain, the node's own menu included.
  /// </summary>
  class Bases
  {
    public int id;
    public Guid menuId;
  }
  /// <summary>
  /// Depth recorded for a menu id, with at most one entry per menu id; visiting the same id again
  /// overwrites the depth.
  /// </summary>
  class Depths
  {
    public int depht;
    public Guid menuId;
  }
  /// <summary>
  /// A menu id from the base chains of the current node or any of its ancestors, with its recorded
  /// depth; child links and program entries are only taken when their MainMenuItemID is one of
  /// these.
  /// </summary>
  class BranchA
  {
    public int depth;
    public Guid menuId;
  }
  /// <summary>
  /// Puts deeper entries first (Depth descending, hence the negation), then orders by Order
  /// ascending; for example depth 2 order 5 sorts before depth 1 order 0.
  /// </summary>
  public static int CompareChildNodes(MenuItemProgramUIModel x, MenuItemProgramUIModel y)
  {
    int resultOfCompare = -x.Depth.CompareTo(y.Depth);
    if (resultOfCompare == 0)
    {
      resultOfCompare = x.Order.CompareTo(y.Order);
    }
    
    return resultOfCompare;
  }
  /// <summary>
  /// Walks breadth first from mainMenuItemID until it reaches a node whose base chain contains
  /// menuItemID, then returns that item's programs; if the walk runs out of nodes first, the result
  /// is an empty list. mainList grows as children are appended, and the outer loop runs up to the
  /// highest id, so newly added nodes are visited too.
  /// </summary>
  private static IEnumerable<MenuItemProgramUIModel> GetProgramList(Guid menuItemID, Guid mainMenuItemID)
  {
    List<MenuItemProgramUIModel> programList = new List<MenuItemProgramUIModel>();
    List<Mnu> mainList = new List<Mnu>();
    mainList.Add(new Mnu { id = 1, depth = 0, menuId = mainMenuItemID, parent = null });
    List<Depths> depths = new List<Depths>();
    List<Bases> bases = new List<Bases>();
    List<BranchA> branch = new List<BranchA>();
    int idx = mainList.Last().id;
    // Despite its name, this holds the largest node id in mainList, which is the outer loop's
    // bound.
    int previousMaxDepth = idx;
    
    while (idx <= previousMaxDepth)
    {
      int newDepth = 0;
      var baseMenuID = mainList.Where(item => item.id.Equals(idx)).Select(item => item.menuId).FirstOrDefault();
      var previousDepth = mainList.Where(item => item.id.Equals(idx)).Select(item => item.depth).FirstOrDefault();            
      
      // Follows BaseMenuItemId up from the node's menu until an item has no base. Each newly seen
      // menu id gets previousDepth plus its position in the chain: start menu A with base B gives
      // A=0 and B=1. An id seen before is reset to previousDepth + newDepth without advancing
      // newDepth.
      while (baseMenuID != null)
      {
         if (depths.Any(item => item.menuId.Equals(baseMenuID)))
         {
            var existDepths = depths.Where(item => item.menuId.Equals(baseMenuID)).ToList();
            foreach (Depths ed in existDepths)
            {
              ed.depht = previousDepth + newDepth;
            }
         }
         else
         {
           depths.Add(new Depths { depht = previousDepth + newDepth, menuId = baseMenuID.Value });
           newDepth += 1;
         }
        bases.Add(new Bases { id = idx, menuId = baseMenuID.Value });
        // FirstOrDefault yields null when the item is not found or has no base, and that ends the
        // loop.
        baseMenuID = ModelRepository.GetList<MenuItem>(mi => mi.MenuItemID.Equals(baseMenuID)).Select(mi => mi.BaseMenuItemId).FirstOrDefault();
      }
      // Collects the depth of every menu in the base chains of this node and of each ancestor, up
      // to the start node, whose parent is null.
      branch.Clear();
      int? parent = idx;
      while (parent != null)
      {
        List<Bases> upbases = bases.Where(item => item.id.Equals(parent)).ToList();
        foreach(Bases tempBase in upbases)
        {
          List<Depths> upDepths = depths.Where(item => item.menuId.Equals(tempBase.menuId)).ToList();
          foreach (Depths depth in upDepths)
          {
            branch.Add(new BranchA { depth = depth.depht, menuId = tempBase.menuId });
          }
        }
        parent = mainList.Where(item => item.id.Equals(parent.Value)).Select(item => item.parent).FirstOrDefault();
      }
      // The target is reached when menuItemID is this node's menu or one of its bases, and the
      // method returns from here with that node's programs.
      if (bases.Any(item => item.id == idx && item.menuId.Equals(menuItemID)))
      {
        List<Bases> bs1 = bases.Where(item => item.id == idx).ToList();
        List<MenuItemProgram> menuItemPrograms = new List<MenuItemProgram>();
        foreach (Bases tempBase in bs1)
        {
          // Program entries of each base menu are kept only when their MainMenuItemID is a menu on
          // the current branch.
          IEnumerable<MenuItemProgram> programitems = ModelRepository.GetList<MenuItemProgram>(mi => mi.MenuItemID == tempBase.menuId).ToList();
          foreach (BranchA branchA in branch)
          {
            menuItemPrograms.AddRange(programitems.Where(item => item.MainMenuItemID.Equals(branchA.menuId)));
          }
        }
        var programHided_ = menuItemPrograms.Where(item => item.Hide == true).Select(pr => pr);
        List<MenuItemProgram> programHided = programHided_.ToList();
        List<MenuItemProgram> menuItemPrograms_ = new List<MenuItemProgram>(menuItemPrograms);
        // A hide entry made under a menu other than mainMenuItemID removes every entry of that
        // program, its own included. Removals go to the copy, so the list the matches are read
        // from stays intact.
        foreach (MenuItemProgram hiddenProgram in programHided)
        {
          if (hiddenProgram.MainMenuItemID != mainMenuItemID)
          {
            IEnumerable<MenuItemProgram> toDelete = menuItemPrograms.Where(item => item.ProgramID.Equals(hiddenProgram.ProgramID)).ToList();
            foreach (MenuItemProgram pr in toDelete)
            {
              menuItemPrograms_.Remove(pr);
            }
          }          
        }
        menuItemPrograms = menuItemPrograms_;
        // The hide entries that remain all belong to mainMenuItemID.
        var hiddenPrograms = menuItemPrograms.Where(item => item.Hide == true).Select(pr => pr.ProgramID).ToList();
        foreach (MenuItemProgram program in menuItemPrograms)
        {
          // For a hidden program only its hide entry is kept; the program's other entries are
          // dropped.
          if (!hiddenPrograms.Contains(program.ProgramID) || program.Hide)
          {
            var originalID = program.MainMenuItemID;
            // The hide entry takes the depth of the menu that supplies the visible entry it hides,
            // so it sorts where that program would have been.
            if (hiddenPrograms.Contains(program.ProgramID))
            {
              originalID = menuItemPrograms.Where(pr => pr.ProgramID.Equals(program.ProgramID) && !pr.Hide).Select(pr => pr.MainMenuItemID).FirstOrDefault();
            }
            var depth = depths.FirstOrDefault(item => item.menuId == originalID).depht;
            // Only entries owned by mainMenuItemID are designable.
            programList.Add(new MenuItemProgramUIModel(program) { Depth = depth, IsDesignable = program.MainMenuItemID.Equals(mainMenuItemID), MainMenuItemID = program.MainMenuItemID });
          }
        }
        programList.Sort(CompareChildNodes);
        List<MenuItemProgramUIModel> sortedProgramList = new List<MenuItemProgramUIModel>();
        // Items arrive deepest first. Each is inserted at its Order when the list is long enough
        // and appended otherwise, so a shallower item with the same Order goes ahead of deeper
        // ones. Example: depth 2 items with orders 0 and 1 give [a, b]; a depth 1 item with order
        // 0 then gives [c, a, b].
        foreach (MenuItemProgramUIModel item in programList)
        {
            if (sortedProgramList.Count >= item.Order)
            {
                sortedProgramList.Insert(item.Order, item);
            }
            else
            {
                sortedProgramList.Add(item);
            }
        }
        return sortedProgramList;
      }
      else
      {
        // The target is not reached yet, so child links of this node's menu and of its bases
        // become new walk nodes.
        List<Bases> bs1 = bases.Where(item => item.id == idx).ToList();
        List<MenuItemChildren> children = new List<MenuItemChildren>();
        foreach (Bases tempBase in bs1)
        {
          children.AddRange(ModelRepository.GetList<MenuItemChildren>(mi => mi.MenuItemID.Equals(tempBase.menuId)));
        }
        bool reloadIndex = false;
        foreach (BranchA branch1 in branch)
        {
          IEnumerable<MenuItemChildren> filteredChildren = children.Where(item => item.MainMenuItemID.Equals(branch1.menuId));
          foreach (MenuItemChildren child in filteredChildren)
          {
            var currentID = mainList.Select(item => item.id).OrderByDescending(item => item).FirstOrDefault();
            // A child is added once for each matching branch entry, at that entry's depth plus
            // one, with the next free id and this node as its parent.
            mainList.Add(new Mnu { depth = branch1.depth + 1, parent = idx, menuId = child.ChildMenuItemID, id = currentID + 1 });
            reloadIndex = true;
          }
        }
        if (reloadIndex)
        {
          // Raises the loop bound to the new highest id so the added nodes get visited.
          previousMaxDepth = mainList.Select(item => item.id).OrderByDescending(item => item).FirstOrDefault();
        }        
        
        idx++;
        
      }
    }
    
    return programList;
  }
  /// <summary>
  /// True when some menu item names this one as its base.
  /// </summary>
  public static bool IsInheritedByAnyOtherNode(Guid menuItemID)
  {
    return ModelRepository.GetList<MenuItem>(item => item.BaseMenuItemId == menuItemID).Any();
  }
  public static List<MenuItemProgramUIModel> LoadProgramsList(TreeNodeViewModel selectedNode, MenuItem topNode)
  {
    // The main menu is the root of the selected node's tree when that root has a base; otherwise
    // it is the selected item itself.
    Guid topItem = GetMainNodeId(selectedNode);
    bool isChildmenu = IsInheritedMenu(selectedNode);
    List<MenuItemProgramUIModel> programsList = new List<MenuItemProgramUIModel>();
    
    if (isChildmenu)
    {
      programsList = GetProgramList(selectedNode.Node.MenuItemID, topItem).ToList();        
    }
    else
    {
      programsList = GetProgramList(selectedNode.Node.MenuItemID, selectedNode.Node.MenuItemID).ToList();        
    }
    // For each hidden entry, the first visible entry of the same program is removed, so the hide
    // entry stands in its place.
    List<MenuItemProgramUIModel> hidePrograms = programsList.Where(item => item.Hide == true).ToList();
    if (hidePrograms.Any())
    {
      foreach (MenuItemProgramUIModel hiddenProgram in hidePrograms)
      {
        MenuItemProgramUIModel program = programsList.Where(item => item.ProgramID.Equals(hiddenProgram.ProgramID) && item.Hide == false).FirstOrDefault();
        if (program != null)
        {
          programsList.Remove(program);
        }
      }
    }

    foreach (MenuItemProgramUIModel program in programsList)
    {
      // Menus without inheritance are fully editable and show no hide button.
      if (!isChildmenu)
      {
        program.IsDesignable = true;
        program.IsHideable = false;
        program.HideButtonVisibility = Visibility.Hidden;
      }
      else
      {
        // In an inherited menu, entries owned by topNode are editable, except hide entries, which
        // are hideable and show the button instead.
        if (program.MainMenuItemID.Equals(topNode.MenuItemID))
        {
          if (program.Hide)
          {
            program.IsDesignable = false;
            program.IsHideable = true;
            program.HideButtonVisibility = Visibility.Visible;
          }
          else
          {
            program.IsDesignable = true;
            program.IsHideable = false;
            program.HideButtonVisibility = Visibility.Hidden;
          }
        }
        else
        {
          // Entries from other menus are read-only; they can be hidden unless the selected node is
          // itself hidden.
          program.IsDesignable = false;
          program.IsHideable = !selectedNode.Node.IsHidden;
          program.HideButtonVisibility = Visibility.Visible;
        }
      }
    }
    return programsList;    
  }
  /// <summary>
  /// Recurses to the root and reports whether the root has a base item; only the root's
  /// BaseMenuItemId is checked.
  /// </summary>
  public static bool IsInheritedMenu(TreeNodeViewModel child)
  {
    if (child.Parent == null)
    {
      if (child.Node.BaseMenuItemId != null)
      {
        return true;
      }        
      return false;
    }
    return IsInheritedMenu(child.Parent);
  }
  /// <summary>
  /// Returns the MenuItemID of the root reached by following Parent.
  /// </summary>
  public static Guid GetMainNodeId(TreeNodeViewModel child)
  {
    if (child.Parent == null)
    {
      return child.Node.MenuItemID;
    }
    return GetMainNodeId(child.Parent);
  }
  /// <summary>
  /// Depth-first search of the subtree below itemList, with itemList itself not tested, for a node
  /// whose item is temp's child and whose parent item is temp's MenuItemID; returns the first match
  /// in preorder, or null.
  /// </summary>
  public static TreeNodeViewModel LookForChildInTree(TreeNodeViewModel itemList, MenuItemChildren temp)
  {
    foreach (TreeNodeViewModel item in itemList.ItemSource)
    {
      var itemID = item.Node.MenuItemID;
      if (itemID.Equals(temp.ChildMenuItemID))
      {
        if (item.Node.Parent.MenuItemID.Equals(temp.MenuItemID))
        {
          return item;
        }
      }
      TreeNodeViewModel tn = LookForChildInTree(item, temp);
      if (tn != null)
      {
        return tn;
      }
    }
    return null;
  }
  public static IEnumerable GetMenuItems(MenuItemTypes type)
  {
    // In the designer an empty list is returned, so no repository call is made.
    if (DesignHelper.IsInDesignModeStatic) { return new List<MenuItemUIModel>(); }
    return ModelRepository.GetList<MenuItem>(mi => mi.Type == (Int32)type).Select(menu => new MenuItemUIModel(menu)).OrderBy(item => item.DisplayName);
  }
  /// <summary>
  /// Returns the Type 0 items other than exclude, sorted by MenuItemDesc, with a
  /// default-constructed model placed first.
  /// </summary>
  public static IList<MenuItemUIModel> GetMenuParentList(MenuItemUIModel exclude, bool addHolder)
  {
    var lst = ModelRepository.GetList<MenuItem>(menuItem => menuItem.Type == 0).Select(mi => new MenuItemUIModel(mi)).ToList();
    if (exclude != null) { lst = lst.Where(MenuItemUIModel => MenuItemUIModel.MenuItemID != exclude.MenuItemID).ToList(); }

    lst = lst.OrderBy(item => item.MenuItemDesc).ToList();
    lst.Insert(0, new MenuItemUIModel());
    return lst;
  }
  public static IEnumerable GetExcludedList(Type type, MenuItemUIModel exclude)
  {
    var masterList = Util.GetCollection(type);
    // Leaves out the exact instance exclude, compared by reference. Each element is cast to
    // MenuItemUIModel, so an element of another type throws InvalidCastException when the deferred
    // query is enumerated.
    var excludedList = DesignHelper.IsInDesignModeStatic ? new List<MenuItemUIModel>() : (from MenuItemUIModel model in masterList where !object.ReferenceEquals(model, exclude) select model);
    return excludedList;
  }
  /// <summary>
  /// Moves every User, DataBase, UserDb, Group and Enterprise that points at selectedRootItemID
  /// over to selectedModelID; passing null clears the reference.
  /// </summary>
  public static void UpdateModifiedModelsList(Guid selectedRootItemID, Guid? selectedModelID)
  {
    foreach (User us in ModelRepository.GetList<User>(us => selectedRootItemID == us.IDMenu))
    {
      us.IDMenu = selectedModelID;
    }
    foreach (DataBase db in ModelRepository.GetList<DataBase>(db => selectedRootItemID == db.IDMenu))
    {
      db.IDMenu = selectedModelID;
    }
    foreach (UserDb udb in ModelRepository.GetList<UserDb>(udb => selectedRootItemID == udb.IDMenu))
    {
      udb.IDMenu = selectedModelID;
    }
    foreach(Group grp in ModelRepository.GetList<Group>(grp => selectedRootItemID == grp.IDMenu))
    {
      grp.IDMenu = selectedModelID;
    }
    foreach (Enterprise en in ModelRepository.GetList<Enterprise>(en => selectedRootItemID == en.IDMenu))
    {
      en.IDMenu = selectedModelID;
    }
  }
  public static bool IsChildOfAnyOther(Guid menuItemId)
  {
    // Hidden links are ignored, so an item shown only through hidden links does not count as a
    // child.
    return ModelRepository.GetList<MenuItemChildren>(child => child.ChildMenuItemID == menuItemId && !child.Hide).Any();
  }
  /// <summary>
  /// Gives up when the item is still the base of another item or a visible child elsewhere.
  /// Otherwise it deletes the links under it, recursing into their children, then hidden links
  /// pointing at it, then its programs, its translations and the item itself.
  /// </summary>
  public static void TryDeleteMenuItem(Guid menuItemId)
  {
    List<MenuItemChildren> claNode;
    if (IsInheritedByAnyOtherNode(menuItemId) || IsChildOfAnyOther(menuItemId))
    {
      return;
    }
    claNode = ModelRepository.GetList<MenuItemChildren>(chld => chld.MenuItemID == menuItemId).ToList();
    // Each link is deleted before recursing, so the child's own checks run after this link is
    // gone; hidden children are not recursed into.
    foreach (MenuItemChildren child in claNode)
    {
      ModelRepository.DeleteModel(child);
      if (!child.Hide)
      {
        TryDeleteMenuItem(child.ChildMenuItemID);
      }
    }
    claNode = ModelRepository.GetList<MenuItemChildren>(chld => chld.MainMenuItemID == menuItemId).ToList();
    // Links scoped to this item as main menu are deleted, and every child is tried, hidden or not.
    foreach (MenuItemChildren child in claNode)
    {
      ModelRepository.DeleteModel(child);
      TryDeleteMenuItem(child.ChildMenuItemID);
    }
    claNode = ModelRepository.GetList<MenuItemChildren>(chld => chld.ChildMenuItemID == menuItemId && chld.Hide).ToList();
    foreach (MenuItemChildren child in claNode)
    {
      ModelRepository.DeleteModel(child);
    }
    
    DeletePrograms(menuItemId);
    DeleteTranslations(menuItemId);
    MenuItem node = ModelRepository.GetModel<MenuItem>(item => item.MenuItemID == menuItemId);
    if (node != null)
    {
      ModelRepository.DeleteModel(node);
    }
  }
  private static void DeletePrograms(Guid menuItemID)
  {
    // Takes the entries where this item is either the main menu or the owning menu.
    List<MenuItemProgram> programs = ModelRepository.GetList<MenuItemProgram>(mip => (mip.MainMenuItemID.Equals(menuItemID) || mip.MenuItemID.Equals(menuItemID))).Distinct().ToList();
    foreach (MenuItemProgram program in programs)
    {
      ModelRepository.DeleteModel(program);
    }
  }
  public static void DeleteTranslations(Guid menuItemID)
  {
    List<MenuItemTraslation> traslations = ModelRepository.GetList<MenuItemTraslation>(trans => trans.MenuItemID.Equals(menuItemID)).ToList();
    foreach (MenuItemTraslation trans in traslations)
    {
      ModelRepository.DeleteModel(trans);
    }
  }
}
}
