' Declares the fields, caption constants, constructor and disposal logic for a WinForms user
' control whose layout combines Janus docking panels with Expertis engine grids, search boxes,
' labels and numeric or text inputs. The constructor builds the control through
' InitializeComponent, and Dispose releases the designer's component container before handing off
' to the base class. Every WithEvents field can be wired to handlers with Handles clauses in other
' parts of this partial class. Option Compare Text makes string comparisons, Like and related
' string functions in this file ignore letter case.
Option Compare Text

Partial Public Class UsrTabCon
    Inherits System.Windows.Forms.UserControl

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The panel manager coordinates the docking layout; each UIPanel is paired with a
    ''' UIPanelInnerContainer that hosts its child controls, and the UIPanelGroup fields hold
    ''' related panels together.
    ''' </summary>
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel1 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel1Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel2 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel2Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel3 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel4 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel5 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel5Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel6 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel6Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel7 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel7Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel8 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel9 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel9Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel11 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel11Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel12 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel13 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel13Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel14 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel15 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel15Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel16 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel16Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel17 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel17Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel18 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel18Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel19 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel19Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    ''' <summary>
    ''' Expertis engine panels act as layout hosts inside the docking containers for the input
    ''' controls and grids below.
    ''' </summary>
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel4 As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' The two AdvSearch fields are the search inputs of this control; each has a plain Label and
    ''' an UnderLineLabel declared beside it.
    ''' </summary>
    Friend WithEvents FwidArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwIdCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIdCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblcFwIdCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblFwidArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwidArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    ''' <summary>
    ''' The Grid fields are separate grid controls; being WithEvents, their row and selection events
    ''' can be handled anywhere in the partial class.
    ''' </summary>
    Friend WithEvents jsGrid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents jngArticulos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents jngArtLinea As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents jngOfertas As Cyrinex.Expertis.Engine.UI.Grid
    ''' <summary>
    ''' Price fields use NumericTextBox while date and text fields use TextBox, so values read from
    ''' the TextBox fields arrive as strings rather than numbers.
    ''' </summary>
    Friend WithEvents fwiPrecioStdA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiPrecioStdA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiPuntoVerde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiPuntoVerde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiPVPMinimo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiPVPMinimo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiPrecioStdB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiPrecioStdB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwFechaStd As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwFechaStd As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwFecha As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiProvUltCompra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiProvUltCompra As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwInput1 As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiPrecUltCompra As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFwInput1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiPrecUltCompra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents jngTarifa As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents jngTarifaArticuloLinea As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents jngTarifaCliente As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents jngFamilia As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents jngPromociones As Cyrinex.Expertis.Engine.UI.Grid
    ''' <summary>
    ''' A second set of docking groups and panels with inner containers extends the layout declared
    ''' above.
    ''' </summary>
    Friend WithEvents uiPanel20 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel10 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel10Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel21 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel22 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel22Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel23 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel23Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel24 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel24Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel25 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel25Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    ''' <summary>
    ''' These further engine panels and labels are layout and captioning members for the fields that
    ''' follow.
    ''' </summary>
    Friend WithEvents Panel3 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel5 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel6 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel7 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel8 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiFechaEstandar As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiFechaUltimo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' The two cost fields are numeric inputs declared without matching label fields.
    ''' </summary>
    Friend WithEvents FwiCosteMatStdA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteOpeStdA As Cyrinex.Expertis.Engine.UI.NumericTextBox

#Region "Constantes"

    ''' <summary>
    ''' The caption constants are private to this class; because of Option Compare Text, any string
    ''' comparison against them here ignores case, so "ver pedido" would match cnABRIR_PEDIDO.
    ''' </summary>
    Private Const cnABRIR_PEDIDO As String = "Ver Pedido"
    Private Const cnABRIR_OFERTA As String = "Ver Oferta"
    Private Const cnINFORMACION_ARTICULO As String = "Información Artículo"
    Private Const cnINFORMACION_OFERTA As String = "Información Oferta"

#End Region

    ''' <summary>
    ''' InitializeComponent must run before any other code in the control touches the WithEvents
    ''' fields, since those fields are only assigned inside it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The managed container is released only when disposing is True, meaning Dispose was
        ' called explicitly; on the finalizer path other managed objects may already be gone, so
        ' they are left alone.
        If disposing Then
            ' The container can be Nothing when no components were ever added to it, so it is
            ' checked before Dispose is called.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths so that the UserControl's own window handle and child
        ' controls are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
