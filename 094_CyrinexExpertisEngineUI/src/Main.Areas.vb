Imports Janus.Windows.ButtonBar

Partial Public Class Main

    ''' <summary>
    ''' Builds the functional areas of the user's menu: one panel of the shell's menu group for
    ''' each area (the first level below the menu root), holding a ButtonBar with a group for each
    ''' of the area's groups and an item for each of their programs. The first area is selected,
    ''' which loads its selected group's menus into the menu bar.
    ''' </summary>
    Private Shared Sub LoadAreas()
        Dim root As Expertis.Engine.UserMenu = ExpertisApp.SessionDescriptor.UserMenu
        If root Is Nothing Then Return

        mShell.UiPanelManager1.BeginInit()
        mShell.MenuGroupPanel.BeginInit()
        mShell.MenuGroupPanel.SuspendLayout()

        For Each area As Expertis.Engine.UserMenu In root.ChildMenu
            Dim areaPanel As New Janus.Windows.UI.Dock.UIPanel
            Dim container As New Janus.Windows.UI.Dock.UIPanelInnerContainer
            Dim bar As New Janus.Windows.ButtonBar.ButtonBar

            areaPanel.Text = area.Description
            areaPanel.Tag = area
            If Len(area.ImageName) > 0 Then
                areaPanel.Image = ExpertisApp.GetPicture(area.ImageName, ExpertisApp.DefaultImagePath)
            End If
            areaPanel.InnerContainer = container

            ' ResetAreas and the shell's panel handlers read the bar as the first control of the
            ' panel's inner container.
            bar.Dock = DockStyle.Fill
            container.Controls.Add(bar)

            LoadGroups(area.ChildMenu, bar)

            mShell.MenuGroupPanel.Panels.Add(areaPanel)
        Next

        mShell.UiPanelManager1.EndInit()
        mShell.MenuGroupPanel.EndInit()
        mShell.MenuGroupPanel.ResumeLayout(False)

        If mShell.MenuGroupPanel.Panels.Count > 0 Then
            mShell.MenuGroupPanel.SelectedPanel = mShell.MenuGroupPanel.Panels(0)
        End If
    End Sub

End Class
