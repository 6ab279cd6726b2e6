' Holds the designer-managed setup of a maintenance form derived from SimpleMnto: a constructor, a
' Dispose override and the WithEvents fields for its panels, splitters, tab pages, tree views,
' search boxes, labels, context menus and commands. Construction runs the base constructor first
' and then InitializeComponent, so the base form is ready before the controls are set up. Dispose
' releases the components container only on an explicit dispose and always hands off to the base
' class. The WithEvents fields let event handlers attach to the controls through Handles clauses.
Imports System.Collections.Generic
Imports Cyrinex.Expertis.Engine.DatosInformeDinamico
Imports Cyrinex.Expertis.Business.Negocio.TramasXML
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DT
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class MntoCopiaRutaEstructura
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows FOrm Designer generated code "

    Public Sub New()
        ' The base SimpleMnto constructor must finish before InitializeComponent runs, so the
        ' controls are built on a fully initialized base form.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed objects are released only when disposing is True; on a finalizer call with
        ' False, other managed objects may already be gone and must not be touched.
        If disposing Then
            ' The container can be Nothing when no component needing it was created, so this check
            ' avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether disposing is True or False, so the base form always gets to release its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, reassigning one moves any Handles-bound
    ''' handlers to the new instance and detaches them from the old one.
    ''' </summary>
    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlArboles As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' Splitter1, Splitter2 and Splitter3 are plain Windows Forms splitters, which resize the
    ''' docked control next to them when dragged.
    ''' </summary>
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Tab1 As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UiTabPageDetalles As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPageCopiaEstructuras As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPageImplosion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPageCopiarRutas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlEstructuras As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlRutas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlLblEstructuras As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlLblRutas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblEstructuras As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRutas As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' The tree views are standard Windows Forms TreeView controls and can use ImageList1 for their
    ''' node icons.
    ''' </summary>
    Friend WithEvents tvwEstructuras As System.Windows.Forms.TreeView
    Friend WithEvents tvwRutas As System.Windows.Forms.TreeView
    ''' <summary>
    ''' These three fields are Public rather than Friend, so code outside this assembly can reach
    ''' them.
    ''' </summary>
    Public WithEvents txtDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtIDArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents pnlDetalleEstructura As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlLblDetalleEstructura As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblDetalleEstructura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents pnlDetalleRutas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlLblDetalleRuta As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblDetalleRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlCopiarEstructuraTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents tvwCopiarEstructura As System.Windows.Forms.TreeView
    ''' <summary>
    ''' The AdvSearch fields are search boxes from the Engine UI library, with one of them on each
    ''' tab page.
    ''' </summary>
    Friend WithEvents AdvArticuloOrigenEstructura As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticuloOrigenEstructura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents tvwCopiarRuta As System.Windows.Forms.TreeView
    Friend WithEvents lblArticuloOrigenRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticuloOrigenRuta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents trwImplosion As System.Windows.Forms.TreeView
    Friend WithEvents lblArticuloOrigenImplosion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticuloOrigenImplosion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' The commands are Janus UICommand objects, which raise their Click events through the command
    ''' bar framework.
    ''' </summary>
    Friend WithEvents mnuAbrirComponente As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAddEstructura As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEstructuraPrincipal As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuBorrarEstructura As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEnviarCopiarEstructuras As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEnviarImplosion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAddRuta As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuRutaPrincipal As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuBorrarRuta As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' MenuEstructuras, MenuRutas and MenuImplosion are Janus context menus that are meant to hold
    ''' the command fields above as their entries.
    ''' </summary>
    Friend WithEvents MenuEstructuras As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents MenuRutas As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents MenuImplosion As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents mnuAbrirComponente1 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' The separator entries are also declared as UICommand fields, so they appear among the menu
    ''' entries even though they carry no action.
    ''' </summary>
    Friend WithEvents mnuSeparadorEstructura As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAddEstructura1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEstructuraPrincipal1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuBorrarEstructura1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSeparadorEstructura2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEnviarCopiarEstructuras1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEnviarImplosion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAddRuta1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuRutaPrincipal1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuBorrarRuta1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAbrirComponente3 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' UiTabPage1 keeps a generic designer name, unlike the other tab pages, and the controls
    ''' declared after it follow the same naming pattern.
    ''' </summary>
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlSusCompCab As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' The UnderLineLabel fields are Engine UI underline labels placed next to the component search
    ''' boxes in the pnlSusCompCab header panel.
    ''' </summary>
    Friend WithEvents ulblComponenteNuevo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulblComponenteAnterior As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advComponenteNuevo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblComponenteNuevo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advComponenteAnterior As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblComponenteAnterior As Cyrinex.Expertis.Engine.UI.Label
#End Region

End Class
