Option Compare Text


' The work order's planned (Previstos) and actual (Control) tabs: the totals of each grid of
' labour, materials, contracts and expenses, and the summary they feed; the preventive check on
' saving and the split of a material line into its serial numbers.
Partial Public Class MntoOT

#Region " Pestañas "

    ''' <summary>
    ''' A planned tab shown: its grid's totals are worked out again.
    ''' </summary>
    Private Sub TabPrevistos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPrevistos.Click
        If TabPrevistos.SelectedTab Is Nothing Then Exit Sub
        Select Case TabPrevistos.SelectedTab.Key
            Case "PrevistosMOD"
                TotalesManoObraPrevisto(GridManoObra, e)
            Case "PrevistosMateriales"
                TotalesMaterialesPrevisto(GridMateriales, e)
            Case "PrevistoContrata"
                TotalesContratasPrevisto(GridContratas, e)
            Case "PrevistoGasto"
                TotalesGastosPrevisto(GridGastos, e)
        End Select
    End Sub

    ''' <summary>
    ''' An actual tab shown: the control date, the default date of the new control lines, is
    ''' offered while on it (TabOT_Click hides it on every other page), and its grid's totals are
    ''' worked out again.
    ''' </summary>
    Private Sub TabControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl.Click
        ClbFechaControl.Visible = True
        If TabControl.SelectedTab Is Nothing Then Exit Sub
        Select Case TabControl.SelectedTab.Key
            Case "ControlMOD"
                TotalesManoObraControl(GridManoObraCtrl, e)
            Case "ControlMateriales"
                TotalesMaterialesControl(GridMaterialesCtrl, e)
            Case "ControlContrata"
                TotalesContratasControl(GridContratasCtrl, e)
            Case "ControlGasto"
                TotalesGastosControl(GridGastosCtrl, e)
        End Select
    End Sub

#End Region

