Partial Public Class ArticuloEstructura

    ''' <summary>
    ''' The structure of an article exploded through every level (tbArticuloEstructura read through
    ''' vNegEstructuraComponente): one row per component reached, numbered ID from 1, with the row of
    ''' its parent (IDPadre, 0 under the article itself), its level (Nivel, 1 for the article's own
    ''' components), the article it hangs from (IDArticulo), the component, its description
    ''' (DescArticulo), type and purchase/sale/manufacture flags, and the quantity of it per unit of
    ''' the exploded article (Cantidad: the levels' quantities multiplied). A component that already
    ''' stands above itself in its branch is not exploded again.
    ''' </summary>
    <Task()> Public Shared Function CalcularEstructuraExplosion(ByVal IDArticulo As String, ByVal services As ServiceProvider) As DataTable
        Dim res As New DataTable("Estructura")
        res.Columns.Add("ID", GetType(Integer))
        res.Columns.Add("IDPadre", GetType(Integer))
        res.Columns.Add("Nivel", GetType(Integer))
        For Each c As String In New String() {"IDArticulo", "IDComponente", "DescArticulo", "IDTipo"}
            res.Columns.Add(c, GetType(String))
        Next
        res.Columns.Add("Cantidad", GetType(Double))
        For Each c As String In New String() {"Compra", "Venta", "Fabrica"}
            res.Columns.Add(c, GetType(Boolean))
        Next
        If Length(IDArticulo) > 0 Then Explotar(res, IDArticulo, 0, 1, 1, New List(Of String)(New String() {IDArticulo}))
        res.AcceptChanges()
        Return res
    End Function

    Private Shared Sub Explotar(ByVal res As DataTable, ByVal IDArticulo As String, ByVal IDPadre As Integer, ByVal Nivel As Integer, _
                                ByVal Factor As Double, ByVal rama As List(Of String))
        Dim dt As DataTable = New BE.DataEngine().Filter("vNegEstructuraComponente", New StringFilterItem("IDArticulo", IDArticulo), Nothing, "IDComponente")
        For Each dr As DataRow In dt.Rows
            Dim fila As DataRow = res.NewRow
            fila("ID") = res.Rows.Count + 1
            fila("IDPadre") = IDPadre
            fila("Nivel") = Nivel
            fila("IDArticulo") = IDArticulo
            fila("IDComponente") = dr("IDComponente")
            fila("DescArticulo") = dr("DescComponente")
            fila("IDTipo") = dr("IDTipo")
            fila("Cantidad") = Factor * Nz(dr("Cantidad"), 0)
            fila("Compra") = Nz(dr("Compra"), False)
            fila("Venta") = Nz(dr("Venta"), False)
            fila("Fabrica") = Nz(dr("Fabrica"), False)
            res.Rows.Add(fila)
            Dim comp As String = dr("IDComponente")
            If Not rama.Contains(comp) Then
                rama.Add(comp)
                Explotar(res, comp, fila("ID"), Nivel + 1, fila("Cantidad"), rama)
                rama.RemoveAt(rama.Count - 1)
            End If
        Next
    End Sub

End Class
