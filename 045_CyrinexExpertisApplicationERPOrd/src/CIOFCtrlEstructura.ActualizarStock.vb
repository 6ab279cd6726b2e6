Partial Class CIOFCtrlEstructura

    ''' <summary>
    ''' "Actualizar Stock": the ticked control lines, with the quantity each shows (CantidadMarca1,
    ''' CantidadMarca2) and the lots or serials chosen for it, make or correct their stock movements
    ''' through the production business (OFControlEstructura.ActualizarStock); the movements made are
    ''' shown, the ticks and breakdowns dropped and the query run again.
    ''' </summary>
    Private Sub AccionActualizarStock()
        If Me.Grid.CheckedRecordsCount = 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado líneas para la actualización.")
            Exit Sub
        End If

        Dim datos As New Business.Produccion.OFControlEstructura.DatosActuaStock
        datos.Data = Me.CheckedRecords.Copy
        datos.HtDesglose = New Hashtable
        For Each row As DataRow In datos.Data.Rows
            Dim desglose() As Business.Negocio.StockData = Nothing
            If CBool(Nz(row("GestionStockPorLotes"), False)) Then
                desglose = mLotes.LoteCollection.GetStockData(row("IDOFControlEstructura"), row("IDComponente"), row("IDAlmacen"))
            ElseIf CBool(Nz(row("NSerieObligatorio"), False)) Then
                desglose = mSeries.SerieCollection.GetStockData(row("IDOFControlEstructura"), row("IDComponente"), row("IDAlmacen"))
            End If
            If Not desglose Is Nothing AndAlso desglose.Length > 0 Then datos.HtDesglose(CStr(row("IDOFControlEstructura"))) = desglose
        Next

        Dim resultados() As Business.Negocio.StockUpdateData = _
            ExpertisApp.ExecuteTask(Of Business.Produccion.OFControlEstructura.DatosActuaStock, Business.Negocio.StockUpdateData())(AddressOf Business.Produccion.OFControlEstructura.ActualizarStock, datos)

        Dim frmd As New CommonClasses.DetalleActualizacionStock
        frmd.DataSource = resultados
        frmd.ShowDialog()

        Me.UnCheckAllRecords()
        Me.mLotes.LoteCollection.Clear()
        Me.mSeries.SerieCollection.Clear()
        Me.Execute()
    End Sub

End Class
