/*
 * Turns the dragged selection into drag data: a single item is passed as is, several are wrapped
 * in a list, and copy or move is allowed only when data was produced.
 */
using System;
using System.Linq;
using System.Windows;

namespace Manager.DragNDrop
{
    public class DefaultDragHandler : IDragSource
    {
        public virtual void StartDrag(DragInfo dragInfo)
        {
            var count = dragInfo.SourceItems.Cast<object>().Count();
            if (count == 1)
            {
                dragInfo.Data = dragInfo.SourceItems.Cast<object>().First();
            }
            else if (count > 1)
            {
                dragInfo.Data = TypeUtilities.CreateDynamicallyTypedList(dragInfo.SourceItems);
            }


            dragInfo.Effects = dragInfo.Data != null ? DragDropEffects.Copy | DragDropEffects.Move : DragDropEffects.None;
        }
    }
}