#Region " Totales "

    ''' <summary>The grid's rows not deleted.</summary>
    Private Shared Function FilasActuales(ByVal grid As Engine.UI.Grid) As DataRow()
        Dim dt As DataTable = TryCast(grid.DataSource, DataTable)
        If dt Is Nothing Then Return New DataRow() {}
        Return dt.Select(Nothing, Nothing, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>The value of a column of the row as a number (0 when empty or not in the row).</summary>
    Private Shared Function Num(ByVal row As DataRow, ByVal columna As String) As Double
        If Not row.Table.Columns.Contains(columna) Then Return 0
        Return CDbl(Nz(row(columna), 0))
    End Function

    ''' <summary>Hours in one unit of the row's time unit (UDTiempo; hours when none).</summary>
    Private Shared Function FactorHoras(ByVal row As DataRow) As Double
        Dim ud As Integer = CInt(Nz(row("UDTiempo"), enumorTiempo.Hora))
        Return ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Mnto.Comunes.DataFactorTiempo, Double)(AddressOf Cyrinex.Expertis.Business.Mnto.Comunes.FactorTiempo, New Cyrinex.Expertis.Business.Mnto.Comunes.DataFactorTiempo(ud, enumorTiempo.Hora))
    End Function

    ''' <summary>The cost of an hour of the asset stopped, as the order holds it.</summary>
    Private Function CosteHoraParada() As Double
        Return CDbl(Nz(nbxCosteParada.Value, 0))
    End Function

    ''' <summary>
    ''' Planned labour: its amount, the hours of its operators (QPrev operators of TiempoOperario
    ''' each), the hours the asset stops and what that stop costs.
    ''' </summary>
    Private Sub TotalesManoObraPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridManoObra.RecordAdded, GridManoObra.RecordUpdated, GridManoObra.RecordsDeleted
        Dim importe, horas, parada As Double
        For Each row As DataRow In FilasActuales(GridManoObra)
            Dim factor As Double = FactorHoras(row)
            importe += Num(row, "ImporteA")
            horas += Num(row, "QPrev") * Num(row, "TiempoOperario") * factor
            parada += Num(row, "TiempoParada") * factor
        Next
        nbxGridMOD.Value = importe
        nbxGridMODImp.Value = importe
        nbxGridMODHoras.Value = horas
        nbxGridMODParada.Value = parada
        nbxGridMODImpParada.Value = parada * CosteHoraParada()
    End Sub

    ''' <summary>Planned materials: their amount.</summary>
    Private Sub TotalesMaterialesPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMateriales.RecordAdded, GridMateriales.RecordUpdated, GridMateriales.RecordsDeleted
        Dim importe As Double
        For Each row As DataRow In FilasActuales(GridMateriales)
            importe += Num(row, "ImporteA")
        Next
        nbxGridMat.Value = importe
    End Sub

    ''' <summary>
    ''' Planned contracts: their labour (TasaPrevModA an hour of their time), materials
    ''' (TasaPrevMatA) and other costs (TasaPrevOtrosA), their amount, hours and stop.
    ''' </summary>
    Private Sub TotalesContratasPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridContratas.RecordAdded, GridContratas.RecordUpdated, GridContratas.RecordsDeleted
        Dim mod_, mat, gastos, importe, horas, parada As Double
        For Each row As DataRow In FilasActuales(GridContratas)
            Dim factor As Double = FactorHoras(row)
            Dim h As Double = Num(row, "QPrev") * Num(row, "TiempoOperario") * factor
            horas += h
            mod_ += h * Num(row, "TasaPrevModA")
            mat += Num(row, "TasaPrevMatA")
            gastos += Num(row, "TasaPrevOtrosA")
            importe += Num(row, "ImporteA")
            parada += Num(row, "TiempoParada") * factor
        Next
        nbxGridContratasMOD.Value = mod_
        nbxGridContratasMat.Value = mat
        nbxGridContratasGastos.Value = gastos
        nbxGridContratas.Value = importe
        nbxGridContratasHoras.Value = horas
        nbxGridContratasParadas.Value = parada
        nbxGridContratasImpParadas.Value = parada * CosteHoraParada()
    End Sub

    ''' <summary>Planned expenses: their amount.</summary>
    Private Sub TotalesGastosPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGastos.RecordAdded, GridGastos.RecordUpdated, GridGastos.RecordsDeleted
        Dim importe As Double
        For Each row As DataRow In FilasActuales(GridGastos)
            importe += Num(row, "ImporteA")
        Next
        nbxGridGastos.Value = importe
    End Sub

    ''' <summary>
    ''' Actual labour: its amount, the hours worked (TiempoOperario in its unit), the hours the
    ''' asset stood stopped and what that stop costs.
    ''' </summary>
    Private Sub TotalesManoObraControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridManoObraCtrl.RecordAdded, GridManoObraCtrl.RecordUpdated, GridManoObraCtrl.RecordsDeleted
        Dim importe, horas, parada As Double
        For Each row As DataRow In FilasActuales(GridManoObraCtrl)
            Dim factor As Double = FactorHoras(row)
            importe += Num(row, "ImporteA")
            horas += Num(row, "TiempoOperario") * factor
            parada += Num(row, "TiempoParada") * factor
        Next
        nbxGridMODCtl.Value = importe
        nbxGridMODCtlImp.Value = importe
        nbxGridMODCtlHoras.Value = horas
        nbxGridMODCtlParada.Value = parada
        nbxGridMODCtlImpParada.Value = parada * CosteHoraParada()
    End Sub

    ''' <summary>Actual materials: their amount.</summary>
    Private Sub TotalesMaterialesControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaterialesCtrl.RecordAdded, GridMaterialesCtrl.RecordUpdated, GridMaterialesCtrl.RecordsDeleted
        Dim importe As Double
        For Each row As DataRow In FilasActuales(GridMaterialesCtrl)
            importe += Num(row, "ImporteA")
        Next
        nbxGridMatCtl.Value = importe
    End Sub

    ''' <summary>
    ''' Actual contracts: their labour (TasaModA an hour of their time), materials (PrecioMatA)
    ''' and other costs (TasaOtrosA), their amount, hours and stop.
    ''' </summary>
    Private Sub TotalesContratasControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridContratasCtrl.RecordAdded, GridContratasCtrl.RecordUpdated, GridContratasCtrl.RecordsDeleted
        Dim mod_, mat, gastos, horas, parada As Double
        For Each row As DataRow In FilasActuales(GridContratasCtrl)
            Dim factor As Double = FactorHoras(row)
            Dim h As Double = Num(row, "TiempoOperario") * factor
            horas += h
            mod_ += h * Num(row, "TasaModA")
            mat += Num(row, "PrecioMatA")
            gastos += Num(row, "TasaOtrosA")
            parada += Num(row, "TiempoParada") * factor
        Next
        nbxGridContratasCtlMOD.Value = mod_
        nbxGridContratasCtlMat.Value = mat
        nbxGridContratasCtlGastos.Value = gastos
        nbxGridContratasCtl.Value = mod_ + mat + gastos
        nbxGridContratasCtlHoras.Value = horas
        nbxGridContratasCtlParadas.Value = parada
        nbxGridContratasCtlImpParadas.Value = parada * CosteHoraParada()
    End Sub

    ''' <summary>Actual expenses: their amount.</summary>
    Private Sub TotalesGastosControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGastosCtrl.RecordAdded, GridGastosCtrl.RecordUpdated
        Dim importe As Double
        For Each row As DataRow In FilasActuales(GridGastosCtrl)
            importe += Num(row, "ImporteA")
        Next
        nbxGridGastosCtl.Value = importe
    End Sub

#End Region

#Region " Preventivo y números de serie "

    ''' <summary>
    ''' The order's preventive, changed since it was loaded, must exist and be assigned to the
    ''' order's asset (the business rule of IDPreventivo: an error stops the save); its route
    ''' comes with it.
    ''' </summary>
    Private Sub ValidarPreventivo()
        Dim idPreventivo As String = Nz(CurrentRow("IDPreventivo"), String.Empty)
        If idPreventivo = Nz(strIDPrevent, String.Empty) Then Exit Sub
        Dim bd As New BusinessData(CurrentRow)
        bd = New Cyrinex.Expertis.Business.Mnto.MntoOT().ApplyBusinessRule("IDPreventivo", idPreventivo, bd, Nothing)
        For Each c As DataColumn In CurrentRow.Table.Columns
            If bd.ContainsKey(c.ColumnName) AndAlso Not c.ReadOnly Then
                If Not AreEquals(CurrentRow(c.ColumnName), bd(c.ColumnName)) Then CurrentRow(c.ColumnName) = bd(c.ColumnName)
            End If
        Next
        blnIDPrevent = False
        strIDPrevent = idPreventivo
    End Sub

    ''' <summary>
    ''' Splits the current material control line into one line per serial number chosen in the
    ''' serials dialog, each of one unit (its sign kept), the amount shared evenly; the pending lines
    ''' of the same article are replaced by them.
    ''' </summary>
    Private Sub NumerosDeSerie()
        If Length(GridMaterialesCtrl.GetValue("IDMntoOTcontrol")) = 0 Then Exit Sub

        Dim dtLinea As DataTable = CType(GridMaterialesCtrl.DataSource, DataTable).Clone
        Dim lineasview As DataRowView = CType(GridMaterialesCtrl.GetRow.DataRow, DataRowView)

        Dim dtLote As DataTable
        If GridMaterialesCtrl.GetValue("QConsumida") > 0 Then
            dtLote = MSeries.SerieCollection.SeriesDeBajaFormatoDataTable(CStr(GridMaterialesCtrl.GetValue("IDMntoOTcontrol")))
        Else
            dtLote = MSeries.SerieCollection.SeriesSeleccionadasFormatoDataTable(CStr(GridMaterialesCtrl.GetValue("IDMntoOTcontrol")))
        End If

        Dim boContext As New BusinessData
        boContext("NSerieObligatorio") = True

        If Not dtLote Is Nothing AndAlso dtLote.Rows.Count > 0 Then
            Dim oLinea As New MntoOTControlLinea
            Dim bdLinea As New BusinessData(lineasview.Row)
            bdLinea = oLinea.ApplyBusinessRule("Lote", dtLote.Rows(0).Item("NSerie"), bdLinea, boContext)
            For Each oDataColumn As DataColumn In lineasview.Row.Table.Columns
                If bdLinea.ContainsKey(oDataColumn.ColumnName) Then lineasview.Row(oDataColumn.ColumnName) = bdLinea(oDataColumn.ColumnName)
            Next
            lineasview("ImporteA") = lineasview.Item("ImporteA") / dtLote.Rows.Count

            Dim signo As Integer = IIf(lineasview("QConsumida") > 0, 1, -1)
            For i As Integer = 0 To dtLote.Rows.Count - 1
                Dim nrwRow As DataRow
                If i > 0 Then
                    nrwRow = dtLinea.NewRow
                    nrwRow.ItemArray = lineasview.Row.ItemArray
                    nrwRow("IDMntoOTcontrol") = DBNull.Value
                    Dim bdRow As New BusinessData(nrwRow)
                    bdRow = oLinea.ApplyBusinessRule("Lote", dtLote.Rows(i).Item("NSerie"), bdRow, boContext)
                    For Each oDataColumn As DataColumn In nrwRow.Table.Columns
                        If bdRow.ContainsKey(oDataColumn.ColumnName) Then nrwRow(oDataColumn.ColumnName) = bdRow(oDataColumn.ColumnName)
                    Next
                Else
                    nrwRow = lineasview.Row
                End If
                nrwRow("Lote") = dtLote.Rows(i).Item("NSerie")
                If dtLote.Columns.Contains("IDEstadoActivo") Then nrwRow("IDEstadoActivo") = dtLote.Rows(i).Item("IDEstadoActivo")
                nrwRow("QConsumida") = signo
                If i > 0 Then
                    dtLinea.Rows.Add(nrwRow.ItemArray)
                Else
                    nrwRow.BeginEdit()
                    nrwRow.EndEdit()
                    dtLinea.ImportRow(nrwRow)
                End If
            Next

            If mDtGridLineas Is Nothing Then mDtGridLineas = CType(GridMaterialesCtrl.DataSource, DataTable)
            For Each rwSerieActual As DataRow In dtLinea.Select
                For Each rwLinea As DataRow In mDtGridLineas.Select("IDArticulo = '" & rwSerieActual.Item("IDArticulo") & "'", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent)
                    rwLinea.Delete()
                Next
            Next
            For Each rwSerie As DataRow In dtLinea.Select
                mDtGridLineas.Rows.Add(rwSerie.ItemArray)
            Next
            GridMaterialesCtrl.DataSource = mDtGridLineas
        End If
        MSeries.SerieCollection.Clear()
    End Sub

#End Region

End Class
