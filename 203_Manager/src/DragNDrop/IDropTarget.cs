namespace Manager.DragNDrop
{
    /// <summary>
    /// A model that takes dragged items: DragOver says whether and how the data may drop there,
    /// Drop moves it (the menu designer's programs and tree nodes).
    /// </summary>
    public interface IDropTarget
    {
        void DragOver(DropInfo dropInfo);

        void Drop(DropInfo dropInfo);
    }
}
