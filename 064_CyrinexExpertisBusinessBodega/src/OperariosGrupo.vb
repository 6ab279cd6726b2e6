''' <summary>
''' The workers of a crew (tbMaestroGrupoOperario's lines, view vBdgGrupoOperario) as labour lines of an
''' operation, which the operation control adds to its labour grids: each worker with his category, the
''' hours (Tiempo: the hours given to each, or the crew's total shared equally when the factor is Total,
''' rounded to 2 decimals), the hour kind (IDHora) and its latest rate for the worker's category
''' (tbHoraCategoria.PrecioHoraA; 0 without an hour kind or a rate).
''' </summary>
Friend NotInheritable Class OperariosGrupo
    Private Sub New()
    End Sub

    Friend Shared Function Generar(ByVal IDGrupo As String, ByVal IDHora As String, ByVal Cantidad As Double, ByVal Factor As enumFactor) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("IDOperario", GetType(String))
        dt.Columns.Add("DescOperario", GetType(String))
        dt.Columns.Add("IDCategoria", GetType(String))
        dt.Columns.Add("IDHora", GetType(String))
        dt.Columns.Add("Tiempo", GetType(Double))
        dt.Columns.Add("Tasa", GetType(Double))
        Dim ops As DataTable = AdminData.GetData("vBdgGrupoOperario", New StringFilterItem("IDGrupo", IDGrupo), Nothing, "IDOperario")
        If ops.Rows.Count = 0 Then Return dt
        Dim horas As Double = Cantidad
        If Factor = enumFactor.Total Then horas = xRound(Cantidad / ops.Rows.Count, 2)
        For Each o As DataRow In ops.Rows
            Dim tasa As Double = 0
            If Length(o("IDCategoria")) > 0 AndAlso Length(IDHora) > 0 Then
                Dim f As New Filter
                f.Add(New StringFilterItem("IDCategoria", o("IDCategoria")))
                f.Add(New StringFilterItem("IDHora", IDHora))
                Dim t As DataTable = AdminData.GetData("tbHoraCategoria", f, "PrecioHoraA", "FechaDesde DESC")
                If t.Rows.Count > 0 Then tasa = CDbl(Nz(t.Rows(0)("PrecioHoraA"), 0))
            End If
            Dim r As DataRow = dt.NewRow
            r("IDOperario") = o("IDOperario")
            r("DescOperario") = o("DescOperario")
            r("IDCategoria") = o("IDCategoria")
            If Length(IDHora) > 0 Then r("IDHora") = IDHora
            r("Tiempo") = horas
            r("Tasa") = tasa
            dt.Rows.Add(r)
        Next
        Return dt
    End Function
End Class
