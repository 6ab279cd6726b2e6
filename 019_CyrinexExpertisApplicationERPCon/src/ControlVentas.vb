' Defines part of a maintenance form for sales at the point of sale, built on the engine's
' SimpleMnto base. The constructor hides the toolbar's NewRow command and sets up a lot dialog for
' sales delivery notes that accumulates quantities. The class also holds designer controls, a
' connection checker whose events are wired through WithEvents, and state flags for grid editing,
' promotions and disconnected operation. Option Compare Text makes the string comparisons in this
' file (=, <>, Like) ignore case.
Option Compare Text

Imports System.Text
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Shared
Imports System.ComponentModel

Partial Public Class ControlVentas
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Constructor "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The toolbar and lot dialog are configured only after InitializeComponent, so the
        ' designer-built form already exists when they are changed.
        Me.ToolBar.Commands("NewRow").Visible = Janus.Windows.UI.InheritableBoolean.False
        ' One dialog is created per form and kept in mLotes for reuse. The cast to Form sets its
        ' caption, and it throws if the dialog is not a Form.
        mLotes = New LoteStockableUserDialog
        CType(mLotes, Form).Text = "ALBARAN DE VENTA - TPV"
        mLotes.ClaseMovimiento = ClaseMovimiento.VentaAlbaranes
        mLotes.AcumularCantidades = True

        'Add any initialization after the InitializeComponent() call.
    End Sub

#End Region

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose (disposing True). The base
        ' Dispose runs in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlTab As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnNuevaVenta As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAsigPuntos As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnPagoTarjeta As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnPagoEfectivo As Cyrinex.Expertis.Engine.UI.Button
    Protected Friend WithEvents btnFactura As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnTicket As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnMultFormasPago As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAparcarAlbaran As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmSep1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmSep2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmSep3 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents btnPagoPorCliente As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmInformacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents advIdVendedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblVendedor As Cyrinex.Expertis.Engine.UI.Label

#Region "Variables"
    Private MDblCantidad As Double
#End Region

#Region "Propiedades"

    Dim mblnTPVDESCONECTADO As Boolean = False
    Dim mLoading As Boolean
    Dim ALIAS_TPV_DESCONECTADO As String = "TPVGVDESC"
    Private PathsTPV As ConnectionTPVInfo
#End Region

#Region "Variables"

    ''' <summary>
    ''' WithEvents binds Handles clauses to mConex, so assigning a new checker moves the event
    ''' handlers to it automatically.
    ''' </summary>
    Friend WithEvents mConex As ConnectionChecker
#End Region

#Region "Conection cambia de estado"

    'defino un delegado para los cambios de estado para llamar a la funcion del formulario del thread de cambio
    'Me facilita un call back. 
    Private Delegete As InvokeDelegateConnectionState
    Private ToggleConnected As Boolean
    Private Connected As Boolean


#End Region

#Region "Detalle y Familias"
    Private MBlnEditandoGrid As Boolean
    Private MBlnAddingRecord As Boolean = False
    Private MDtNew As DataTable
    ''' <summary>
    ''' Created with the form, so Ticket is never Nothing before first use.
    ''' </summary>
    Private Ticket As New StringBuilder
    Private CodeBar As String
    Private MDrNew As DataRow
    Private MStrContTPV As String
#End Region

#Region "Varios"
    Private mLotes As LoteStockableUserDialog
    Private mblnMostrarLotes As Boolean

    Private MStTPVInfo As ClsTPVInfo

    Private mFormaPagoSegunCliente As Boolean

    Private mIDContadorProvisional As String

    Private mblnPulsarF11EnPrecio As Boolean
#End Region


#Region "Promociones"
    Private MBlnEditandoPromo As Boolean = False
    Private MDblCantidadPromo As Double = 0
    Private MBlnBorrandoPromo As Boolean = False
    ''' <summary>
    ''' Built during field initialisation, before the constructor body runs.
    ''' </summary>
    Protected WithEvents MyAdvArt As New Cyrinex.Expertis.Engine.UI.AdvancedSearch()
#End Region

#Region "Miembros"

#Region " Variables"
    Private blnObviarConexion As Boolean
#End Region

#Region " Varibles promociones "
    ''' <summary>
    ''' These start at -1 instead of 0, so a real 0 can be told apart from the unset state.
    ''' </summary>
    Private mIDPromocionLinea As Integer = -1
    Private mQRegaloPromocion As Integer = -1
    Private mIDArticuloPromocion As String = String.Empty
#End Region

#End Region

End Class
