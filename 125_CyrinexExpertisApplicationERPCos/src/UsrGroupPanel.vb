' Hosts a Windows Forms user control built from docked Janus panel groups, panels, frames and a
' splitter. The constructor builds the controls and then widens the left group. Dispose releases
' the designer container before the base control. Option Compare Text makes = and Like string
' comparisons in this file ignore case.
Option Compare Text

Partial Public Class UsrGroupPanel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Per-instance state: the string starts as Nothing and every Boolean flag starts as False.
    ''' </summary>
    Private mstrArticulo As String
    Private blnNavigated As Boolean
    Private blnRefreshOpInt As Boolean
    Private blnRefreshOpExt As Boolean
    Private blnRefreshVar As Boolean
    Private blnRefreshMat As Boolean

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public WithEvents fields let outside code reach these docking components and attach Handles
    ''' clauses to their events.
    ''' </summary>
    Public WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents Panel3 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents uiPanelLeft As Janus.Windows.UI.Dock.UIPanelGroup
    Public WithEvents uiPanelMateriales As Janus.Windows.UI.Dock.UIPanelGroup
    Public WithEvents uiPanelRight As Janus.Windows.UI.Dock.UIPanelGroup
    Public WithEvents pnlCostes As Janus.Windows.UI.Dock.UIPanel
    Public WithEvents pnlCostesContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Public WithEvents FraCosteEstandar As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraCosteUltimo As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents uiPanelProcesos As Janus.Windows.UI.Dock.UIPanelGroup
    Public WithEvents uiPanelSubcontrataciones As Janus.Windows.UI.Dock.UIPanelGroup
    Public WithEvents uiPanelVarios As Janus.Windows.UI.Dock.UIPanelGroup
    Public WithEvents Splitter1 As System.Windows.Forms.Splitter
    Public WithEvents Panel4 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents Panel6 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents Panel7 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents pnlMaterialesStd As Janus.Windows.UI.Dock.UIPanel
    Public WithEvents pnlMaterialesStdContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Public WithEvents pnlMaterialesUltimo As Janus.Windows.UI.Dock.UIPanel


    Public Sub New()
        InitializeComponent()
        ' The width is set after InitializeComponent so it replaces whatever width that layout
        ' assigned.
        With uiPanelLeft
            .Width = 674
        End With
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is freed only on explicit disposal, and the Nothing check covers a control
        ' whose container was never created.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call always runs so the control's own handle and children are released.
        MyBase.Dispose(disposing)
    End Sub

End Class
