namespace Manager.DragNDrop
{
    /// <summary>
    /// How a drop target shows where the dragged item goes: nothing, or a line where it would be
    /// inserted.
    /// </summary>
    public enum DropTargetAdorners
    {
        None,
        Insert
    }
}
