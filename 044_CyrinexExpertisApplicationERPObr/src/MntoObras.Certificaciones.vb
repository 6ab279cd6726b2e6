''' <summary>
''' The projects screen's remaining events: the work's type searches ask first for the level above,
''' the works grid shows its chapters and percentage lines as the budgets' works grid does, the
''' certifications grid's number, styles and lines by state, and the work's progress periods made
''' and redone from its progress tab.
''' </summary>
Partial Public Class MntoObras

#Region " Tipos de trabajo "

    ''' <summary>A work's types are those of the project's type: that type is asked for first.</summary>
    Protected Overridable Sub AdvTipoTrabajo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvTipoTrabajo.GotFocus
        If Length(AdvIDTipoObra.Value) = 0 AndAlso AdvIDTipoObra.Enabled Then
            AdvIDTipoObra.Focus()
            ExpertisApp.GenerateMessage("Introduce primero el Tipo de Obra.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>A work's subtypes are those of its type: the type is asked for first.</summary>
    Protected Overridable Sub AdvSubTipoTrabajo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvSubTipoTrabajo.GotFocus
        If Length(AdvTipoTrabajo.Text) = 0 AndAlso AdvTipoTrabajo.Enabled Then
            AdvTipoTrabajo.Focus()
            ExpertisApp.GenerateMessage("Introduce primero el Tipo de Trabajo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

#End Region

#Region " Trabajos "

    ''' <summary>
    ''' As the budgets' works grid: a chapter and a percentage line show in their style with only
    ''' their describing and accumulated cells (a percentage line also its increment); the values stay.
    ''' </summary>
    Protected Overridable Sub GridTrabajos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridTrabajos.FormattingRow
        If e.Row.RowType <> Janus.Windows.GridEX.RowType.Record OrElse dtTrabajos Is Nothing Then Exit Sub
        Dim intTipo As Integer = Nz(e.Row.Cells("TipoLinea").Value, -1)
        If intTipo = enumTipoLineaTrabajo.Capitulo Then
            e.Row.RowStyle = GridTrabajos.FormatStyles("CapituloFormatStyle")
        ElseIf intTipo = enumTipoLineaTrabajo.TrabajoPorcentaje Then
            e.Row.RowStyle = GridTrabajos.FormatStyles("IncrementoFormatStyle")
        Else
            Exit Sub
        End If
        For Each oColumn As DataColumn In dtTrabajos.Columns
            If Not e.Row.Table.Columns.Contains(oColumn.ColumnName) Then Continue For
            Select Case oColumn.ColumnName
                Case "Secuencia", "IDTipoTrabajo", "IDSubTipoTrabajo", "SubSubTipoTrabajo", "CodTrabajo", "DescTrabajo", "TipoLinea", "ImpAcumulado", "ImpAcumuladoVenta"
                Case "Incremento"
                    If intTipo = enumTipoLineaTrabajo.Capitulo OrElse Nz(e.Row.Cells("Incremento").Value, 0) = 0 Then e.Row.Cells("Incremento").Text = String.Empty
                Case Else
                    e.Row.Cells(oColumn.ColumnName).Text = String.Empty
            End Select
        Next
    End Sub

#End Region

#Region " Certificaciones "

    ''' <summary>A certification has its number.</summary>
    Protected Overridable Sub GridCertificacion_AddingUpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridCertificacion.AddingRecord, GridCertificacion.UpdatingRecord
        If Length(GridCertificacion.Value("NCertificacion")) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El Nº de Certificación es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>A certification's number is not another one's of the project, as a new certification's isn't.</summary>
    Protected Overridable Sub GridCertificacion_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridCertificacion.UpdatingCell
        If e.Column.Key <> "NCertificacion" OrElse Not IsNumeric(e.Value) Then Exit Sub
        Dim dt As DataTable = TryCast(GridCertificacion.DataSource, DataTable)
        If dt Is Nothing AndAlso TypeOf GridCertificacion.DataSource Is DataView Then dt = CType(GridCertificacion.DataSource, DataView).Table
        If dt Is Nothing Then Exit Sub
        Dim strFiltro As String = "NCertificacion = " & CInt(e.Value)
        If Length(GridCertificacion.Value("IDCertificacion")) > 0 Then strFiltro &= " AND IDCertificacion <> " & CInt(GridCertificacion.Value("IDCertificacion"))
        If dt.Select(strFiltro).Length > 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("Ya existe la certificación | en el proyecto.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CInt(e.Value))
        End If
    End Sub

    ''' <summary>The certification clicked: its works' lines are added and changed only while it is open.</summary>
    Protected Overridable Sub GridCertificacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCertificacion.Click
        If GridCertificacion.Row = -1 OrElse GridCertificacion.RowCount = 0 Then Exit Sub
        Dim abierta As Janus.Windows.GridEX.InheritableBoolean = IIf(Nz(GridCertificacion.Value("Estado"), -1) = enumEstadoCertificacion.Abierta, Janus.Windows.GridEX.InheritableBoolean.True, Janus.Windows.GridEX.InheritableBoolean.False)
        GridCertificacionTrabajo.AllowAddNew = abierta
        GridCertificacionTrabajo.AllowEdit = abierta
    End Sub

    ''' <summary>A client's and a production certification show in their styles, as their works' lines do.</summary>
    Protected Overridable Sub GridCertificacion_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridCertificacion.FormattingRow
        If e.Row.RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub
        Select Case CInt(Nz(e.Row.Cells("TipoCertificacion").Value, enumTipoCertificacion.enCertNinguno))
            Case enumTipoCertificacionTrabajo.CertificacionCliente
                e.Row.RowStyle = GridCertificacion.FormatStyles("ClienteFormatStyle")
            Case enumTipoCertificacionTrabajo.CertificacionProduccion
                e.Row.RowStyle = GridCertificacion.FormatStyles("ProduccionFormatStyle")
        End Select
    End Sub

#End Region

#Region " Avance del trabajo "

    ''' <summary>
    ''' The work's progress periods made anew from its start to its end, one every so many days,
    ''' weeks, months or years (the progress tab's period and its type), each with its share of the
    ''' work's planned quantity and open to the certifications' real progress.
    ''' </summary>
    Protected Overridable Sub mnuADDPeriodosAvance1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuADDPeriodosAvance1.Click
        If drTrabajos Is Nothing OrElse Length(drTrabajos("IDTrabajo")) = 0 Then Exit Sub
        If Length(drTrabajos("FechaInicio")) = 0 OrElse Length(drTrabajos("FechaFin")) = 0 OrElse Length(cbxTipoPeriodo.Value) = 0 OrElse Val(txtPeriodo.Text) < 1 Then
            ExpertisApp.GenerateMessage("Indique las fechas del trabajo, el tipo de periodo y el periodo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim datos As New Cyrinex.Expertis.Business.Obra.AvanceTrabajo.dataGeneraPeriodos(CInt(drTrabajos("IDTrabajo")), CDate(drTrabajos("FechaInicio")), CDate(drTrabajos("FechaFin")), _
                                                          CType(cbxTipoPeriodo.Value, enumcpPeriodo), CInt(Val(txtPeriodo.Text)), True, False, True)
        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Obra.AvanceTrabajo.dataGeneraPeriodos)(AddressOf Cyrinex.Expertis.Business.Obra.AvanceTrabajo.GenerarPeriodos, datos)
        RequeryData()
    End Sub

    ''' <summary>
    ''' The gap between the work's planned and real progress put in the period chosen, spread over the
    ''' periods or put in a new one, as the dialog asks (the progress grid's period and the last closed
    ''' one proposed).
    ''' </summary>
    Protected Overridable Sub mnuRehacerPeriodos1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuRehacerPeriodos1.Click
        If drTrabajos Is Nothing OrElse Length(drTrabajos("IDTrabajo")) = 0 Then Exit Sub
        Dim intPeriodo As Integer
        If GridAvanceTrabajo.Row >= 0 AndAlso GridAvanceTrabajo.RowCount > 0 Then intPeriodo = Nz(GridAvanceTrabajo.Value("Periodo"), 0)
        Dim intUltimoCerrado As Integer = Nz(New Cyrinex.Expertis.Business.Obra.ObraTrabajoAvance().Filter(New NumberFilterItem("IDTrabajo", drTrabajos("IDTrabajo"))).Compute("MAX(Periodo)", "Cerrado = True"), 0)
        Dim datos As Cyrinex.Expertis.Business.Obra.AvanceTrabajo.dataRehacerPeriodos = New frmRehacerPeriodos().PedirDatos(CInt(drTrabajos("IDTrabajo")), intPeriodo, intUltimoCerrado)
        If datos Is Nothing Then Exit Sub
        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Obra.AvanceTrabajo.dataRehacerPeriodos)(AddressOf Cyrinex.Expertis.Business.Obra.AvanceTrabajo.RehacerPeriodos, datos)
        RequeryData()
    End Sub

#End Region

End Class
