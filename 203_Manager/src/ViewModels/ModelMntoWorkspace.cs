using Manager.Models;

namespace Manager.ViewModels
{
    /// <summary>
    /// A workspace opened over another to maintain one model (a process's configuration, the
    /// choice of a task): a content that has a header of its own (IHeaderContainerWorkspaceContent)
    /// learns its workspace and shows its header above it.
    /// </summary>
    public class ModelMntoWorkspace : WorkspaceViewModel
    {
        public ModelMntoWorkspace(WorkspaceItemModel item) : base(item)
        {
        }

        public override object ContentViewModel
        {
            get { return base.ContentViewModel; }
            set
            {
                base.ContentViewModel = value;
                var headerContainer = value as IHeaderContainerWorkspaceContent;
                if (headerContainer != null)
                {
                    headerContainer.Workspace = this;
                    HeaderAditionalContent = headerContainer.HeaderContent;
                }
            }
        }
    }
}
