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
    ''' (tbBdgOperacion); a wine made by an operation of the type given is not followed further down.
    ''' Rows come parent first, ids growing.
    ''' </summary>
    <Task()> Public Shared Function ExplosionTrazabilidad(ByVal data As StExplosionTraza, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = NuevaTablaTraza()
        AñadirVinoTraza(dt, data.IDVino, 0, data.IDTipoOperacion, services)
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
            AñadirVinoTraza(dt, CType(v("IDVino"), Guid), 1, data.IDTipoOperacion, services)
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

    ''' <summary>
    ''' The wine's origin tree (ExplosionDetalladaArbol) under the row idpdr, each wine with the type of the operation that
    ''' made it (tbBdgVino, tbBdgOperacion); below a wine made by an operation of the type given the tree is cut.
    ''' </summary>
    Private Shared Sub AñadirVinoTraza(ByVal dt As DataTable, ByVal IDVino As Guid, ByVal idpdr As Integer, ByVal IDTipoOperacion As String, ByVal services As ServiceProvider)
        Dim arbol As List(Of VinoExplosionArbol) = ExplosionDetalladaArbol(New DataExplosionDetalladaArbol(IDVino, Nothing), services).ExplosionArbol
        Dim vinos() As Object = arbol.Select(Function(n) CObj(n.IDVino)).Distinct.ToArray
        Dim operaciones As New Dictionary(Of Guid, String)
        For Each v As DataRow In AdminData.GetData("tbBdgVino", New InListFilterItem("IDVino", vinos, FilterType.Guid), "IDVino, NOperacion").Rows
            operaciones(CType(v("IDVino"), Guid)) = v("NOperacion") & String.Empty
        Next
        Dim tipos As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim nums() As Object = operaciones.Values.Where(Function(o) Length(o) > 0).Select(Function(o) CObj(o)).Distinct.ToArray
        If nums.Length > 0 Then
            For Each o As DataRow In AdminData.GetData("tbBdgOperacion", New InListFilterItem("NOperacion", nums, FilterType.String), "NOperacion, IDTipoOperacion").Rows
                tipos(CStr(o("NOperacion"))) = o("IDTipoOperacion") & String.Empty
            Next
        End If
        ' Each node of the tree kept, by its row's id; a node whose parent was cut or left out is left out.
        Dim ids As New Dictionary(Of Integer, Integer)
        Dim cortados As New HashSet(Of Integer)
        For Each n As VinoExplosionArbol In arbol
            If n.IDPdr <> 0 AndAlso (Not ids.ContainsKey(n.IDPdr) OrElse cortados.Contains(n.IDPdr)) Then Continue For
            Dim r As DataRow = dt.NewRow
            r("id") = dt.Rows.Count + 1
            r("idpdr") = If(n.IDPdr = 0, idpdr, ids(n.IDPdr))
            r("IDNodo") = n.IDVino.ToString
            r("TipoNodo") = "VI"
            r("IDVino") = n.IDVino
            r("IDDeposito") = n.IDDeposito
            r("IDArticulo") = n.IDArticulo
            r("Lote") = n.Lote
            If n.Fecha <> Date.MinValue Then r("Fecha") = n.Fecha
            Dim NOperacion As String = operaciones(n.IDVino)
            r("NOperacion") = NOperacion
            If tipos.ContainsKey(NOperacion) Then r("IDTipoOperacion") = tipos(NOperacion)
            r("Prctj") = CDbl(n.Prctj)
            dt.Rows.Add(r)
            ids(n.ID) = CInt(r("id"))
            If Length(IDTipoOperacion) > 0 AndAlso String.Equals(r("IDTipoOperacion") & String.Empty, IDTipoOperacion, StringComparison.OrdinalIgnoreCase) Then cortados.Add(n.ID)
        Next
    End Sub

#End Region

End Class
