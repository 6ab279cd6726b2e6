Partial Public Class BdgVinoAnalisis

    ' The wines' analyses along their traceability (005 BdgCIAnalisisVinoTrazabilidad): the wines held now
    ' that the query's criteria choose (vBdgCIAnalisisVinoTrazabilidad) and the wine columns, each shown
    ' for the wine held (Actual) and for the wine analysed (Anterior).
    Private Const cnVistaVinosActuales As String = "vBdgCIAnalisisVinoTrazabilidad"
    Private Shared ReadOnly ColumnasVino As String() = {"IDArticulo", "DescArticulo", "IDDeposito", "FechaVino", "Lote", "TipoDeposito", _
        "IDNave", "IDTipo", "DescTipo", "IDFamilia", "DescFamilia", "IDSubfamilia", "DescSubfamilia", "IDBarrica", "DescBarrica", _
        "IDMadera", "Ocupacion", "IDEstadoVino"}

    ''' <summary>
    ''' The query's rows: for each wine held now that the criteria choose (IDVinoHijo, its columns &amp; "Actual"),
    ''' the analyses of the template's filter (GetAnalisis) made to it or to the wines it was made from, however
    ''' many steps down its origin tree (ExplosionDetalladaArbol): IDVinoPadre the wine analysed, its columns
    ''' &amp; "Anterior", Nivel its steps from the wine held (0: the wine itself).
    ''' </summary>
    Private Shared Function AnalisisTrazabilidadVinos(ByVal data As StGetAnalisisTraza, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        For Each c As String() In New String()() {New String() {"IDArticulo", data.IDArticulo}, New String() {"IDDeposito", data.IDDeposito}, _
                New String() {"IDEstadoVino", data.IDEstadoVino}, New String() {"IDNave", data.IDNave}, New String() {"IDBarrica", data.IDBarrica}, _
                New String() {"IDMadera", data.IDMadera}, New String() {"IDTipo", data.IDTipo}, New String() {"IDFamilia", data.IDFamilia}, _
                New String() {"IDSubfamilia", data.IDSubfamilia}, New String() {"Lote", data.Lote}}
            If Length(c(1)) > 0 Then f.Add(New StringFilterItem(c(0), c(1)))
        Next
        If data.TipoDeposito >= 0 Then f.Add(New NumberFilterItem("TipoDeposito", data.TipoDeposito))
        If data.FechaDesde <> Date.MinValue Then f.Add(New DateFilterItem("FechaVino", FilterOperator.GreaterThanOrEqual, data.FechaDesde))
        If data.FechaHasta <> Date.MinValue Then f.Add(New DateFilterItem("FechaVino", FilterOperator.LessThanOrEqual, data.FechaHasta))
        Dim actuales As DataTable = AdminData.GetData(cnVistaVinosActuales, f, Nothing, "IDDeposito, IDArticulo, Lote")

        ' Each wine held with the wines of its origin tree, at their fewest steps from it.
        Dim arboles As New Dictionary(Of Guid, Dictionary(Of Guid, Integer))
        Dim todos As New HashSet(Of Guid)
        For Each a As DataRow In actuales.Rows
            Dim IDVino As Guid = CType(a("IDVino"), Guid)
            If arboles.ContainsKey(IDVino) Then Continue For
            Dim arbol As BdgVino.DataExplosionDetalladaArbol = BdgVino.ExplosionDetalladaArbol(New BdgVino.DataExplosionDetalladaArbol(IDVino, Nothing), services)
            Dim niveles As New Dictionary(Of Integer, Integer)
            Dim vinos As New Dictionary(Of Guid, Integer)
            vinos(IDVino) = 0
            For Each n As VinoExplosionArbol In arbol.ExplosionArbol
                Dim nivel As Integer = If(n.IDPdr = 0, 0, niveles(n.IDPdr) + 1)
                niveles(n.ID) = nivel
                If Not vinos.ContainsKey(n.IDVino) OrElse vinos(n.IDVino) > nivel Then vinos(n.IDVino) = nivel
            Next
            arboles(IDVino) = vinos
            todos.UnionWith(vinos.Keys)
        Next

        Dim fa As New Filter
        If Not data.Filtro Is Nothing AndAlso data.Filtro.Count > 0 Then fa.Add(data.Filtro)
        If todos.Count > 0 Then
            fa.Add(New InListFilterItem("IDVino", todos.Cast(Of Object).ToArray, FilterType.Guid))
        Else
            fa.Add(New NoRowsFilterItem)
        End If
        Dim analisis As DataTable = GetAnalisis(New StGetAnalisis(data.IDAnalisis, fa, data.SoloUltimo, False), services)
        Dim porVino As New Dictionary(Of Guid, List(Of DataRow))
        For Each r As DataRow In analisis.Rows
            Dim IDVino As Guid = CType(r("IDVino"), Guid)
            If Not porVino.ContainsKey(IDVino) Then porVino(IDVino) = New List(Of DataRow)
            porVino(IDVino).Add(r)
        Next

        Dim dt As New DataTable
        dt.Columns.Add("IDVinoAnalisis", GetType(Guid))
        dt.Columns.Add("IDVinoHijo", GetType(Guid))
        dt.Columns.Add("IDVinoPadre", GetType(Guid))
        dt.Columns.Add("Nivel", GetType(Integer))
        For Each c As String In New String() {"NVinoAnalisis", "IDAnalisis", "CodigoFoss", "FechaAnalisis", "ObservacionesAnalisis", "EsUltimoAnalisisDepArt"}
            dt.Columns.Add(c, analisis.Columns(c).DataType)
        Next
        For Each sufijo As String In New String() {"Actual", "Anterior"}
            For Each c As String In ColumnasVino
                dt.Columns.Add(c & sufijo, actuales.Columns(c).DataType)
            Next
        Next
        Dim variables As DataTable = BdgAnalisisCabecera.ColumnasPlantilla(dt, data.IDAnalisis)

        For Each a As DataRow In actuales.Rows
            Dim IDVino As Guid = CType(a("IDVino"), Guid)
            For Each v As KeyValuePair(Of Guid, Integer) In arboles(IDVino).OrderBy(Function(p) p.Value)
                If Not porVino.ContainsKey(v.Key) Then Continue For
                For Each an As DataRow In porVino(v.Key)
                    Dim r As DataRow = dt.NewRow
                    r("IDVinoAnalisis") = an("IDVinoAnalisis")
                    For Each c As String In New String() {"NVinoAnalisis", "IDAnalisis", "CodigoFoss", "FechaAnalisis", "ObservacionesAnalisis", "EsUltimoAnalisisDepArt"}
                        r(c) = an(c)
                    Next
                    For Each c As String In ColumnasVino
                        r(c & "Anterior") = an(c)
                    Next
                    For Each var As DataRow In variables.Rows
                        Dim id As String = CStr(var("IDVariable"))
                        r(id) = an(id)
                        r(id & "_N") = an(id & "_N")
                    Next
                    r("IDVinoHijo") = IDVino
                    r("IDVinoPadre") = v.Key
                    r("Nivel") = v.Value
                    For Each c As String In ColumnasVino
                        r(c & "Actual") = a(c)
                    Next
                    dt.Rows.Add(r)
                Next
            Next
        Next
        dt.AcceptChanges()
        Return dt
    End Function

End Class
