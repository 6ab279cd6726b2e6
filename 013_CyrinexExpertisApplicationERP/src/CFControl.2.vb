' Extends a Windows Forms user control with three public Janus context menus, declared WithEvents
' so their events can be handled with Handles clauses.
Partial Public Class CFControl
    Inherits System.Windows.Forms.UserControl

    Public WithEvents mnuMenu As Janus.Windows.UI.CommandBars.UIContextMenu
    Public WithEvents mnuMenuItem As Janus.Windows.UI.CommandBars.UIContextMenu
    Public WithEvents mnuMenuRow As Janus.Windows.UI.CommandBars.UIContextMenu
End Class
