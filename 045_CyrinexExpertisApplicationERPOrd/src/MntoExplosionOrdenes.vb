' Declares a maintenance form built on SimpleMnto, with header and tree panels, two tree views
' with a context menu, tabs, search boxes, two ProviderNeededData instances and a binding flag.
' The constructor runs base setup first and then InitializeComponent. Dispose releases the
' components container before the base class cleans up.
#Region " Declaraciones "
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Application.ERP.Bodega
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Calidad
Imports Cyrinex.Expertis.Business.BusinessEnum

#End Region

Partial Public Class MntoExplosionOrdenes
    Inherits SimpleMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlArboles As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents UiTabPageDetalles As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents AdvArticuloOrigenEstructura As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticuloOrigenEstructura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticuloOrigenRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticuloOrigenRuta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' LblOF and txtIDOF are Public rather than Friend, so code outside this assembly can also
    ''' reach them.
    ''' </summary>
    Public WithEvents LblOF As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtIDOF As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents MenuOrdenes As System.Windows.Forms.ContextMenu
    Friend WithEvents AdvOFOrigenImplosion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOrigenImplosion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TvOrdenes As System.Windows.Forms.TreeView
    Friend WithEvents TvImplosion As System.Windows.Forms.TreeView
    Friend WithEvents PanelOrdenImplosion As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TabOF As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents Tab1 As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UiTbExplosion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTbImplosion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents mnuAbrirOrdenExp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbrirOrdenImp As System.Windows.Forms.MenuItem

#Region " Declaraciones "

    ''' <summary>
    ''' Both are created as field initializers, so each form instance owns its own pair and neither
    ''' is Nothing once construction finishes.
    ''' </summary>
    Private NDataOrdenPadre As New ProviderNeededData()
    Private NDataOrdenNodo As New ProviderNeededData()
    Private MakeBinding As Boolean = True

#End Region

    Public Sub New()
        ' The base constructor runs before InitializeComponent, so control creation happens after
        ' SimpleMnto's own setup.
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose (disposing True), and only if it
        ' exists, so a Nothing container causes no NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs for both values of disposing, so the form's own cleanup always
        ' happens.
        MyBase.Dispose(disposing)
    End Sub

End Class
