namespace Manager.DragNDrop
{
    /// <summary>
    /// Decides what a drag that starts carries (see DefaultDragHandler).
    /// </summary>
    public interface IDragSource
    {
        void StartDrag(DragInfo dragInfo);
    }
}
