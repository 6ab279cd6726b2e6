' Provides the print, document and navigation actions of the sales delivery note maintenance form,
' all working from the loaded record (CurrentRow, mainly its IDAlbaran) and the selected line of
' GridLineaAlbaran. The print actions show a dialog first and only afterwards read the flags and
' report names held in FuncionesEtiqueta.MUDTDocumentos, so what gets printed depends on the state
' those flags hold once the dialog closes. Documentation printing also merges carrier-note rows by
' customer, shipping method and note number before reporting them. The other actions create or
' open the DAA, number a DAA annex, add own transport through a task, launch a rental order
' through a late-bound object, and open related maintenance forms. Forms opened from a line are
' closed first if already open, then reopened with the new filter.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.CommonLogic
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Delegacion
Imports Cyrinex.Expertis.Business.Tesoreria
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DB
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Imports Cyrinex.Expertis.Engine.Cache

Partial Public Class MntoAlbaranVenta
	Inherits SimpleMnto

#Region " Constantes "

#End Region

#Region " Constantes "

	' OBRAS: Contrato Mantenimiento
	' Acuerdo Publicitarios: Promocion

#End Region


#Region " ACCIONES: Imprimir "
       ''' <summary>
       ''' Prints only the label reports of the loaded note, and only when its packing list exists;
       ''' otherwise it shows an information message instead.
       ''' </summary>
       Private Sub AccionImprimirEtiquetas()

           ' Empty names mean "not selected": a report whose name is never set here is skipped by
           ' the Len checks further down.
           Dim strReport As String = String.Empty
           Dim strReportCajas As String = String.Empty
           Dim dtEtiContenedor As New DataTable
           Dim dtEtiCaja As New DataTable

           'Imprimir Solo Etiqueta
           If RecordsState = RecordsState.DataLoaded Then
               ' A record without IDAlbaran, such as one not yet saved, does nothing.
               If Length(CurrentRow("IDAlbaran")) > 0 Then
                   ' Pending line edits are saved and reloaded first, so the line table handed to
                   ' the dialog matches what the user sees in the grid.
                   If GridLineaAlbaran.DataChanged Then
                       GridLineaAlbaran.Update()
                       GridLineaAlbaran.ReQuery()
                   End If

                   Dim frmResult As New frmImprimirSoloEti
                   frmResult.IDAlbaran = CLng(CurrentRow("IDAlbaran"))
                   frmResult.IDCliente = AdvIDCliente.Text

                   Dim DtGrid As DataTable = New AlbaranVentaLinea().Filter(New FilterItem("IDAlbaran", FilterOperator.Equal, CurrentRow("IDAlbaran")), Nothing, Nothing)
                   frmResult.DtGrid = DtGrid
                   frmResult.ShowDialog()
                   ' The form reloads after the dialog closes, picking up anything the dialog
                   ' changed.
                   Requery.InvokeOnClick()

                   ' Three gates in turn: printing chosen, labels chosen, and then the packing
                   ' list check for this note.
                   If FuncionesEtiqueta.MUDTDocumentos.BlnImprimir Then
                       If FuncionesEtiqueta.MUDTDocumentos.BlnEtiquetas Then

                           If FuncionesEtiqueta.ComprobarPackingList(CInt(CurrentRow("IDAlbaran"))) Then

                               If FuncionesEtiqueta.MUDTDocumentos.BlnContenedor Then
                                   strReport = FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaContenedor.StrInforme
                                   dtEtiContenedor = FuncionesEtiqueta.DataTableEtiContenedor(FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaContenedor.IntPosicion, CurrentRow("IDAlbaran"))
                               End If

                               If FuncionesEtiqueta.MUDTDocumentos.BlnCajas Then
                                   strReportCajas = FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaCaja.StrInforme
                                   dtEtiCaja = FuncionesEtiqueta.DataTableEtiCaja(FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaCaja.IntPosicion, CurrentRow("IDAlbaran"))
                               End If

                               ' When both label types are selected, the box labels open before
                               ' the container labels.
                               If Len(strReportCajas) > 0 Then
                                   Dim Report As New Cyrinex.Expertis.Engine.UI.Report(strReportCajas)
                                   Report.DataSource = dtEtiCaja
                                   ExpertisApp.OpenReport(Report)
                               End If

                               If Len(strReport) > 0 Then
                                   Dim Report As New Cyrinex.Expertis.Engine.UI.Report(strReport)
                                   Report.DataSource = dtEtiContenedor
                                   ExpertisApp.OpenReport(Report)
                               End If
                           Else
                               ExpertisApp.GenerateMessage("No se ha generado el Packing List. Genere el Packing List previamente para sacar las etiquetas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                           End If
                       End If
                   End If
               End If
           End If
       End Sub

       ''' <summary>
       ''' Prints the full document set for the loaded note: labels, carrier note, quality
       ''' certificate and the delivery note itself. The delivery note opens last, with the copy
       ''' count chosen in the dialog.
       ''' </summary>
       Private Sub AccionImprimirDocumentacion()
           If Me.RecordsState = RecordsState.DataLoaded Then

               Dim strReportAV, strReportCertificado, strReportNotaTrans As String
               strReportAV = String.Empty : strReportCertificado = String.Empty : strReportNotaTrans = String.Empty
               Dim strReportEtiCont, strReportEtiCaja As String
               strReportEtiCont = String.Empty : strReportEtiCaja = String.Empty

               Dim dtEtiContenedor As New DataTable
               Dim dtEtiCaja As New DataTable

               Dim frmResult As New frmImprimir
               frmResult.IDAlbaran = CInt(CurrentRow("IDAlbaran"))
               frmResult.IDCliente = AdvIDCliente.Text
               frmResult.AlbaranValorado = ChkAlbaranValorado.Checked
               frmResult.CertificadoCalidad = ChkCertificadoCalidad.Checked

               Dim DtGrid As DataTable = New AlbaranVentaLinea().Filter(New FilterItem("IDAlbaran", FilterOperator.Equal, CurrentRow("IDAlbaran")), Nothing, Nothing)
               frmResult.DtGrid = DtGrid
               ' The note's stored copy count seeds the dialog; the value read back from the
               ' dialog later sets the copies of the delivery note report.
               frmResult.NumeroCopias = CInt(CurrentRow("NumeroCopiasAlbaranes"))
               frmResult.ShowDialog()
               Requery.InvokeOnClick()
               'Carga Nombre del Report
               If FuncionesEtiqueta.MUDTDocumentos.BlnImprimir Then
                   ' Chooses between valued and non-valued layout. The checkbox and the parameter
                   ' combine like an XOR. Checked with BlnAlbaranValorado True gives "AV", and
                   ' checked with False gives "AVNOVAL". Unchecked inverts it, so True gives
                   ' "AVNOVAL".
                   If ChkAlbaranValorado.Checked Then
                       'Según parametrización Albarán Avalorado o no.
                       strReportAV = IIf(FuncionesEtiqueta.MUDTDocumentos.BlnAlbaranValorado, "AV", "AVNOVAL")
                   Else
                       'todo lo inverso
                       strReportAV = IIf(FuncionesEtiqueta.MUDTDocumentos.BlnAlbaranValorado, "AVNOVAL", "AV")
                   End If
                   ' Certificate and carrier note use fixed report codes. An empty string leaves
                   ' them out.
                   If FuncionesEtiqueta.MUDTDocumentos.BlnCertificadoCalidad Then strReportCertificado = "CTFDOCAL"
                   If FuncionesEtiqueta.MUDTDocumentos.BlnNotaTransportista Then strReportNotaTrans = "NOTATRANS"
                   'Informes de Etiquetas
                   If FuncionesEtiqueta.MUDTDocumentos.BlnEtiquetas Then

                       If FuncionesEtiqueta.MUDTDocumentos.BlnContenedor Then
                           strReportEtiCont = FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaContenedor.StrInforme
                           dtEtiContenedor = FuncionesEtiqueta.DataTableEtiContenedor(FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaContenedor.IntPosicion, CurrentRow("IDAlbaran"))
                       End If

                       If FuncionesEtiqueta.MUDTDocumentos.BlnCajas Then
                           strReportEtiCaja = FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaCaja.StrInforme
                           dtEtiCaja = FuncionesEtiqueta.DataTableEtiCaja(FuncionesEtiqueta.MUDTDocumentos.UdtEtiquetaCaja.IntPosicion, CurrentRow("IDAlbaran"))
                       End If
                   End If

                   ' Wrapper for the delivery note data. It is built from the form's entity name
                   ' and filled just before the final report opens.
                   Dim rptAux As New ReportAuxiliarTable(EntityName)

                   ' Inside this branch strReportAV always holds "AV" or "AVNOVAL", so this check
                   ' passes whenever it is reached. Reports open in this order: box labels,
                   ' container labels, carrier note, certificate, delivery note.
                   If Len(strReportAV) > 0 Then
                       If Len(strReportEtiCaja) > 0 Then
                           Dim Report As New Cyrinex.Expertis.Engine.UI.Report(strReportEtiCaja)
                           Report.DataSource = dtEtiCaja
                           ExpertisApp.OpenReport(Report)
                       End If
                       If Len(strReportEtiCont) > 0 Then
                           Dim Report As New Cyrinex.Expertis.Engine.UI.Report(strReportEtiCont)
                           Report.DataSource = dtEtiContenedor
                           ExpertisApp.OpenReport(Report)
                       End If

                       If Len(strReportNotaTrans) > 0 Then
                           'Nota Transportista
                           Dim dtNota As DataTable = New BE.DataEngine().Filter("vRptNotaTransportistaAgrupada", _
                                                                    New FilterItem("IDAlbaran", FilterOperator.Equal, CurrentRow("IDAlbaran"), FilterType.Numeric), Nothing, Nothing, False, False)
                           ' Rows that share customer, shipping method and carrier note number
                           ' collapse into one output row. Rows missing a shipping method or note
                           ' number are copied unchanged.
                           If Not dtNota Is Nothing AndAlso dtNota.Rows.Count > 0 Then

                               'Agrupar albaranes con el mismo Cliente, formaEnvio y NotaTransportista (Para componer el MAWB, la fecha transp, el nº de bultos y el peso)
                               Dim dtrAlbNota As DataRow
                               ' dtAuxNota starts as an empty copy of dtNota's columns, and the
                               ' grouped rows are built there.
                               Dim dtAuxNota As DataTable = dtNota.Clone()
                               Dim CampoSuma As DataColumn
                               Dim drNota As DataRow
                               Dim blnYaEstavaEnLaTabla As Boolean

                               ' Each source row either opens a new group row in dtAuxNota or
                               ' updates the one that already matches its key.
                               For Each dtrAlbNota In dtNota.Select
                                   If Length(dtrAlbNota("IDFormaEnvio")) > 0 AndAlso Length(dtrAlbNota("NotaTransportista")) > 0 Then

                                       blnYaEstavaEnLaTabla = False
                                       ' Looks up an existing group. IDCliente and IDFormaEnvio
                                       ' are quoted in the expression; NotaTransportista is
                                       ' inserted as written.
                                       Dim drsAuxFiltro() As DataRow = dtAuxNota.Select("IDCliente='" & dtrAlbNota("IDCliente") & "' AND IDFormaEnvio='" & dtrAlbNota("IDFormaEnvio") & "' AND NotaTransportista=" & dtrAlbNota("NotaTransportista"))

                                       ' Every write below goes to drNota, the row of the
                                       ' group.
                                       If drsAuxFiltro.Length = 0 Then
                                           blnYaEstavaEnLaTabla = False
                                           drNota = dtAuxNota.NewRow
                                           ' The new row is added while still empty. Its key
                                           ' columns are filled later in this same iteration, so
                                           ' the next lookup already finds the complete row.
                                           dtAuxNota.Rows.Add(drNota)
                                       Else
                                           blnYaEstavaEnLaTabla = True
                                           drNota = drsAuxFiltro(0)
                                       End If

                                       ' totcajas and PesoBrutoTotal are summed, so groups of 3
                                       ' and 5 boxes give 8. The other columns take the latest
                                       ' row's value. The four range columns are left to the logic
                                       ' below.
                                       For Each CampoSuma In dtNota.Columns
                                           If CampoSuma.ColumnName = "totcajas" OrElse CampoSuma.ColumnName = "PesoBrutoTotal" Then
                                               If blnYaEstavaEnLaTabla Then
                                                   drNota(CampoSuma.ColumnName) += dtrAlbNota(CampoSuma.ColumnName)
                                               Else
                                                   drNota(CampoSuma.ColumnName) = dtrAlbNota(CampoSuma.ColumnName)
                                               End If
                                           Else
                                               If CampoSuma.ColumnName <> "IDAlbaranDesde" AndAlso CampoSuma.ColumnName <> "IDAlbaranHasta" AndAlso CampoSuma.ColumnName <> "FechaDesde" AndAlso CampoSuma.ColumnName <> "FechaHasta" Then
                                                   drNota(CampoSuma.ColumnName) = dtrAlbNota(CampoSuma.ColumnName)
                                               End If
                                           End If
                                       Next

                                       ' A new group row has null range columns, so the first note
                                       ' fills them. Later notes only widen the range.
                                       If drNota.IsNull("IDAlbaranDesde") Then drNota("IDAlbaranDesde") = dtrAlbNota("IDAlbaran")
                                       If drNota.IsNull("IDAlbaranHasta") Then drNota("IDAlbaranHasta") = dtrAlbNota("IDAlbaran")
                                       If drNota.IsNull("FechaDesde") Then drNota("FechaDesde") = dtrAlbNota("FechaAlbaran")
                                       If drNota.IsNull("FechaHasta") Then drNota("FechaHasta") = dtrAlbNota("FechaAlbaran")

                                       ' Widens the ranges. Notes 120 then 115 in one group give
                                       ' IDAlbaranDesde 115 and IDAlbaranHasta 120; dates work the
                                       ' same way with FechaAlbaran.
                                       If drNota("IDAlbaranDesde") > dtrAlbNota("IDAlbaran") Then drNota("IDAlbaranDesde") = dtrAlbNota("IDAlbaran")
                                       If drNota("IDAlbaranHasta") < dtrAlbNota("IDAlbaran") Then drNota("IDAlbaranHasta") = dtrAlbNota("IDAlbaran")
                                       If drNota("FechaDesde") > dtrAlbNota("FechaAlbaran") Then drNota("FechaDesde") = dtrAlbNota("FechaAlbaran")
                                       If drNota("FechaHasta") < dtrAlbNota("FechaAlbaran") Then drNota("FechaHasta") = dtrAlbNota("FechaAlbaran")

                                   Else
                                       ' Rows without shipping method or note number are imported
                                       ' as they are and never merged.
                                       dtAuxNota.ImportRow(dtrAlbNota)
                                   End If
                               Next

                               ' The grouped table itself is the report's data source. No filter
                               ' is added.
                               Dim Report As New Cyrinex.Expertis.Engine.UI.Report(strReportNotaTrans)
                               Report.DataSource = dtAuxNota
                               ExpertisApp.OpenReport(Report)
                           End If
                       End If

                       ' Unlike the other reports, the certificate is driven by an IDAlbaran
                       ' filter, not by a data source.
                       If Len(strReportCertificado) > 0 Then
                           'Los Informes no dependientes del idioma van a parte!!
                           Dim Report As New Cyrinex.Expertis.Engine.UI.Report(strReportCertificado)
                           Report.Filter.Add(New FilterItem("IDAlbaran", FilterOperator.Equal, CurrentRow("IDAlbaran"), FilterType.Numeric))
                           ExpertisApp.OpenReport(Report)
                       End If

                       Dim rpt As New Cyrinex.Expertis.Engine.UI.Report(strReportAV)
                       ' Compatibilidad con los nuevos informes (al definirlos sin delimitadores)
                       rptAux.DataSource = CurrentData()
                       rptAux.Settings.CopiesDefaultvalue = frmResult.NumeroCopias

                       rpt.DataSource = rptAux
                       ExpertisApp.OpenReport(rpt)
                   End If

               End If
           End If
       End Sub

#End Region

#Region "ACCION: Nueva Orden Alquiler"
       ''' <summary>
       ''' Runs only when the note has a work selected and the view returns data for it. The data
       ''' table is passed to a separate rental order component.
       ''' </summary>
       Private Sub AccionNuevaOrden()

           If Length(AdvObra.Value) > 0 Then

               Dim dtDatosOrden As DataTable = New DataEngine().Filter("VCtlCIDatosNuevaOrden", New FilterItem("IdObra", FilterOperator.Equal, AdvObra.Value, FilterType.Numeric), Nothing, Nothing, False, False)


               If dtDatosOrden IsNot Nothing AndAlso dtDatosOrden.Rows.Count > 0 Then

                   Dim objDesktopTicket As Object

                   ' Created by ProgID and called late-bound. The call on the next line compiles
                   ' only because Option Strict is Off.
                   objDesktopTicket = CreateObject("FwAlquiler.AltaOrdenServicio")

                   objDesktopTicket.AccionNuevaOrden(dtDatosOrden)

               End If

           End If

       End Sub

#End Region

#Region "Generar Documento Administrativo de Acompañamiento (DAA)"
       ''' <summary>
       ''' Without a linked DAA, opens the selection dialog to create one from the customer,
       ''' shipping address and note. With a linked DAA, offers to open its maintenance instead.
       ''' </summary>
       Private Sub AccionGenerarDAA()

           'Debemos comprobar si la tabla maestra tiene rellena una referencia a un DAA
           If IsDBNull(CurrentRow("IDDAA")) Then

               'Creamos un DAA relacionado con el Albaran (Seleccionando los datos que nos interesan)
               Dim frmResult As New frmSelectDaa
               frmResult.IDCliente = CurrentRow("IDCliente")
               frmResult.IDDireccionEnvioAV = CurrentRow("IDDireccion")
               frmResult.IDAlbaran = CurrentRow("IDAlbaran")
               frmResult.ShowDialog()
               Requery.InvokeOnClick()
           Else
               'Si están rellenos la tabla maestra, preguntamos si lo quiere ver
               If ExpertisApp.GenerateMessage("Este Albarán ya tiene asociado un DAA existente. " & _
                "¿Desea cargar su mantenimiento?", _
                 MessageBoxButtons.YesNo, _
                 MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                   ' The DAA form is opened filtered by IDDAA as a GUID, unlike the numeric IDs
                   ' used elsewhere.
                   ExpertisApp.OpenForm("BDGDAA", New GuidFilterItem("IDDAA", FilterOperator.Equal, CurrentRow("IDDAA")), Nothing, Nothing)
               End If

           End If
       End Sub
#End Region

#Region "Metodos que gestionan las acciones de una Tarea"

       ''' <summary>
       ''' Runs the add-own-transport task for this note, then reloads the record by its IDAlbaran
       ''' so the form shows what the task changed.
       ''' </summary>
       Private Sub AccionTransportePropio()
           ExpertisApp.ExecuteTask(Of Integer)(AddressOf AlbaranVentaCabecera.AñadirTransportePropio, CurrentRow("IDAlbaran"))
           RetrieveData(DataProviderActions.RetrieveDataSet, New NumberFilterItem("IDAlbaran", FilterOperator.Equal, Me.CurrentRow("IDAlbaran")), Nothing)
       End Sub

       ''' <summary>
       ''' Assigns an annex number only when the field is empty; otherwise it just reports that one
       ''' exists. The operator description replaces the user field only when it is non-empty. The
       ''' number comes from the counter given by the DAA annex parameter. The fields are set before
       ''' the Ok click, so that click acts on them.
       ''' </summary>
       Private Sub AccionGenerarAnexoDAA()
           If Length(Me.TxtNAnexo.Text) = 0 Then
               Dim txtOperario As String = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Operario.ObtenerDescOperarioUsuario, Nothing)
               If (Length(txtOperario) > 0) Then
                   Me.TxtUsuarioAnexo.Text = txtOperario
               End If
               Me.TxtNAnexo.Text = ExpertisApp.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, New BdgParametro().ContadorAnexoDAA())
               ExpertisApp.GenerateMessage("Generado el Anexo DAA.", MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title())
               Me.Ok.InvokeOnClick()
           Else
               ExpertisApp.GenerateMessage("El albarán seleccionado ya tiene asociado un Anexo DAA.", MessageBoxButtons.OK, MessageBoxIcon.Information)
           End If
       End Sub

#End Region

#Region " Trazabilidad: Acciones "

       ''' <summary>
       ''' Opens traceability for the selected line. The filter uses the line's article and, if the
       ''' line has lots, its first lot.
       ''' </summary>
       Private Sub AccionAbrirConsTraza()

           Dim DtLote As DataTable
           Dim htParams As Hashtable

           If Length(GridLineaAlbaran.GetValue("IDAlbaran")) > 0 Then

               htParams = New Hashtable
               htParams.Add("IDArticulo", GridLineaAlbaran.GetValue("IDArticulo"))

               DtLote = New AlbaranVentaLote().Filter(New FilterItem("IDLineaAlbaran", FilterOperator.Equal, GridLineaAlbaran.GetValue("IDLineaAlbaran")), Nothing, Nothing)
               If Not DtLote Is Nothing AndAlso DtLote.Rows.Count > 0 Then
                   ' Only the first lot row is passed, even when the line has several.
                   htParams.Add("Lote", DtLote.Rows(0).Item("Lote"))
               End If

               AbrirConsultaTrazabilidad(htParams)

           End If

       End Sub

       ''' <summary>
       ''' An open traceability form is closed first, so it always reopens with the new parameters
       ''' instead of keeping its old filter.
       ''' </summary>
       Private Sub AbrirConsultaTrazabilidad(ByVal params As Hashtable)

           If ExpertisApp.IsFormOpen(CN_TRAZABILIDAD) Then
               ExpertisApp.CloseForm(CN_TRAZABILIDAD)
           End If

           ' Abrimos el form, pasando las variables que sirven para filtrar el form
           ExpertisApp.OpenForm(CN_TRAZABILIDAD, Nothing, params, Nothing)

       End Sub

#End Region

#Region "Mnto de Linea-Origen Pedido"

       ''' <summary>
       ''' Opens the sales order of the selected line, closing any open instance first so the new
       ''' filter applies. Lines without an order do nothing.
       ''' </summary>
       Protected Overridable Sub CargarMantenimientoPedidoVenta()
           With Me.GridLineaAlbaran
               If Length(.GetValue("IdPedido")) > 0 Then
                   If ExpertisApp.IsFormOpen(cnMNTO_PEDIDO) Then
                       ExpertisApp.CloseForm(cnMNTO_PEDIDO)
                   End If
                   ExpertisApp.OpenForm(cnMNTO_PEDIDO, New NumberFilterItem("IdPedido", FilterOperator.Equal, .GetValue("IdPedido")), Nothing, Nothing)
               End If
           End With
       End Sub

#End Region

#Region "Mnto de Linea-Origen Obra"

       ''' <summary>
       ''' The work of the selected line opens in the rental form when MBlnGestionAlquileres is set,
       ''' and in the works form otherwise; either is closed first if already open.
       ''' </summary>
       Protected Overridable Sub CargarMantenimientoObra()
           With Me.GridLineaAlbaran
               If Length(.GetValue("IdObra")) > 0 Then
                   If MBlnGestionAlquileres Then
                       If ExpertisApp.IsFormOpen(cnMNTO_ALQUILER) Then
                           ExpertisApp.CloseForm(cnMNTO_ALQUILER)
                       End If
                       ExpertisApp.OpenForm(cnMNTO_ALQUILER, New NumberFilterItem("IDObra", FilterOperator.Equal, .GetValue("IDObra")), Nothing, Nothing)
                   Else
                       If ExpertisApp.IsFormOpen(cnMNTO_OBRA) Then
                           ExpertisApp.CloseForm(cnMNTO_OBRA)
                       End If
                       ExpertisApp.OpenForm(cnMNTO_OBRA, New NumberFilterItem("IDObra", FilterOperator.Equal, .GetValue("IDObra")), Nothing, Nothing)
                   End If
               End If
           End With
       End Sub

#End Region

#Region "Mnto de Linea-Origen Promocion"

       ''' <summary>
       ''' Opens the promotion of the selected line filtered by IDPromocion as text. Any open
       ''' instance is closed first.
       ''' </summary>
       Protected Overridable Sub CargarMantenimientoPromociones()
           With Me.GridLineaAlbaran
               If Length(.GetValue("IDPromocion")) > 0 Then
                   If ExpertisApp.IsFormOpen(cnMNTO_PROMO) Then
                       ExpertisApp.CloseForm(cnMNTO_PROMO)
                   End If
                   ExpertisApp.OpenForm(cnMNTO_PROMO, New StringFilterItem("IDPromocion", .GetValue("IDPromocion")), Nothing, Nothing)
               End If
           End With
       End Sub

#End Region

#Region "Buscador de Direcciones"
       ''' <summary>
       ''' Opens the search of the billing address selector.
       ''' </summary>
       Private Sub BusquedaDireccionFactura()
           AdvSearchDireccionFactura.Open()
       End Sub

       ''' <summary>
       ''' Both new-address actions share NuevaDireccion and differ only in the address type they
       ''' pass.
       ''' </summary>
       Private Sub NuevaDireccionEnvio()
           NuevaDireccion(enumcdTipoDireccion.Envio)
       End Sub

       Private Sub NuevaDireccionFactura()
           NuevaDireccion(enumcdTipoDireccion.Facturacion)
       End Sub
#End Region

End Class
