' Partial part of a Windows Forms window that holds the Janus command bar, menu and toolbar
' controls, lays out its designer controls when constructed, and releases designer components when
' disposed. Option Compare Text makes every string comparison written in this file ignore letter
' case.
Option Compare Text

Imports Cyrinex.Expertis.Business.PlanificadorRecursos.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.PlanificadorRecursos
Imports Janus.Windows.TabBar
Imports Cyrinex.Expertis.Business.PlanificadorRecursos.Gantt
Imports Cyrinex.Expertis.Engine.UI.GanttHelper
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.CalendarCombo
Imports Janus.Windows.ExplorerBar
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CFDisplay
Imports Cyrinex.Expertis.Engine.BR

Partial Public Class Planificador
    Inherits System.Windows.Forms.Form

    Private mParams As Hashtable
    Private FMin As Date

    ''' <summary>
    ''' These three tables are created with the form, before the constructor body runs, so any code
    ''' in the class can read them without first checking for Nothing.
    ''' </summary>
    Private htTrabajosPlan As New Hashtable
    Private htTareasPlan As New Hashtable
    Private htOrdenesTrabajoPlan As New Hashtable
#Region " Windows Form Designer generated code "


    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' This must come after InitializeComponent, because CFControl1 is only created by that
        ' call and would still be Nothing before it. Setting All to 5 gives each side of the
        ' padding the same value of 5.
        Me.CFControl1.CellPadding.All = 5
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not when the finalizer
        ' runs. The Nothing check covers a form whose designer created no components.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles on these command objects attach automatically
    ''' whenever the field is assigned.
    ''' </summary>
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents MenuBar As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents ToolBar As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents mnuAcciones As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAcciones1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpciones As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpciones1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuActualizar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGuardar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuActualizar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGuardar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents mnuScroll As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuScroll1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuMove As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuMove1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuActualizar2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGuardar2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuInicial As Janus.Windows.UI.CommandBars.UICommand

#End Region
End Class
