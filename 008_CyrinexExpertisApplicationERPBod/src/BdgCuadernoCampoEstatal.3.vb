' Opens related maintenance programs from the current row of the notebook's detail grids
' (transport, analysis, fertilization, sales), copies a notebook, and handles detail-grid events.
' Every open goes through CargarMantenimiento, which closes an open instance of the target program
' before opening it with a filter or a parameter table. The copy reads the selected header,
' collects options in FrmCopiarCuaderno, and runs the business task CopiaCuaderno. The grid
' handlers narrow advanced-search lookups, edit observation text, and give IDTipoRegistro a fixed
' default per grid. Option Compare Text makes plain string comparisons here, including the Select
' Case on column keys, case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.Runtime.InteropServices.Marshal
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Application.ERP.BodegaAlbaranCompra
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CampoCroquis
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports cr = Cyrinex.Expertis.Business.BodegaCuadernoCampo.BdgCuadernoCampoEstatalCabecera

#Region "Mantenimiento de Cabeceras Cuadernos>"
Partial Public Class BdgCuadernoCampoEstatal
    Inherits Engine.UI.SimpleMnto

#Region "Métodos del mantenimiento"

#Region "Transporte"

    Protected Overridable Sub AbrirArticuloDesdeTransporte()
        ' Concatenating with String.Empty turns an empty cell into "" so that AbrirArticulo's
        ' length guard skips it instead of opening the article program unfiltered.
        AbrirArticulo(GridTransporte.GetValue("IDArticulo") & String.Empty)
    End Sub

#End Region

#Region " Analisis "
    Protected Overridable Sub AbrirFincaTrabajoDesdeAnalisis()
        ' Rows without a finca are skipped here, and AbrirFinca also ignores Guid.Empty, so an
        ' empty or blank finca opens nothing.
        If (Length(GridAnalisisFitosanitarios.GetValue("IDFinca").ToString) > 0) Then
            AbrirFinca(GridAnalisisFitosanitarios.GetValue("IDFinca"))
        End If
    End Sub

    Protected Overridable Sub AbrirAnalisisDesdeAnalisis()
        If (Length(GridAnalisisFitosanitarios.GetValue("IDFinca").ToString) > 0) Then
            ' The analysis program needs both a real finca and a date, so a Guid.Empty finca or a
            ' missing Fecha ends the call with nothing opened.
            If (GridAnalisisFitosanitarios.GetValue("IDFinca").Equals(Guid.Empty) OrElse Length(GridAnalisisFitosanitarios.GetValue("Fecha")) <= 0) Then Exit Sub

            ' The analysis program gets its context as a parameter table keyed "IDFinca" and
            ' "Fecha" rather than as a filter, so no filter is passed to CargarMantenimiento.
            Dim hs As New Hashtable
            hs.Add("IDFinca", GridAnalisisFitosanitarios.GetValue("IDFinca"))
            hs.Add("Fecha", GridAnalisisFitosanitarios.GetValue("Fecha"))
            CargarMantenimiento("BDGAN", Nothing, hs)
        End If
    End Sub

    Protected Overridable Sub AbrirParteAgrupadoDesdeAnalisis()
        If (Length(GridAnalisisFitosanitarios.GetValue("IDParteAgrupado").ToString) > 0) Then
            ' AbrirParteAgrupado opens nothing when it receives Guid.Empty.
            AbrirParteAgrupado(Nz(GridAnalisisFitosanitarios.GetValue("IDParteAgrupado"), 0))
        End If
    End Sub
#End Region

#Region "Fertilizacion"

    Protected Overridable Sub AbrirFincaTrabajoDesdeFertilizacion()
        If (Length(GridFertilizacion.GetValue("IDFinca").ToString) > 0) Then
            AbrirFinca(GridFertilizacion.GetValue("IDFinca"))
        End If
    End Sub
    Protected Overridable Sub AbrirObraDesdeFertilizacion()
        ' Nz turns an empty IDObra into 0, and AbrirObra's "> 0" test then opens nothing. For
        ' example, a row with no obra gives 0 and no form.
        AbrirObra(Nz(GridFertilizacion.GetValue("IDObra"), 0))
    End Sub

    Protected Overridable Sub AbrirArticuloDesdeFertilizacion()
        AbrirArticulo(GridFertilizacion.GetValue("IDArticulo") & String.Empty)
    End Sub

    Protected Overridable Sub AbrirParteAgrupadoDesdeFertilizacion()
        If (Length(GridFertilizacion.GetValue("IDParteAgrupado").ToString) > 0) Then
            AbrirParteAgrupado(Nz(GridFertilizacion.GetValue("IDParteAgrupado"), 0))
        End If
    End Sub

