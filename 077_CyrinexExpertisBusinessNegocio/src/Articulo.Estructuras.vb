Partial Public Class Articulo

    ''' <summary>
    ''' Every level of an article's structure: the components of the structure asked (all its
    ''' component lines when none is named), then, under each, the components of its main structure
    ''' (or of all its lines when none is marked main), and so on. One row a component, in tree order
    ''' (Orden): the article it is a component of (IDArticulo), IDComponente, IDEstructura, the
    ''' quantity per unit of that article (Cantidad) and per unit of the top article
    ''' (CantidadAcumulada), and its level (Nivel, 1 the first). An article met again below itself is
    ''' not unfolded twice.
    ''' </summary>
    <Task()> Public Shared Function GetEstructurasMultiNivel(ByVal data As Estructura.DatosEstrucPrincipal, ByVal services As ServiceProvider) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("IDArticulo", GetType(String))
        dt.Columns.Add("IDComponente", GetType(String))
        dt.Columns.Add("IDEstructura", GetType(String))
        dt.Columns.Add("Cantidad", GetType(Double))
        dt.Columns.Add("CantidadAcumulada", GetType(Double))
        dt.Columns.Add("Nivel", GetType(Integer))
        dt.Columns.Add("Orden", GetType(Integer))
        ' The line's production unit, quantity and factor, where its table keeps them (RSTRM prints them).
        dt.Columns.Add("IDUdMedidaProduccion", GetType(String))
        dt.Columns.Add("CantidadProduccion", GetType(Double))
        dt.Columns.Add("Factor", GetType(Double))
        If Length(data.ArticuloPadre) = 0 Then Return dt

        Dim camino As New List(Of String)
        camino.Add(data.ArticuloPadre)
        AñadirComponentes(dt, data.ArticuloPadre, data.Estructura, 1, 1, camino)
        Return dt
    End Function

    Private Shared Sub AñadirComponentes(ByVal dt As DataTable, ByVal IDArticulo As String, ByVal IDEstructura As String, _
                                         ByVal Nivel As Integer, ByVal Factor As Double, ByVal camino As List(Of String))
        Dim lineas As DataTable = New ArticuloEstructura().Filter(New StringFilterItem("IDArticulo", IDArticulo))
        Dim seleccion() As DataRow
        If Length(IDEstructura) > 0 Then
            seleccion = lineas.Select("IDEstructura = '" & IDEstructura.Replace("'", "''") & "'", "IDComponente")
        Else
            seleccion = lineas.Select("Principal = True", "IDComponente")
            If seleccion.Length = 0 Then seleccion = lineas.Select(Nothing, "IDComponente")
        End If
        For Each linea As DataRow In seleccion
            Dim componente As String = linea("IDComponente") & String.Empty
            If componente.Length = 0 Then Continue For
            Dim cantidad As Double = Nz(linea("Cantidad"), 1)
            Dim dr As DataRow = dt.NewRow
            dr("IDArticulo") = IDArticulo
            dr("IDComponente") = componente
            dr("IDEstructura") = linea("IDEstructura")
            dr("Cantidad") = cantidad
            dr("CantidadAcumulada") = Factor * cantidad
            dr("Nivel") = Nivel
            dr("Orden") = dt.Rows.Count + 1
            For Each c As String In New String() {"IDUdMedidaProduccion", "CantidadProduccion", "Factor"}
                If lineas.Columns.Contains(c) Then dr(c) = linea(c)
            Next
            dt.Rows.Add(dr)
            If Not camino.Contains(componente) Then
                camino.Add(componente)
                AñadirComponentes(dt, componente, Nothing, Nivel + 1, Factor * cantidad, camino)
                camino.RemoveAt(camino.Count - 1)
            End If
        Next
    End Sub

End Class
