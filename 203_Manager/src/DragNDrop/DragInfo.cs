using System.Collections;
using System.Windows;

namespace Manager.DragNDrop
{
    /// <summary>
    /// A drag that starts: the items taken from the source, and what the drag source
    /// (IDragSource.StartDrag) sets as the data dragged and the effects it allows.
    /// </summary>
    public class DragInfo
    {
        public DragInfo(IEnumerable sourceItems)
        {
            SourceItems = sourceItems;
        }

        public IEnumerable SourceItems { get; private set; }

        public object Data { get; set; }

        public DragDropEffects Effects { get; set; }
    }
}
