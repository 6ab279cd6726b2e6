' Part of a maintenance form built on CIMnto, with two stock dialogs for lots and serial numbers
' that both read from the form's Grid. The constructor first runs InitializeComponent, so Grid and
' txtPendiente exist before the dialogs are bound to them. It then configures both dialogs and
' clears the pending-quantity box. Option Compare Text makes the file's string comparisons and
' Like tests ignore case. The fields hold option flags and controls that the class's event
' handlers share.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Shared
Imports Janus.Windows.GridEX

#End Region

Partial Public Class MntoExpediciones
    Inherits CIMnto

#Region "Constructor"
    Sub New()
        InitializeComponent()


        ' The lot dialog takes the first quantity from the CantidadMarca1 column and the second
        ' unit's quantity from CantidadMarca2. AcumularCantidades and EsSeguimiento are set to
        ' True before any use.
        Me.mLotes = New LoteStockableUserDialog
        Me.mLotes.Text = "EXPEDICIONES"
        Me.mLotes.ClaseMovimiento = ClaseMovimiento.PedidoVenta
        Me.mLotes.DataSource = Me.Grid
        Me.mLotes.DataSchema.Cantidad = "CantidadMarca1"
        Me.mLotes.DataSchema.Cantidad2 = "CantidadMarca2"
        Me.mLotes.AcumularCantidades = True
        Me.mLotes.EsSeguimiento = True

        '------------------------------------------------------------------------------------
        'SERIES

        Me.mSeries = New NSerieStockableUserDialog
        ' The serial dialog binds to the same Grid and CantidadMarca1 column as the lot dialog, so
        ' both read the same rows. No second-unit column is mapped here.
        Me.mSeries.Text = "EXPEDICIONES"
        Me.mSeries.ClaseMovimiento = ClaseMovimiento.PedidoVenta
        Me.mSeries.DataSource = Me.Grid
        Me.mSeries.DataSchema.Cantidad = "CantidadMarca1"
        ' With the selection column on, rows start in the default state given as the string "4" on
        ' the next line.
        Me.mSeries.UsarColumnaSeleccion = True

        Me.mSeries.ValorPorDefectoSeleccionEstado = "4"
        ' Only serial numbers whose Disponible value is True are offered. Further filter items
        ' added to this collection narrow the list.
        Me.mSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
        Me.mSeries.ModoRecuentoSalidas = ModoRecuentoSalidas.Desagrupada
        '------------------------------------------------------------------------------------

        Me.txtPendiente.Value = DBNull.Value
    End Sub


#End Region

#Region "Declaraciones"
    ''' <summary>
    ''' Designer components are released only on an explicit dispose (disposing True). The base
    ''' class is disposed in every case.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call is needed so CIMnto can release its own resources, whatever the disposing
        ' flag is.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Declared WithEvents so methods can handle the lot dialog's events with Handles clauses.
    ''' mSeries is not declared WithEvents, so its events cannot be handled that way.
    ''' </summary>
    Public WithEvents mLotes As LoteStockableUserDialog
    Public mSeries As NSerieStockableUserDialog

    ''' <summary>
    ''' Entity name held as a constant string, so every use of FwEntidad refers to the same name.
    ''' </summary>
    Protected Const FwEntidad As String = "AlbaranVentaCabecera"

    '-----------------------------------------------------------------------------------------------------------------

    Public MBlnQuestion As Boolean = False
    Protected mblnFiltroDepositoPendiente As Boolean

    'Variables relacionadas con los parámetros de usuario
    Protected mblnAviso, mblnPreparacion, mblnComprasEmpresasGrupo As Boolean
    Protected mblnBodega As Boolean
    Protected mblnStkDobleUnidad As Boolean
    Protected mblnPedidosConfirmados As Boolean

    Protected mBlnSeguimiento As Boolean

    Public BlnMarcandoAll As Boolean = False
    Public BlnErrorClie As Boolean = False
    Public BlnErrorArtClie As Boolean = False

    Public WithEvents ChkRepartoLotes As Cyrinex.Expertis.Engine.UI.CheckBox
    Protected WithEvents lblDistribucion As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cbxDistribucion As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents AdvIDClienteDistribuidor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents lblDistribuidor As Cyrinex.Expertis.Engine.UI.Label

    Public BlnErrorAlm As Boolean = False
    ''' <summary>
    ''' Private state flag, unlike the public Bln flags around it, so only this class can set it.
    ''' </summary>
    Private BlnRepartiendo As Boolean = False
#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents Icons As System.Windows.Forms.ImageList
    Public WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFwiEstadoServido As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblDeposito As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvPedidoHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvPedidoDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblExpedible As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxConfirmado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblConfirmado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxDeposito As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblFechaAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblNSerie As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblArticuloPorLotes As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblRefCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPedidoDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPedidoHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPendiente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblEstadoCerrado As Cyrinex.Expertis.Engine.UI.Label

    ''' <summary>
    ''' Created at construction, so the list is empty rather than Nothing before anything fills it.
    ''' </summary>
    Protected mlstArticulosCompatibles As New List(Of DataArtCompatiblesExp)

End Class
