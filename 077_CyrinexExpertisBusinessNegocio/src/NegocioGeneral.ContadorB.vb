Partial Public Class NegocioGeneral

    ''' <summary>
    ''' Whether a counter numbers the documents of book B (tbMaestroContador.ContadorB), whose
    ''' accounting year is then the default one of book B; False for a counter not found or empty.
    ''' </summary>
    <Task()> Public Shared Function ContadorB(ByVal data As String, ByVal services As ServiceProvider) As Boolean
        If Length(data) = 0 Then Return False
        Dim dt As DataTable = AdminData.GetData("tbMaestroContador", New StringFilterItem("IDContador", data))
        If dt.Rows.Count = 0 OrElse Not dt.Columns.Contains("ContadorB") Then Return False
        Return CBool(Nz(dt.Rows(0)("ContadorB"), False))
    End Function

End Class
