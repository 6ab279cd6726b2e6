/*
 * Keeps static references to the shell and the alert designer so other code can signal them
 * without holding instances. Init and InitAlertDesigner must run before the matching notify
 * methods, because each of those calls straight into the stored object.
 */
namespace Manager
{
    public static class AppManager
    {
        public static void Init(IShell main)
        {
            Main = main;
        }

        private static IShell Main { get; set; }

        public static object ShellView { get; set; }

        public static void NotifyDataChanged()
        {
            Main.NotifyDataChanged();
        }

        /// <summary>
        /// Marks the document as having unsaved changes without saying what changed.
        /// </summary>
        public static void ForceSaveNotification()
        {
            Main.SetHasUnsavedChanges(true);
        }

        public static void UpdateMenuDesignList()
        {
            Main.RefreshMenuList();
        }

        private static IAlertDesigner AlertDesigner { get; set; }

        public static void InitAlertDesigner(IAlertDesigner alertDesigner)
        {
            AlertDesigner = alertDesigner;
        }

        public static void NotifyAlertDesignerChanged()
        {
            AlertDesigner.AlertDesignerChanged();
        }
    }
}