#End Region

#Region "Ventas"
    Protected Overridable Sub AbrirFincaTrabajoDesdeVentas()
        If (Length(GridVentas.GetValue("IDFinca").ToString) > 0) Then
            AbrirFinca(GridVentas.GetValue("IDFinca"))
        End If
    End Sub

    Protected Overridable Sub AbrirArticuloDesdeVentas()
        AbrirArticulo(GridVentas.GetValue("IDArticulo") & String.Empty)
    End Sub

    Protected Overridable Sub AbrirAlbaranVentaDesdeVentas()
        ' An empty IDAlbaran becomes 0, which AbrirAlbaranVenta ignores because it only opens
        ' positive IDs.
        AbrirAlbaranVenta(Nz(GridVentas.GetValue("IDAlbaran"), 0))
    End Sub

    Protected Overridable Sub AbrirFacturaVentaDesdeVentas()
        ' An empty IDFactura becomes 0 in the same way, so no invoice program opens.
        AbrirFacturaVenta(Nz(GridVentas.GetValue("IDFactura"), 0))
    End Sub

    Protected Overridable Sub AbrirClienteDesdeVentas()
        ' Converts an empty client cell to "" so that AbrirCliente's length check rejects it.
        AbrirCliente(GridVentas.GetValue("IDCliente") & String.Empty)
    End Sub

    ''' <summary>
    ''' Only positive numeric IDs open the delivery-note program, filtered by a numeric equality on
    ''' IDAlbaran.
    ''' </summary>
    Protected Overridable Sub AbrirAlbaranVenta(ByVal ID As Long)
        If (ID > 0) Then CargarMantenimiento("MALB", New Engine.FilterItem("IDAlbaran", FilterOperator.Equal, ID, FilterType.Numeric))
    End Sub

    Protected Overridable Sub AbrirFacturaVenta(ByVal ID As Long)
        If (ID > 0) Then CargarMantenimiento("FACTVENTA", New Engine.FilterItem("IDFactura", FilterOperator.Equal, ID, FilterType.Numeric))
    End Sub

    Protected Overridable Sub AbrirCliente(ByVal IDCliente As String)
        If (Length(IDCliente) > 0) Then CargarMantenimiento("MCLIENTE", New Engine.FilterItem("IDCliente", FilterOperator.Equal, IDCliente, FilterType.String))
    End Sub
#End Region

