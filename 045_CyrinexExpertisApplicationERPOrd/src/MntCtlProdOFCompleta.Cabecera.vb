Partial Class MntCtlProdOFCompleta

    ''' <summary>
    ''' The order's header fields show the current order (its number, article, warehouse, lot and
    ''' location, quantities and the article's stock there): the code reads them (TxtNOrden for the
    ''' order's stock movements, the quantities for what is pending), and the designer binds none.
    ''' </summary>
    Private Sub EnlazarCabecera(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        Me.TryDataBinding(Me.TxtNOrden, New System.Windows.Forms.Binding("Text", Me, "NOrden", True))
        Me.TryDataBinding(Me.TxtArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.TryDataBinding(Me.UlblDescArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo", True))
        Me.TryDataBinding(Me.TxtAlmacen, New System.Windows.Forms.Binding("Text", Me, "IDAlmacen", True))
        Me.TryDataBinding(Me.UlblDescAlmacen, New System.Windows.Forms.Binding("Text", Me, "DescAlmacen", True))
        Me.TryDataBinding(Me.TxtLote, New System.Windows.Forms.Binding("Text", Me, "Lote", True))
        Me.TryDataBinding(Me.TxtUbicacion, New System.Windows.Forms.Binding("Text", Me, "IDUbicacion", True))
        Me.TryDataBinding(Me.ntbQFabricar, New System.Windows.Forms.Binding("Value", Me, "QFabricar", True))
        Me.TryDataBinding(Me.ntbQFabricada, New System.Windows.Forms.Binding("Value", Me, "QFabricada", True))
        Me.TryDataBinding(Me.ntbQRechazada, New System.Windows.Forms.Binding("Value", Me, "QRechazada", True))
        Me.TryDataBinding(Me.ntbQDudosa, New System.Windows.Forms.Binding("Value", Me, "QDudosa", True))
        Me.TryDataBinding(Me.NtbStockFisico, New System.Windows.Forms.Binding("Value", Me, "StockFisico", True))
    End Sub

    ''' <summary>
    ''' "Actualizar OF. completa": posts the order's complete report through the production business
    ''' (OFControl.ActualizarOFCompleta) with the pieces entered (good, its second unit when shown,
    ''' rejected and doubtful with their detail), the date, operator and consumption movement type,
    ''' the lots or serials of the finished article and the materials to discount with their
    ''' breakdowns; shows the movements made, prints the report's labels when asked, and reloads the
    ''' order. Nothing to post, a winery article or a date refused by ComprobarFechaProduccion stops it.
    ''' </summary>
    Private Sub ActualizarOFCompleta()
        If Me.CurrentRow Is Nothing Then Exit Sub
        If Me.ntbBuenas.Value = 0 AndAlso Me.ntbRechazadas.Value = 0 AndAlso Me.ntbDudosas.Value = 0 Then
            ExpertisApp.GenerateMessage("Introduzca la cantidad de piezas a actualizar.")
            Exit Sub
        End If
        If Me.EsArticuloVino() Then Exit Sub
        If Not Me.ComprobarFechaProduccion() Then Exit Sub

        Dim datos As New Business.Produccion.OFControl.DataActualizarOFCompleta
        datos.IDOrden = CInt(Me.CurrentRow("IDOrden"))
        datos.Fecha = CDate(Me.ClbFechaProd.Value)
        datos.IDOperario = Me.AdvOperario.Text
        If Length(Me.cboTipoMovimiento.Value) > 0 Then datos.IDTipoMovimiento = CInt(Me.cboTipoMovimiento.Value)
        datos.QBuena = CDbl(Me.ntbBuenas.Value)
        If Me.ntbBuenas2UD.Visible Then datos.QBuena2 = CDbl(Me.ntbBuenas2UD.Value)
        datos.QRechazada = CDbl(Me.ntbRechazadas.Value)
        datos.QDudosa = CDbl(Me.ntbDudosas.Value)
        datos.Rechazos = Me.mRechazadas
        datos.Dudosas = Me.mDudosas
        If Not Me.mLoteArticulo Is Nothing Then
            datos.DesglosePT = Me.mLoteArticulo.StockData
        ElseIf Not Me.mSerieArticulo Is Nothing Then
            datos.DesglosePT = Me.mSerieArticulo.StockData
        End If

        If Not Me.grxMateriales.DataSource Is Nothing Then
            ' A copy, so the added breakdown column never reaches the grid's table.
            Dim materiales As DataTable = CType(Me.grxMateriales.DataSource, DataTable).Copy
            materiales.Columns.Add("Desglose", GetType(String))
            Dim ser As New Xml.Serialization.XmlSerializer(GetType(Business.Negocio.StockData()))
            For Each material As DataRow In materiales.Rows
                If material.RowState = DataRowState.Deleted Then Continue For
                Dim desglose() As Business.Negocio.StockData = Nothing
                If CBool(Nz(material("GestionStockPorLotes"), False)) Then
                    desglose = Me.mLotesComponente.LoteCollection.GetStockData(material("IDOrdenEstructura"))
                ElseIf CBool(Nz(material("NSerieObligatorio"), False)) Then
                    desglose = Me.mSerieComponente.SerieCollection.GetStockData(material("IDOrdenEstructura"))
                End If
                If Not desglose Is Nothing AndAlso desglose.Length > 0 Then
                    Using sw As New IO.StringWriter
                        ser.Serialize(sw, desglose)
                        material("Desglose") = sw.ToString
                    End Using
                End If
            Next
            datos.Materiales = materiales
        End If

        Dim resultado As Business.Produccion.OFControl.ResultadoOFCompleta = _
            ExpertisApp.ExecuteTask(Of Business.Produccion.OFControl.DataActualizarOFCompleta, Business.Produccion.OFControl.ResultadoOFCompleta)(AddressOf Business.Produccion.OFControl.ActualizarOFCompleta, datos)

        If Not resultado.Movimientos Is Nothing AndAlso resultado.Movimientos.Length > 0 Then
            Dim frmd As New CommonClasses.DetalleActualizacionStock
            frmd.DataSource = resultado.Movimientos
            frmd.ShowDialog()
        End If

        If Me.ChkGenerarEtiquetas.Checked Then
            Dim dtParte As DataTable = New Business.Produccion.OFControl().SelOnPrimaryKey(resultado.IDOFControl)
            If dtParte.Rows.Count > 0 Then Me.ImprimirEtiquetas(dtParte.Rows(0))
        End If

        Me.mRechazadas = Nothing
        Me.mDudosas = Nothing
        Me.mSerieArticulo = Nothing
        Me.RefreshData()
    End Sub

End Class
