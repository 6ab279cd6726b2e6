using System.Windows;

namespace Manager.DragNDrop
{
    /// <summary>
    /// A drag over a drop target or dropped on it: the data dragged, the item under the pointer
    /// and the place in the target's list where it would go; the target (IDropTarget.DragOver)
    /// sets the effect and the adorner that shows it.
    /// </summary>
    public class DropInfo
    {
        public DropInfo(object data, object targetItem, int insertIndex)
        {
            Data = data;
            TargetItem = targetItem;
            InsertIndex = insertIndex;
        }

        public object Data { get; private set; }

        public object TargetItem { get; private set; }

        public int InsertIndex { get; private set; }

        public DropTargetAdorners DropTargetAdorner { get; set; }

        public DragDropEffects Effects { get; set; }
    }
}
