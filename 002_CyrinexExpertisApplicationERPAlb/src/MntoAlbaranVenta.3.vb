' Declares the controls and setup for a sales-delivery-note maintenance form built on SimpleMnto,
' as one part of a partial class. Option Compare Text makes every string comparison in this file
' case-insensitive. The constructor builds the form's controls first and then creates two
' stock-tracking dialogs, one for lots and one for serial numbers. Both dialogs are bound to
' GridLineaAlbaran and set to outgoing movements, so lot and serial picks come from the delivery
' note's line grid. Dispose releases the designer components before handing off to the base form.
Option Compare Text

#Region " Imports "

Imports Microsoft.VisualBasic
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.[Shared]
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI
Imports System.globalization.CultureInfo

#End Region

Partial Public Class MntoAlbaranVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Controles"

    ''' <summary>
    ''' Declaring these controls WithEvents lets any Handles clause in the class attach to whatever
    ''' instance is later assigned to the field.
    ''' </summary>
    Public WithEvents TxtNContenedor As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblNContenedor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraDistribuidor As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents AdvIDClienteDistribuidor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblIDClienteDistribuidor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDAlbaranAbono As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblAlbAbono As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents chkEsAbono As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents nbxImporteUd As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblImporteUD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxPorcentajeLogistica As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblPorcentajeLogistica As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraAbonoDistrib As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblSuNAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtSuNAlbaran As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents FrmDatosAnexoDAA As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents TxtUsuarioAnexo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblUsuarioAnexo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtNAnexo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblNAexo As Cyrinex.Expertis.Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms

    Public WithEvents TabAlbaranes As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents LblCentroCoste As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbCentroCoste As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents TabPagePicLineas As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicDatosEconomicos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicSeguimiento As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Public WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents LblProveedorServicios As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblTelefono As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblResponsable As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbResponsable As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents LblEstadoCab As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtEstadoCab As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents TxtTelefono As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblFax As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtFax As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblTipoAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvTipoAlbaran As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvProveedorServicios As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ULblProveedorServicios As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents PnlTotales As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents LblImporteTotal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbImporteTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox

    ''' <summary>
    ''' Created with the form and kept Protected, so subclasses share this one instance instead of
    ''' building their own.
    ''' </summary>
    Protected MDatArt As New Cyrinex.Expertis.Business.Negocio.AlbaranVentaLinea.DataBuscarArt
    ''' <summary>
    ''' Starts False for every new form instance.
    ''' </summary>
    Protected MBlnBtnDerecho As Boolean = False

#End Region

    ''' <summary>
    ''' InitializeComponent must run before the dialogs are set up, because each DataSource takes
    ''' the value GridLineaAlbaran holds at that moment; assigning earlier would bind the dialogs to
    ''' a grid that does not exist yet.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' The lot dialog reads two quantities from each grid row, QInterna and QInterna2, and
        ' treats the movement as an outgoing one.
        MLotes = New LoteStockableUserDialog
        MLotes.Text = "ALBARAN DE VENTA"
        MLotes.ClaseMovimiento = ClaseMovimiento.Salida
        MLotes.DataSource = GridLineaAlbaran
        MLotes.DataSchema.Cantidad = "QInterna"
        MLotes.DataSchema.Cantidad2 = "QInterna2"

        ' The serial dialog reads only QInterna, so unlike lots it tracks no second quantity.
        MSeries = New NSerieStockableUserDialog
        MSeries.Text = "ALBARAN DE VENTA"
        MSeries.ClaseMovimiento = ClaseMovimiento.Salida
        MSeries.DataSource = GridLineaAlbaran
        MSeries.DataSchema.Cantidad = "QInterna"
        ' Rows get a selection column, and new selections start in state "4".
        MSeries.UsarColumnaSeleccion = True
        MSeries.ValorPorDefectoSeleccionEstado = "4"
        ' Only serial numbers whose Disponible flag is True are offered for picking.
        MSeries.Filtro.Add(New Cyrinex.Expertis.Engine.BooleanFilterItem("Disponible", True))
        MSeries.ModoRecuentoSalidas = ModoRecuentoSalidas.Normal
    End Sub

    ''' <summary>
    ''' Components are released only when disposing is True, which means the call came from Dispose
    ''' and not from a finalizer. The Nothing check covers a form that has no designer components.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base class is always called, whatever the value of disposing, so the form's own
        ' resources are released too.
        MyBase.Dispose(disposing)
    End Sub

End Class
