' Prepares the sales delivery-note maintenance form when it loads and supplies its default line
' values and header actions. The Load handler runs a fixed chain of steps. LoadERPData reads
' application parameters into form-level flags and type codes, and the toolbar, grid-action and
' enum steps then branch on those flags. It then handles an optional record jump from form
' parameters and sets the exchange-rate number formats. LoadGridDefaultValues builds new-line
' defaults from the header controls and the current row. The optimal-price and transport actions
' work on CurrentRow through modal dialogs.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Query
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.FI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Application.ERP.Formularios
Imports Janus.Windows.GridEX.EditControls
Imports Cyrinex.Expertis.Application.BO
Imports Cyrinex.Expertis.Engine.DM.IO
Imports Cyrinex.Expertis.Application.Runtime
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI.Utils
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Bodega

Partial Public Class MntoAlbaranVenta
    Inherits Engine.UI.SimpleMnto

    ''' <summary>
    ''' AdvOfertaComercial and AdvSearchDireccionFactura are created in LoadAdvancedSearchSettings,
    ''' which sets only their entity names; WithEvents lets class handlers attach to them with
    ''' Handles.
    ''' </summary>
    Protected WithEvents AdvOfertaComercial As AdvancedSearch
    Protected WithEvents AdvSearchDireccion As AdvancedSearch
    Protected WithEvents AdvSearchDireccionFactura As AdvancedSearch

    ''' <summary>
    ''' The DesignMode guard keeps parameter reads and server tasks from running when the designer
    ''' raises Load.
    ''' </summary>
    Protected Overridable Sub MntoAlbaranVenta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
  
      If Not DesignMode Then
        ' These header controls go into the inherited NoEditableControls list before any data is
        ' loaded.
        NoEditableControls.Add(Me.CntNAlbaran)
        NoEditableControls.Add(Me.chkEsAbono)
        NoEditableControls.Add(Me.AdvIDClienteDistribuidor)
        NoEditableControls.Add(Me.AdvIDAlbaranAbono)

        ' LoadERPData must run first, because the toolbar, grid-action and enum steps below branch
        ' on MBlnExpertisSAAS, MBlnGestionBodega and mblnGestionInventarioPermanente. If those
        ' steps ran earlier, they would see the flags' default False.
        LoadERPData()

        LoadToolbarActions()
        LoadGridActions()
        LoadEnums()
        LoadAdvancedSearchSettings()
        LoadFormParams()
        LoadDecimalesControlesCambio()
      End If
    End Sub

    Private Sub LoadERPData()
      'Leemos de la tabla General si se ha instalado expertisgalquiler
      Dim oParam As Parametro
      ' One Parametro instance supplies every setting read in this method.
      oParam = New Parametro
      MBlnGestionAlquileres = oParam.AplicacionGestionAlquiler
      MBlnCAnalitica = oParam.CAnaliticPredet
      ' The rental flag shows or hides the work search and its label, and LoadGridDefaultValues
      ' also uses it to decide the IDObra and NObra line defaults.
      AdvObra.Visible = MBlnGestionAlquileres
      lblObra.Visible = MBlnGestionAlquileres

      ' These delivery-note type codes are kept for later comparisons, such as the Consumo check
      ' that picks the line warehouse in LoadGridDefaultValues.
      MUdtTipoAlbaran.Normal = oParam.TipoAlbaranPorDefecto
      MUdtTipoAlbaran.Servicio = oParam.TipoAlbaranServiciosPorDefecto

      MUdtTipoAlbaran.Deposito = oParam.TipoAlbaranDeDeposito
      MUdtTipoAlbaran.Consumo = oParam.TipoAlbaranDeConsumo
      MUdtTipoAlbaran.RetornoAlquiler = oParam.TipoAlbaranRetornoAlquiler

      mblnActualizaStockAuto = oParam.ActAutomaticaAlbVenta
      MBlnExpertisSAAS = oParam.ExpertisSAAS

      ' In SaaS mode the DAA annex frame is hidden, and LoadToolbarActions drops the matching DAA
      ' and address-creation actions under the same flag.
      If Me.MBlnExpertisSAAS Then
        Me.FrmDatosAnexoDAA.Visible = False
      End If

      Me.DatosMonedasAB()

      ' Obtener el operario asociado al usuario
      mOperarioUsuario = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Operario.ObtenerIDOperarioUsuario, New Object())

      ' Doble Unidad
      Me.mblnStkDobleUnidad = oParam.GestionDobleUnidad
      MBlnGestionBodega = oParam.GestionBodegas
      MBlnSeguimiento = oParam.BodegaSeguimiento
      ' SettingDobleUnidad must come after mblnStkDobleUnidad is read, since it sets the QInterna2
      ' column's visibility from that flag.
      SettingDobleUnidad()

      mblnContabilidadMultiple = oParam.ContabilidadMultiple
      mblnGestionInventarioPermanente = oParam.GestionInventarioPermanente

      ' The Contabilizado column is shown only with permanent inventory, and LoadEnums fills its
      ' value list under the same condition.
      Me.GridLineaAlbaran.Columns("Contabilizado").Visible = mblnGestionInventarioPermanente

      ' The default line type fetched here is used as the IDTipoLinea default in both branches of
      ' LoadGridDefaultValues.
      MStrTipoLineaDef = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf TipoLinea.TipoLineaPorDefecto, Nothing)

    End Sub

    Private Sub SettingDobleUnidad()
      ' Layouts without QInterna2 are skipped. Otherwise the column is placed right after
      ' QInterna, so QInterna at position 5 puts QInterna2 at 6.
      If Me.GridLineaAlbaran.Columns.Contains("QInterna2") Then
        Me.GridLineaAlbaran.Columns("QInterna2").Visible = mblnStkDobleUnidad
        Me.GridLineaAlbaran.Columns("QInterna2").Position = Me.GridLineaAlbaran.Columns("QInterna").Position + 1
      End If
    End Sub

    ''' <summary>
    ''' New grid lines get zero quantities, prices and discounts, with Factor and UdValoracion set
    ''' to 1. Header-dependent defaults are read from the controls' current values, so this must be
    ''' called once the header is filled.
    ''' </summary>
    Private Sub LoadGridDefaultValues()
      With GridLineaAlbaran
        .Columns("Regalo").DefaultValue = False
        .Columns("QServida").DefaultValue = 0
        .Columns("Factor").DefaultValue = 1
        .Columns("QInterna").DefaultValue = 0
        ' Doble Unidad
        If mblnStkDobleUnidad AndAlso .Columns.Contains("QInterna2") Then
          .Columns("QInterna2").DefaultValue = 0
        End If
        .Columns("Precio").DefaultValue = 0
        .Columns("Importe").DefaultValue = 0
        .Columns("Dto1").DefaultValue = 0
        .Columns("Dto2").DefaultValue = 0
        .Columns("Dto3").DefaultValue = 0
        .Columns("UdValoracion").DefaultValue = 1
        .Columns("IDLineaPadre").DefaultValue = DBNull.Value
        .Columns("EstadoStock").DefaultValue = 0
        .Columns("EstadoFactura").DefaultValue = 0
        .Columns("IDLineaPadre").DefaultValue = DBNull.Value
        .Columns("TipoLineaAlbaran").DefaultValue = 0
        .Columns("QServidaUd").DefaultValue = 0
        .Columns("QEtiContenedor").DefaultValue = 0
        .Columns("QEtiEmbalaje").DefaultValue = 0
        .Columns("IDFormaPago").DefaultValue = Me.AdvFormaPago.Text
        .Columns("Dto").DefaultValue = Me.NtbDtoAlbaran.Value

        If Not AdvCondicionPago.SelectedRow Is Nothing AndAlso _
                Nz(AdvCondicionPago.SelectedRow("DtoProntoPago"), 0) <> 0 Then
          .Columns("DtoProntoPago").DefaultValue = Me.AdvCondicionPago.SelectedRow.Item("DtoProntoPago")
        Else
          .Columns("DtoProntoPago").DefaultValue = 0
        End If

        ' These three defaults are assigned only when the header value is non-empty; otherwise the
        ' default set by an earlier call is left in place.
        If (Length(AdvCondicionPago.Text) > 0) Then .Columns("IDCondicionPago").DefaultValue = AdvCondicionPago.Text
        If (Length(AdvDirecFra.Value) > 0) Then .Columns("IDDireccionFra").DefaultValue = AdvDirecFra.Value
        If (Length(CmbCentroGestion.Value) > 0) Then .Columns("IdCentroGestion").DefaultValue = CmbCentroGestion.Value

        ' Reading Item on a Deleted DataRow throws, so deleted rows fall to the fallback branch.
        If Not Me.CurrentRow Is Nothing AndAlso _
            Me.CurrentRow.RowState <> DataRowState.Deleted Then
          .Columns("Facturable").DefaultValue = Me.CurrentRow.Item("Facturable")
          .Columns("IDTipoLinea").DefaultValue = MStrTipoLineaDef
          ' Consumption delivery notes take their line warehouse from IDAlmacenDeposito, and every
          ' other type uses IDAlmacen. The Length check avoids comparing a null type.
          If Length(Me.CurrentRow.Item("IDTipoAlbaran")) > 0 AndAlso _
             Me.CurrentRow.Item("IDTipoAlbaran") = MUdtTipoAlbaran.Consumo Then
            .Columns("IDAlmacen").DefaultValue = Me.CurrentRow.Item("IDAlmacenDeposito")
          Else
            .Columns("IDAlmacen").DefaultValue = Me.CurrentRow.Item("IDAlmacen")
          End If
          .Columns("PedidoCliente").DefaultValue = Me.CurrentRow.Item("PedidoCliente")
        Else
          .Columns("Facturable").DefaultValue = True
          .Columns("IDTipoLinea").DefaultValue = MStrTipoLineaDef
        End If
        .Columns("FechaAlquiler").DefaultValue = ClbFechaAlbaran.Value
        If (Length(CmbCentroGestion.Value) > 0) Then .Columns("IdCentroGestion").DefaultValue = CmbCentroGestion.Value
        ' When the header has a work, lines inherit it and NObra becomes read-only with no button.
        ' Without one, NObra is editable with an ellipsis for choosing it per line.
        If Me.MBlnGestionAlquileres Then
          If Length(Me.AdvObra.Value) > 0 Then
            .Columns("IDObra").DefaultValue = Me.AdvObra.Value
            .Columns("NObra").DefaultValue = Me.AdvObra.Text
            .Columns("NObra").EditType = EditType.NoEdit
            .Columns("NObra").ButtonStyle = ButtonStyle.NoButton
          Else
            .Columns("IDObra").DefaultValue = DBNull.Value
            .Columns("NObra").DefaultValue = DBNull.Value
            .Columns("NObra").EditType = EditType.TextBox
            .Columns("NObra").ButtonStyle = ButtonStyle.Ellipsis
          End If
        End If
      End With
    End Sub
    ''' <summary>
    ''' Both labels show the Texto of the currency info returned for currencies A and B; Nothing is
    ''' passed as the task argument.
    ''' </summary>
    Private Sub DatosMonedasAB()
      Me.ULblDescMonedaA.Text = ExpertisApp.ExecuteTask(Of DateTime, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing).Texto
      Me.ULblDescMonedaB.Text = ExpertisApp.ExecuteTask(Of DateTime, MonedaInfo)(AddressOf Moneda.MonedaB, Nothing).Texto

    End Sub


    ''' <summary>
    ''' Toolbar entries are grouped by separators. SaaS mode omits address creation, optimal price,
    ''' transport data and the DAA actions. Permanent inventory adds the post/unpost pair, and the
    ''' distributor credit-note actions are added in every case.
    ''' </summary>
    Protected Overridable Sub LoadToolbarActions()

      With FormActions
        Me.AddSeparator()
        .Add("Dirección de Envio", _
             AddressOf BusquedaDireccion, ExpertisApp.GetIcon("find_again.ico"))
        'EXISAAS
        If Not MBlnExpertisSAAS Then
          .Add("Nueva Dirección de Envío", _
               AddressOf NuevaDireccionEnvio)
        End If

        Me.AddSeparator()
        .Add("Dirección de Facturación", _
             AddressOf BusquedaDireccionFactura, ExpertisApp.GetIcon("find_again.ico"))
        If Not MBlnExpertisSAAS Then
          .Add("Nueva Dirección de Facturación", _
               AddressOf NuevaDireccionFactura)
        End If

        Me.AddSeparator()
        If Not MBlnExpertisSAAS Then
          .Add("Calcular Precio Optimo", _
                AddressOf AccionPrecioOptimo, ExpertisApp.GetIcon("calculator.ico"))
        End If
        Me.AddSeparator()
        If Not MBlnExpertisSAAS Then .Add("Añadir Datos Transporte", New ActionProcedure(AddressOf AccionDatosTransporte))
        Me.AddSeparator()

        .Add("Imprimir Etiquetas", _
            New ActionProcedure(AddressOf AccionImprimirEtiquetas), ExpertisApp.GetIcon("printer.ico"))
        .Add("Imprimir Documentación", _
        New ActionProcedure(AddressOf AccionImprimirDocumentacion), ExpertisApp.GetIcon("printer.ico"))
        If Not MBlnExpertisSAAS Then
          Me.AddSeparator()
          .Add("Generar DAA relacionado", _
          New ActionProcedure(AddressOf AccionGenerarDAA))
          .Add("Añadir transporte propio", _
          New ActionProcedure(AddressOf AccionTransportePropio))
          .Add("Generar Anexo DAA", _
          New ActionProcedure(AddressOf AccionGenerarAnexoDAA))
        End If
        ' The document-level posting actions exist only when permanent inventory is on, matching
        ' the Contabilizado column.
        If Me.mblnGestionInventarioPermanente Then
          Me.AddSeparator()
          Me.FormActions.Add(cnCONTABILIZAR, _
                New ActionProcedure(AddressOf AccionContabilizarLineasAlbaran))
          Me.FormActions.Add(cnDESCONTABILIZAR, _
                New ActionProcedure(AddressOf AccionDescontabilizarLineasAlbaran))
        End If
        Me.AddSeparator()
        .Add(cnABONO_DISTRIBUIDOR, New ActionProcedure(AddressOf AccionGenerarAbonoDistribuidor))
        .Add(cnVER_ABONO_DISTRIBUIDOR, New ActionProcedure(AddressOf AccionAbrirAbonoDistribuidor))

      End With
    End Sub

    ''' <summary>
    ''' These are row actions on the line grid; the traceability and per-line posting actions depend
    ''' on the flags set in LoadERPData.
    ''' </summary>
    Private Sub LoadGridActions()
      With Me.GridLineaAlbaran
        .Actions.Add(cnABRIRARTICULO, New ActionProcedure(AddressOf CargarMantenimientoArticulo), ExpertisApp.GetIcon("xArticulos.ico"))
        .Actions.Add(cnABRIRPEDIDOVENTA, New ActionProcedure(AddressOf CargarMantenimientoPedidoVenta), ExpertisApp.GetIcon("xPedidosVenta.ico"))
        .Actions.Add(cnABRIROBRA, New ActionProcedure(AddressOf CargarMantenimientoObra), ExpertisApp.GetIcon("xProyectos.ico"))
        .Actions.Add(cnABRIRPROMOCION, New ActionProcedure(AddressOf CargarMantenimientoPromociones), ExpertisApp.GetIcon("xPromocionesTarifa.ico"))

        If Me.MBlnGestionBodega Then
          .AddSeparator()
          .Actions.Add("Abrir Trazabilidad", New ActionProcedure(AddressOf AccionAbrirConsTraza), ExpertisApp.GetIcon("xConsultaMovim.ico"))
        End If
        If Me.mblnGestionInventarioPermanente Then
          .AddSeparator()
          .Actions.Add(cnCONTABILIZAR_LINEA, _
                New ActionProcedure(AddressOf AccionContabilizarLineaAlbaran), _
                ExpertisApp.GetIcon("xConta.ico"))
          .Actions.Add(cnDESCONTABILIZAR_LINEA, _
                New ActionProcedure(AddressOf AccionDescontabilizarLineaAlbaran), _
                ExpertisApp.GetIcon("xConta.ico"))
        End If
      End With
    End Sub

    ''' <summary>
    ''' EstadoFactura and EstadoStock always get value lists, and Contabilizado gets one only with
    ''' permanent inventory.
    ''' </summary>
    Private Sub LoadEnums()
      EnumData.PopulateValueList("enumavlEstadoFactura", Me.GridLineaAlbaran.Columns("EstadoFactura"))
      EnumData.PopulateValueList("enumavlEstadoStock", Me.GridLineaAlbaran.Columns("EstadoStock"))
      If mblnGestionInventarioPermanente Then _
        EnumData.PopulateValueList("enumContabilizado", Me.GridLineaAlbaran.Columns("Contabilizado"))

      'Cargar grid Empresa DAA
      Dim rdtCliente As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Cliente.ObtenerXDataBase, New Object)
      ' The client table is fetched once and bound to both the DAA company and transport-note
      ' company dropdowns.
      Me.FwiEmpresaDAA.DropDownList.SetDataBinding(rdtCliente, String.Empty)
      Me.FwiEmpresaNotaTransporte.DropDownList.SetDataBinding(rdtCliente, String.Empty)

    End Sub

    Private Sub LoadAdvancedSearchSettings()
      Me.AdvOfertaComercial = New AdvancedSearch
      Me.AdvOfertaComercial.EntityName = "OfertaComercialDetalle"

      Me.AdvSearchDireccionFactura = New AdvancedSearch
      Me.AdvSearchDireccionFactura.EntityName = "ClienteDireccion"
    End Sub

    Private Sub LoadFormParams()
      '-------Obtenemos el parametro IdAlabran si lo hubiera(Llamada de Conduce)----------
      Dim htParams As Hashtable = CType(Me.Params, Hashtable)
      ' CType fails on a Params object that is not a Hashtable; a Nothing Params skips the jump.
      If Not htParams Is Nothing Then
        ' A non-empty IdAlbaran entry makes the form seek the delivery note with that IDAlbaran.
        If Length(htParams("IdAlbaran")) > 0 Then
          Me.GotoRecord(DataProviderActions.Seek, New FilterItem("IDAlbaran", FilterOperator.Equal, htParams("IdAlbaran")), Me.CurrentData)
        End If
      End If
    End Sub

    Private Sub CargarMantenimientoArticulo()
      ' The article form opens only when the current line has an IDArticulo, filtered to that
      ' article.
      If Length(Me.GridLineaAlbaran.GetValue("IDArticulo")) > 0 Then
        ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", FilterOperator.Equal, Me.GridLineaAlbaran.GetValue("IDArticulo")), Nothing, Nothing)
      End If
    End Sub

    Private Sub LoadDecimalesControlesCambio()
      ' This format gives thousand separators, at least one integer digit and up to eight decimals
      ' without trailing zeros, so 1234.5 shows as 1,234.5 and 0.123456789 as 0.12345679.
      Dim StrNumerico As String = "#,##0.########"
      NtbCambioA.FormatString = strNumerico
      NtbCambioB.FormatString = strNumerico
    End Sub

#Region " Funciones auxiliares "

    ''' <summary>
    ''' This works only on a saved note, one with an IDAlbaran. The dialog starts at the note's
    ''' date, and on OK PrecioOptimo runs for that note and the chosen date.
    ''' </summary>
    Private Sub AccionPrecioOptimo()
      If Not CurrentRow Is Nothing AndAlso Length(CurrentRow.Item("IDAlbaran")) > 0 Then
        Dim frm As New CommonClasses.frmFechaCalcPrecioOptimo
        frm.Fecha = CDate(CurrentRow.Item("FechaAlbaran"))
        If frm.ShowDialog() = DialogResult.OK Then
          Cursor = Cursors.WaitCursor
          Dim numAlbaran As Integer = CInt(CurrentRow.Item("IDAlbaran"))
          Dim dataPrecio As New AlbaranVentaCabecera.DataPrecioOptimo(numAlbaran, frm.Fecha)
          ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.AlbaranVentaCabecera.DataPrecioOptimo)(AddressOf AlbaranVentaCabecera.PrecioOptimo, dataPrecio)
          ' The header is refreshed from the data source and the lines are requeried, so both show
          ' the prices recalculated on the server.
          GotoRecord(DataProviderActions.Refresh, New FilterItem("IDAlbaran", FilterOperator.Equal, CurrentRow.Item("IDAlbaran")), Nothing)
          GridLineaAlbaran.ReQuery()
          Cursor = Cursors.Default
        End If
      End If

    End Sub


    ''' <summary>
    ''' The current header row is handed to the modal transport dialog; the dialog result is not
    ''' checked here.
    ''' </summary>
    Public Overridable Sub AccionDatosTransporte()
      If Not CurrentRow Is Nothing Then
        Dim frm As New CommonClasses.frmdatostransporte()
        frm.SetData(CurrentRow)
        frm.ShowDialog()

      End If
    End Sub
#End Region
  
  End Class