#Region "Comunes"
    ''' <summary>
    ''' The open helpers below share one pattern: each validates its key (non-empty string, positive
    ''' number or non-empty Guid) and then opens a program filtered to that single record.
    ''' </summary>
    Protected Overridable Sub AbrirArticulo(ByVal IDArticulo As String)
        If (Length(IDArticulo) > 0) Then CargarMantenimiento("MARTICULO", New Engine.FilterItem("IDArticulo", FilterOperator.Equal, IDArticulo, FilterType.String))
    End Sub

    Protected Overridable Sub AbrirFinca(ByVal IDFinca As Guid)
        If (Not IDFinca.Equals(Guid.Empty)) Then CargarMantenimiento("MntoFinca", New Engine.FilterItem("IDFinca", FilterOperator.Equal, IDFinca, FilterType.Guid))
    End Sub

    Protected Overridable Sub AbrirObra(ByVal IDObra As Long)
        If (IDObra > 0) Then CargarMantenimiento("OBRAFINCA", New Engine.FilterItem("IDObra", FilterOperator.Equal, IDObra, FilterType.Numeric))
    End Sub

    Protected Overridable Sub AbrirOperario(ByVal IDOperario As String)
        If (Length(IDOperario) > 0) Then CargarMantenimiento("MNTOOPER", New Engine.FilterItem("IDOperario", FilterOperator.Equal, IDOperario, FilterType.String))
    End Sub

    Protected Overridable Sub AbrirCentro(ByVal IDCentro As String)
        If (Length(IDCentro) > 0) Then CargarMantenimiento("MC", New Engine.FilterItem("IDCentro", FilterOperator.Equal, IDCentro, FilterType.String))
    End Sub

    Protected Overridable Sub AbrirParteAgrupado(ByVal IDParteAgrupado As Guid)
        If (Not IDParteAgrupado.Equals(Guid.Empty)) Then CargarMantenimiento("OPARTRA", New Engine.FilterItem("IDParteAgrupado", FilterOperator.Equal, IDParteAgrupado, FilterType.Guid))
    End Sub
#End Region

#Region "Metodo general para cargar mantenimientos"
    ''' <summary>
    ''' Closing an already open instance first means each call opens the program fresh with the
    ''' given filter and parameters. It also leaves at most one instance per program ID opened
    ''' through this path. Both the filter and the parameters are optional and are passed through
    ''' unchanged.
    ''' </summary>
    Public Overridable Sub CargarMantenimiento(ByVal strIDPrograma As String, Optional ByVal ofilter As IFilter = Nothing, Optional ByVal parametros As Hashtable = Nothing)
        If (ExpertisApp.IsFormOpen(strIDPrograma)) Then
            ExpertisApp.CloseForm(strIDPrograma)
        End If

        ExpertisApp.OpenForm(strIDPrograma, ofilter, parametros)
    End Sub
#End Region

#End Region

#Region "Copia de Cuadernos"
    ''' <summary>
    ''' Copies the selected notebook. It fills the copy dialog from the current header row, turns
    ''' the dialog's date range and section checkboxes into a DatosCuadernoCopia, and runs
    ''' cr.CopiaCuaderno as a task. If the task returns a new ID, it offers to navigate to that
    ''' record. Nothing happens when there is no current row or when its IDCuaderno is empty.
    ''' </summary>
    Private Sub AccionCopiaCuaderno()
        If (Not CurrentRow Is Nothing) Then
            If (Length(CurrentRow("IDCuaderno")) > 0) Then

                Dim IDCuaderno As Guid = CurrentRow("IDCuaderno")
                Dim strIDCuaderno As String = IDCuaderno.ToString
                Dim strIDContador As String = CurrentRow("IDContador") & String.Empty
                Dim strIDCuadernoNew As String

                Dim cabecera As cr
                Dim dt As DataTable
                Dim frm As FrmCopiarCuaderno
                Dim datos As cr.DatosCuadernoCopia

                cabecera = New cr
                ' When the row has no counter, a new-record template from the business object
                ' supplies the default IDContador. If the template has no rows, the counter stays
                ' empty and the dialog receives "".
                If (Length(strIDContador) = 0) Then
                    dt = cabecera.AddNewForm()
                    If (Not dt Is Nothing AndAlso dt.Rows.Count > 0) Then
                        strIDContador = dt.Rows(0)("IDContador") & String.Empty
                    End If

                End If

                ' The dialog starts with the source notebook's counter, ID, number and date range.
                ' The user may change the counter and the new notebook ID, and both are read back
                ' after OK.
                frm = New FrmCopiarCuaderno
                frm.IDContador = strIDContador
                frm.IDCuaderno = strIDCuaderno
                frm.NCuaderno = CurrentRow("NCuaderno")
                frm.FechaDesde = CurrentRow("FechaDesde")
                frm.FechaHasta = CurrentRow("FechaHasta")
                frm.ShowDialog()
                ' Only OK continues to the copy. Cancelling skips straight to disposing the
                ' dialog.
                If (frm.DialogResult = Windows.Forms.DialogResult.OK) Then
                    strIDContador = frm.IDContador
                    strIDCuadernoNew = frm.IDCuaderno

                    Me.Cursor = Cursors.WaitCursor

                    ' Each checkbox maps to one Bln flag choosing which section is copied. The
                    ' mapping is not always by name: chkMOD sets BlnCopyPersonas and chkCentros
                    ' sets BlnCopyEquipos. The dates come from the dialog's text boxes as typed.
                    datos = New cr.DatosCuadernoCopia
                    datos.IDCuaderno = strIDCuaderno
                    datos.FechaDesde = frm.txtFechaDesde.Text
                    datos.FechaHasta = frm.txtFechaHasta.Text
                    datos.IDContador = strIDContador
                    datos.BlnCopyDatosGenerales = frm.chkDatosGenerales.Checked
                    datos.BlnCopyInformacionGeneral = frm.chkInformacionGeneral.Checked
                    datos.BlnCopyPersonas = frm.chkMOD.Checked
                    datos.BlnCopyEquipos = frm.chkCentros.Checked
                    datos.BlnCopyAsesores = frm.chkAsesores.Checked
                    datos.BlnCopyFincas = frm.chkFincas.Checked
                    datos.BlnCopyZonas = frm.chkZonas.Checked
                    datos.BlnCopyTratamientosFito = frm.chkFitosanitarios.Checked
                    datos.BlnCopyParcelas = frm.chkParcelas.Checked
                    datos.BlnCopyParcelasAsesoradas = frm.chkParcelasAsesoradas.Checked
                    datos.BlnCopySemillas = frm.chkSemilla.Checked
                    datos.BlnCopyPostcosecha = frm.chkPostcosecha.Checked
                    datos.BlnCopyLocales = frm.chkLocales.Checked
                    datos.BlnCopyTransporte = frm.chkTransporte.Checked
                    datos.BlnCopyAnalisisFito = frm.chkAnalisisFitosanitario.Checked
                    datos.BlnCopyVentas = frm.chkVentas.Checked
                    datos.BlnCopyFertilizacion = frm.chkFertilizacion.Checked

                    datos.IDCuadernoNew = strIDCuadernoNew

                    ' The task result replaces strIDCuadernoNew. A non-empty string is taken as
                    ' the ID of the created notebook, and an empty string means no follow-up
                    ' prompt is shown.
                    strIDCuadernoNew = ExpertisApp.ExecuteTask(Of cr.DatosCuadernoCopia, String)(AddressOf cr.CopiaCuaderno, datos)

                    Me.Cursor = Cursors.Default

                    If (strIDCuadernoNew.Length > 0) Then
                        ' The message text has two | markers, matched by the trailing arguments
                        ' strIDCuadernoNew and vbCrLf. Answering Yes moves the form to the new
                        ' notebook in view mode.
                        If (ExpertisApp.GenerateMessage("El Cuaderno | se ha creado correctamente.|¿Desea visualizar sus datos ahora?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, strIDCuadernoNew, vbCrLf) = Windows.Forms.DialogResult.Yes) Then
                            GotoRecord(DataProviderActions.View, New StringFilterItem("IDCuaderno", strIDCuadernoNew))
                        End If
                    End If
                End If
                ' Runs after both the OK and the cancel paths, so the dialog is disposed either
                ' way.
                frm.Dispose()
            End If
        End If
    End Sub
#End Region

#Region "EVENTOS"

#Region "Cuaderno - Asesores"
    ''' <summary>
    ''' The IDAsesor lookup only lists operarios whose Asesor flag is True. Other keys get no extra
    ''' filter.
    ''' </summary>
    Private Sub GridAsesores_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles GridAsesores.AdvSearchSetPredefinedFilter
        With GridAsesores
            Select Case e.Key
                Case "IDAsesor"
                    Dim f As New Filter
                    f.Add(New BooleanFilterItem("Asesor", True))

                    e.Filter.Add(f)

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Cancelling the event rejects a typed value that the lookup did not find, and the message
    ''' tells the user the operario is missing or is not an advisor.
    ''' </summary>
    Private Sub GridAsesores_NotInList(ByVal sender As Object, ByVal e As NotInListEventArgs) Handles GridAsesores.AdvSearchNotInList
        e.Cancel = True
        ExpertisApp.GenerateMessage("El Operario no existe o no es Asesor.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
#End Region

#Region "Cuaderno y FincasZona - Fincas Sigpac"
    ''' <summary>
    ''' Each lookup is narrowed by the value already chosen in the row: varieties by IDEspecie, and
    ''' SIGPAC municipalities by IDProvinciaSigpac. When that value is empty, no filter is added and
    ''' the full list is shown.
    ''' </summary>
    Private Sub GridFincasSigpac_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles GridFincasSigpac.AdvSearchSetPredefinedFilter
        With GridFincasSigpac
            Select Case e.Key
                Case "IDVariedad"
                    If (Length(.GetValue("IDEspecie")) > 0) Then
                        Dim f As New Filter

                        f.Add("IDEspecie", FilterOperator.Equal, .GetValue("IDEspecie"))

                        e.Filter.Add(f)
                    End If

                Case "IDMunicipioSigpac"
                    If (Length(.GetValue("IDProvinciaSigpac")) > 0) Then
                        Dim f As New Filter

                        f.Add("IDProvinciaSigpac", FilterOperator.Equal, .GetValue("IDProvinciaSigpac"))

                        e.Filter.Add(f)
                    End If

            End Select
        End With
    End Sub
#End Region

#Region "Cuaderno y FincasZona - Zona especificas"
    ''' <summary>
    ''' Zones and fincas are linked through BdgFincaZonaEspecifica. The zone lookup reads the links
    ''' for the row's finca and ORs together one equality per linked zone. For example, a finca
    ''' linked to zones A and B yields IDZonaEspecifica = A OR IDZonaEspecifica = B.
    ''' </summary>
    Private Sub GridZonas_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles GridZonas.AdvSearchSetPredefinedFilter

        With GridZonas
            Select Case e.Key
                Case "NZonaEspecifica"
                    If (Length(.GetValue("IDFinca")) > 0) Then
                        Dim blo As Business.BodegaCuadernoCampo.BdgFincaZonaEspecifica
                        Dim dt As DataTable
                        Dim f_ze As Filter
                        Dim s_ze As StringFilterItem

                        blo = New Business.BodegaCuadernoCampo.BdgFincaZonaEspecifica
                        s_ze = New StringFilterItem("IDFinca", FilterOperator.Equal, .GetValue("IDFinca"))
                        dt = blo.Filter(s_ze)

                        f_ze = New Filter(FilterUnionOperator.Or)
                        For Each dr As DataRow In dt.Rows
                            f_ze.Add("IDZonaEspecifica", FilterOperator.Equal, dr("IDZonaEspecifica"))
                        Next
                        e.Filter.Add(f_ze)

                    End If

                ' This is the reverse direction: with a zone chosen, the finca lookup is limited
                ' to the fincas linked to that zone, with one OR term per link row.
                Case "CFinca"
                    If (Length(.GetValue("IDZonaEspecifica")) > 0) Then
                        Dim blo As Business.BodegaCuadernoCampo.BdgFincaZonaEspecifica
                        Dim dt As DataTable
                        Dim f_ze As Filter
                        Dim s_ze As StringFilterItem

                        blo = New Business.BodegaCuadernoCampo.BdgFincaZonaEspecifica
                        s_ze = New StringFilterItem("IDZonaEspecifica", FilterOperator.Equal, .GetValue("IDZonaEspecifica"))
                        dt = blo.Filter(s_ze)

                        f_ze = New Filter(FilterUnionOperator.Or)
                        For Each dr As DataRow In dt.Rows
                            f_ze.Add("IDFinca", FilterOperator.Equal, dr("IDFinca"))
                        Next
                        e.Filter.Add(f_ze)

                    End If

            End Select
        End With
    End Sub
#End Region

#Region "Tratamientos fitosanitarios(fitoparcela)"
    ''' <summary>
    ''' Only a button click on the Texto column opens the editor, which receives the cell's current
    ''' text ("" when empty).
    ''' </summary>
    Private Sub GridFitoParcela_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridFitoParcela.ColumnButtonClick
        With GridFitoParcela
            Select Case .Columns(e.Column.Index).Index
                Case .Columns("Texto").Index
                    CargarObservacionesParcela(.GetValue(e.Column.Index) & String.Empty)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Shows a modal text editor and writes the result back to the Texto cell of GridFitoParcela's
    ''' current row. The write happens only when the text changed under an ordinal comparison, so a
    ''' case-only edit such as "abc" to "ABC" is still saved even though Option Compare Text would
    ''' treat those as equal.
    ''' </summary>
    Public Sub CargarObservacionesParcela(ByVal strTexto As String)
        Dim form As New FormularioTexto
        form.Texto = strTexto

        form.ShowDialog()

        If Not String.Equals(Me.GridFitoParcela.GetValue("Texto") & String.Empty, form.Texto, System.StringComparison.Ordinal) Then
            Me.GridFitoParcela.SetValue("Texto", form.Texto)
        End If
        form.Dispose()
    End Sub

    ''' <summary>
    ''' When editing of IDTipoRegistro starts, the column is made non-selectable on the grid. That
    ''' setting persists for the rest of the grid's life, so the user cannot pick the type.
    ''' </summary>
    Private Sub GridFitoParcela_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridFitoParcela.EditingCell
        With GridFitoParcela
            Select Case e.Column.Key
                Case "IDTipoRegistro"
                    .Columns(e.Column.Key).Selectable = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' On focus, the grid sets its IDTipoRegistro default to 0. Parcela asesorada uses 1 and
    ''' Semilla uses 2, so new rows carry a type that identifies the grid that created them.
    ''' </summary>
    Private Sub GridFitoParcela_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridFitoParcela.GotFocus
        With GridFitoParcela
            .Columns("IDTipoRegistro").DefaultValue = 0
        End With
    End Sub

#End Region


#Region "Parcela asesorada"
    ''' <summary>
    ''' Same flow as the fitoparcela grid: only the Texto column's button opens the observation
    ''' editor.
    ''' </summary>
    Private Sub GridParcelaAsesorada_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridParcelaAsesorada.ColumnButtonClick
        With GridParcelaAsesorada
            Select Case .Columns(e.Column.Index).Index
                Case .Columns("Texto").Index
                    CargarObservacionesParcelaAsesorada(.GetValue(e.Column.Index) & String.Empty)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Writes back to GridParcelaAsesorada's current row, and only when the text changed under an
    ''' ordinal, case-sensitive comparison.
    ''' </summary>
    Public Sub CargarObservacionesParcelaAsesorada(ByVal strTexto As String)
        Dim form As New FormularioTexto
        form.Texto = strTexto

        form.ShowDialog()

        If Not String.Equals(Me.GridParcelaAsesorada.GetValue("Texto") & String.Empty, form.Texto, System.StringComparison.Ordinal) Then
            Me.GridParcelaAsesorada.SetValue("Texto", form.Texto)
        End If
        form.Dispose()
    End Sub
    ''' <summary>
    ''' Locks IDTipoRegistro against selection once editing of it starts, so the user cannot change
    ''' the type.
    ''' </summary>
    Private Sub GridParcelaAsesorada_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridParcelaAsesorada.EditingCell
        With GridParcelaAsesorada
            Select Case e.Column.Key
                Case "IDTipoRegistro"
                    .Columns(e.Column.Key).Selectable = False
            End Select
        End With
    End Sub
    ''' <summary>
    ''' New rows in this grid default to IDTipoRegistro 1, which sets them apart from fitoparcela
    ''' rows (0) and semilla rows (2).
    ''' </summary>
    Private Sub GridParcelaAsesorada_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridParcelaAsesorada.GotFocus
        With GridParcelaAsesorada
            .Columns("IDTipoRegistro").DefaultValue = 1
        End With
    End Sub
#End Region

#Region "Semilla"
    ''' <summary>
    ''' Makes IDTipoRegistro non-selectable when editing of it starts, as in the other registration
    ''' grids.
    ''' </summary>
    Private Sub GridSemilla_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridSemilla.EditingCell
        With GridSemilla
            Select Case e.Column.Key
                Case "IDTipoRegistro"
                    .Columns(e.Column.Key).Selectable = False
            End Select
        End With
    End Sub
    ''' <summary>
    ''' New seed rows get IDTipoRegistro 2, and this default is applied whenever the grid gains
    ''' focus.
    ''' </summary>
    Private Sub GridSemilla_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSemilla.GotFocus
        With GridSemilla
            .Columns("IDTipoRegistro").DefaultValue = 2
        End With
    End Sub
#End Region

#Region "Postcosecha"
    ''' <summary>
    ''' The postcosecha grid locks IDTipoRegistro the same way, but it sets no default for the
    ''' column on focus.
    ''' </summary>
    Private Sub GridPostcosecha_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridPostcosecha.EditingCell
        With GridPostcosecha
            Select Case e.Column.Key
                Case "IDTipoRegistro"
                    .Columns(e.Column.Key).Selectable = False
            End Select
        End With
    End Sub
#End Region

#End Region

End Class
#End Region
