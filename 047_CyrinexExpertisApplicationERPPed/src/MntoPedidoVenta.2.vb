' Defines the constructor, disposal and control fields of one part of a partial Windows Forms
' class derived from SimpleMnto. The constructor creates the MDatArt search object and only then
' builds the controls, and Dispose releases the designer component container before handing off to
' the base class. The WithEvents fields hold the tab pages, grid, frames, tree views, text boxes
' and labels that the designer code instantiates. Option Compare Text makes every string
' comparison in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoPedidoVenta
    Inherits SimpleMnto

#Region " Constructor y miembros propios "

    ''' <summary>
    ''' MDatArt is assigned before InitializeComponent, so it already exists if handlers bound to
    ''' the WithEvents fields run while the controls are being created and configured.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Me.MDatArt = New Cyrinex.Expertis.Business.Negocio.AlbaranVentaLinea.DataBuscarArt()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' components is disposed only on an explicit Dispose call (disposing True), not on the
    ''' finalizer path. MyBase.Dispose runs in both cases, after the local cleanup.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region " Controles del formulario "

    ''' <summary>
    ''' With WithEvents, handlers declared with Handles are rewired automatically whenever one of
    ''' these fields is assigned a new control instance.
    ''' </summary>
    Public WithEvents TabPedidos As Tab
    Public WithEvents gridLineaPedido As Grid
    Public WithEvents Panel1 As Panel


    Public WithEvents chkPendientes As CheckBox
    Public WithEvents lblImporteTotal As Label
    Public WithEvents txtImporteTotal As NumericTextBox
    Public WithEvents txtTextoPedido As TextBox

#Region "Observaciones"
    Public WithEvents FraObservacionesInternas As Frame
    Public WithEvents fraObservacionesComerciales As Frame
#End Region

    Public WithEvents txtTextoComercial As TextBox

#Region "General"
    Public WithEvents FraAlFactGeneradas As Frame
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents Line2 As Janus.Windows.EditControls.UIGroupBox
    Public WithEvents PicCabecera As Panel
#End Region

#Region "Compra  Venta"

    Public WithEvents FraPedidosCompra As Frame
    ''' <summary>
    ''' This TreeView and TreGenerados below are plain System.Windows.Forms controls, so they lack
    ''' any behaviour specific to the Cyrinex.Expertis.Engine.UI wrappers used by the other fields.
    ''' </summary>
    Public WithEvents tvwCompraVenta As System.Windows.Forms.TreeView
    Public WithEvents pnlSegCompraVenta As Panel
    Public WithEvents chkEmpresaGrupo As CheckBox
    Public WithEvents chkEntregaProveedor As CheckBox
    Public WithEvents TabPageLineas As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageDatosEconomicos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageAnotaciones As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageSeguimiento As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageSeguimiento2 As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents EDI As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents txtSeccionEDI As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtDepartamentoEDI As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtReceptorEDI As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtCompradorEDI As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtEmisorEDI As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtPedidoEDI As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblPedidoEDI As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblDepartamentoEDIPVC As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblSeccionEDIPVC As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblEmisorEDI As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCompradorEDI As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TreGenerados As System.Windows.Forms.TreeView
    Public WithEvents TabPageEnvios As Janus.Windows.UI.Tab.UITabPage

    Public WithEvents pnlEnviosTop As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents FraPesos As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblPesoBruto As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPesoNeto As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' txtPBruto and txtPNeto are NumericTextBox fields, so they hold numeric weight input rather
    ''' than free text.
    ''' </summary>
    Public WithEvents txtPBruto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents txtPNeto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents FraCondicionesEnvio As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblAlmacenEnvio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtIDAlmacenEnvio As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblFormaEnvio As Cyrinex.Expertis.Engine.UI.Label


#End Region

#End Region

End Class
