Partial Public Class BdgVino

#Region " Traceability query (005 BdgCITrazabilidad) "

    ''' <summary>The wines the query found, and in its component mode the seal's item, lot, number and series it
    ''' found them by (frmBdgTrazabilidadComponente); the sales notes keep no seal numbers, so they narrow no more.</summary>
    <Serializable()> Public Class DataGetSalidasYStockGrafo
        Public IDVinos As Guid()
        Public IDArticuloPrecinta As String
        Public LotePrecinta As String
        Public NumeroPrecinta As String
        Public SeriePrecinta As String
        Public Sub New(ByVal IDVinos As Guid())
            Me.IDVinos = IDVinos
        End Sub
    End Class

    ''' <summary>The wines reached, and the sales, stock and material lots of their items and lots.</summary>
    <Serializable()> Public Class DataResultGetSalidasYStockGrafo
        Public Vinos As New List(Of Vino)
        Public TrazabilidadSalidas As New List(Of VinoTrazabilidadSalidas)
        Public TrazabilidadStock As New List(Of VinoTrazabilidadStock)
        Public TrazabilidadLotes As New List(Of VinoTrazabilidadLotes)
    End Class

    ''' <summary>
    ''' Follows the wines given forward: each wine made from them (tbBdgVinoEstructura) and on, and gives each
    ''' wine reached and whether a deposit still holds it, the sales note lots of its item and lot
    ''' (vBdgTrazabilidadVinoSalidas), their stock (vNegTrazabilidadStock) and the material lots put on it
    ''' (vBdgTrazabilidadVinoLotes).
    ''' </summary>
    <Task()> Public Shared Function GetSalidasYStockGrafo(ByVal data As DataGetSalidasYStockGrafo, ByVal services As ServiceProvider) As DataResultGetSalidasYStockGrafo
        Dim result As New DataResultGetSalidasYStockGrafo
        If data.IDVinos Is Nothing OrElse data.IDVinos.Length = 0 Then Return result
        Dim alcanzados As HashSet(Of Guid) = VinosHechosDe(data.IDVinos)

        Dim dtVinos As DataTable = AdminData.GetData("tbBdgVino", New InListFilterItem("IDVino", alcanzados.Cast(Of Object).ToArray, FilterType.Guid))
        Dim lotes As New List(Of String)
        For Each r As DataRow In dtVinos.Rows
            Dim v As New Vino
            v.IDVino = CType(r("IDVino"), Guid)
            v.EnDeposito = BdgExplosionVino.CantidadVino(v.IDVino) > 0
            result.Vinos.Add(v)
            Dim IDArticulo As String = r("IDArticulo") & String.Empty
            Dim Lote As String = r("Lote") & String.Empty
            Dim clave As String = IDArticulo & vbTab & Lote
            If Length(Lote) > 0 AndAlso Not lotes.Contains(clave) Then
                lotes.Add(clave)
                Dim f As New Filter
                f.Add(New StringFilterItem("IDArticulo", IDArticulo))
                f.Add(New StringFilterItem("Lote", Lote))
                For Each s As DataRow In AdminData.GetData("vBdgTrazabilidadVinoSalidas", f, , "Fecha").Rows
                    Dim sal As New VinoTrazabilidadSalidas
                    sal.IDTipoMovimiento = CInt(s("IDTipoMovimiento"))
                    sal.IDDocumento = CInt(s("IDDocumento"))
                    sal.Documento = s("Documento") & String.Empty
                    sal.Fecha = CDate(Nz(s("Fecha"), Date.MinValue))
                    sal.IDCliente = s("IDCliente") & String.Empty
                    sal.DescCliente = s("DescCliente") & String.Empty
                    sal.IDArticulo = IDArticulo
                    sal.Lote = Lote
                    sal.Cantidad = CDbl(Nz(s("Cantidad"), 0))
                    result.TrazabilidadSalidas.Add(sal)
                Next
                For Each s As DataRow In AdminData.GetData("vNegTrazabilidadStock", f).Rows
                    Dim st As New VinoTrazabilidadStock
                    st.IDArticulo = IDArticulo
                    st.DescArticulo = s("DescArticulo") & String.Empty
                    st.IDAlmacen = s("IDAlmacen") & String.Empty
                    st.Lote = Lote
                    st.Ubicacion = s("Ubicacion") & String.Empty
                    st.StockFisico = CDbl(Nz(s("StockFisico"), 0))
                    result.TrazabilidadStock.Add(st)
                Next
            End If
        Next

        For Each m As DataRow In AdminData.GetData("vBdgTrazabilidadVinoLotes", New InListFilterItem("IDVino", alcanzados.Cast(Of Object).ToArray, FilterType.Guid), , "Fecha").Rows
            Dim l As New VinoTrazabilidadLotes
            l.IDVino = CType(m("IDVino"), Guid)
            l.IDArticulo = m("IDArticulo") & String.Empty
            l.Lote = m("Lote") & String.Empty
            l.NOperacion = m("NOperacion") & String.Empty
            l.Fecha = CDate(Nz(m("Fecha"), Date.MinValue))
            l.Material = m("Material") & String.Empty
            l.DescMaterial = m("DescMaterial") & String.Empty
            l.LoteMaterial = m("LoteMaterial") & String.Empty
            l.Cantidad = CDbl(Nz(m("Cantidad"), 0))
            l.IDAlbaran = CInt(Nz(m("IDAlbaran"), 0))
            l.NAlbaran = m("NAlbaran") & String.Empty
            l.IDProveedor = m("IDProveedor") & String.Empty
            result.TrazabilidadLotes.Add(l)
        Next
        Return result
    End Function

#End Region

#Region " A wine's traceability tree (005 BdgTrazabillidadVino, BdgTrazabilidadVinoAlbaranLote) "

    ''' <summary>The wine to trace and the operation type its origins are followed down to (empty: all).</summary>
    <Serializable()> Public Class StExplosionTraza
        Public IDVino As Guid
        Public IDTipoOperacion As String
        Public Sub New(ByVal IDVino As Guid, ByVal IDTipoOperacion As String)
            Me.IDVino = IDVino
            Me.IDTipoOperacion = IDTipoOperacion
        End Sub
    End Class

    ''' <summary>
    ''' The wine's traceability: the wine (id 1, idpdr 0), then each wine it was made from (tbBdgVinoEstructura)
    ''' under the wine it went into, with its share of the traced wine (Prctj) and the operation that made it
    ''' (vBdgTrazabilidadVino); a wine made by an operation of the type given is not followed further down.
    ''' Rows come parent first, ids growing.
    ''' </summary>
    <Task()> Public Shared Function ExplosionTrazabilidad(ByVal data As StExplosionTraza, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = NuevaTablaTraza()
        AñadirVinoTraza(dt, data.IDVino, 0, 100, data.IDTipoOperacion, New List(Of Guid))
        Return dt
    End Function

    ''' <summary>The sales note lot line to trace and the operation type its wines' origins are followed down to.</summary>
    <Serializable()> Public Class StExpTrazaAlbVenta
        Public IDLineaLote As Integer
        Public IDTipoOperacion As String
        Public Sub New(ByVal IDLineaLote As Integer, ByVal IDTipoOperacion As String)
            Me.IDLineaLote = IDLineaLote
            Me.IDTipoOperacion = IDTipoOperacion
        End Sub
    End Class

    ''' <summary>
    ''' A sales note lot's traceability: the sales note lot (TipoNodo AV, id 1), under it each wine of its item
    ''' and lot (VI), and under each wine the wines it was made from, as ExplosionTrazabilidad.
    ''' </summary>
    <Task()> Public Shared Function ExplosionTrazabilidadAlbaranVenta(ByVal data As StExpTrazaAlbVenta, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = NuevaTablaTraza()
        Dim dtAV As DataTable = AdminData.GetData("vBdgMntoTrazabilidadAV", New NumberFilterItem("IDLineaLote", data.IDLineaLote))
        If dtAV.Rows.Count = 0 Then Return dt
        Dim av As DataRow = dtAV.Rows(0)
        Dim r As DataRow = dt.NewRow
        r("id") = 1
        r("idpdr") = 0
        r("IDNodo") = "AV" & data.IDLineaLote
        r("TipoNodo") = "AV"
        r("IDArticulo") = av("IDArticulo")
        r("Lote") = av("Lote")
        r("Fecha") = av("FechaAlbaran")
        r("Documento") = av("NAlbaran")
        r("Prctj") = 100
        dt.Rows.Add(r)
        If Length(av("Lote")) = 0 Then Return dt
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", av("IDArticulo")))
        f.Add(New StringFilterItem("Lote", av("Lote")))
        For Each v As DataRow In AdminData.GetData("tbBdgVino", f, "IDVino").Rows
            AñadirVinoTraza(dt, CType(v("IDVino"), Guid), 1, 100, data.IDTipoOperacion, New List(Of Guid))
        Next
        Return dt
    End Function

    Private Shared Function NuevaTablaTraza() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("id", GetType(Integer))
        dt.Columns.Add("idpdr", GetType(Integer))
        dt.Columns.Add("IDNodo", GetType(String))
        dt.Columns.Add("TipoNodo", GetType(String))
        dt.Columns.Add("IDVino", GetType(Guid))
        dt.Columns.Add("IDDeposito", GetType(String))
        dt.Columns.Add("IDArticulo", GetType(String))
        dt.Columns.Add("Lote", GetType(String))
        dt.Columns.Add("Fecha", GetType(Date))
        dt.Columns.Add("Documento", GetType(String))
        dt.Columns.Add("NOperacion", GetType(String))
        dt.Columns.Add("IDTipoOperacion", GetType(String))
        dt.Columns.Add("Prctj", GetType(Double))
        Return dt
    End Function

    Private Shared Sub AñadirVinoTraza(ByVal dt As DataTable, ByVal IDVino As Guid, ByVal idpdr As Integer, ByVal Prctj As Double, ByVal IDTipoOperacion As String, ByVal camino As List(Of Guid))
        Dim dtVino As DataTable = AdminData.GetData("vBdgTrazabilidadVino", New GuidFilterItem("IDVino", IDVino))
        If dtVino.Rows.Count = 0 Then Return
        Dim v As DataRow = dtVino.Rows(0)
        Dim r As DataRow = dt.NewRow
        Dim id As Integer = dt.Rows.Count + 1
        r("id") = id
        r("idpdr") = idpdr
        r("IDNodo") = IDVino.ToString
        r("TipoNodo") = "VI"
        r("IDVino") = IDVino
        r("IDDeposito") = v("IDDeposito")
        r("IDArticulo") = v("IDArticulo")
        r("Lote") = v("Lote")
        r("Fecha") = v("Fecha")
        r("NOperacion") = v("NOperacion")
        r("IDTipoOperacion") = v("IDTipoOperacion")
        r("Prctj") = Prctj
        dt.Rows.Add(r)
        If camino.Contains(IDVino) Then Return
        If Length(IDTipoOperacion) > 0 AndAlso String.Equals(v("IDTipoOperacion") & String.Empty, IDTipoOperacion, StringComparison.OrdinalIgnoreCase) Then Return

        Dim comp As DataTable = AdminData.GetData("tbBdgVinoEstructura", New GuidFilterItem("IDVino", IDVino))
        Dim total As Double = 0
        For Each c As DataRow In comp.Rows
            total += CDbl(Nz(c("Cantidad"), 0))
        Next
        If total = 0 Then Return
        camino.Add(IDVino)
        For Each c As DataRow In comp.Rows
            AñadirVinoTraza(dt, CType(c("IDVinoComponente"), Guid), id, Prctj * CDbl(Nz(c("Cantidad"), 0)) / total, IDTipoOperacion, camino)
        Next
        camino.Remove(IDVino)
    End Sub

#End Region

End Class
