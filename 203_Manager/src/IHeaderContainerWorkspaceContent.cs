using Manager.ViewModels;

namespace Manager
{
    /// <summary>
    /// A workspace content that shows a header of its own (a filter) above it, inside the
    /// workspace that holds it.
    /// </summary>
    public interface IHeaderContainerWorkspaceContent
    {
        object HeaderContent { get; }

        WorkspaceViewModel Workspace { get; set; }
    }
}
