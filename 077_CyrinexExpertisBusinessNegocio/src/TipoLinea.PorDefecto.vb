Partial Public Class TipoLinea

    ''' <summary>
    ''' The line type new document lines take when none is given: the one marked Predeterminado in
    ''' tbMaestroTipoLinea, else the first by its id; empty when there are none.
    ''' </summary>
    <Task()> Public Shared Function TipoLineaPorDefecto(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim dt As DataTable = New TipoLinea().Filter(New BooleanFilterItem("Predeterminado", True), "IDTipoLinea")
        If dt.Rows.Count = 0 Then dt = New TipoLinea().Filter(New Filter, "IDTipoLinea")
        If dt.Rows.Count = 0 Then Return String.Empty
        Return dt.Rows(0)("IDTipoLinea") & String.Empty
    End Function

End Class
