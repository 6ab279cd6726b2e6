namespace Manager
{
    /// <summary>
    /// The main window's model as AppManager reaches it (MainViewModel): it learns that the data
    /// changed, that there are changes to save, and that the menu list must be read again.
    /// </summary>
    public interface IShell
    {
        void NotifyDataChanged();

        void SetHasUnsavedChanges(bool hasUnsavedChanges);

        void RefreshMenuList();
    }
}
