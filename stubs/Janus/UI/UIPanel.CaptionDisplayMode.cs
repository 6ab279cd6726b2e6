// Stand-in for Janus.Windows.UI.Dock.UIPanel (Janus WinForms suite): the caption display mode the
// designers set (049's planner panels). The stand-in's panels show their caption text beside their
// icon whatever the mode, so the setting is kept for the code that reads it back.
namespace Janus.Windows.UI.Dock
{
    public partial class UIPanel
    {
        public PanelCaptionDisplayMode CaptionDisplayMode { get; set; }
    }
}
