Partial Public Class BdgFincaAnalisis

    ''' <summary>The template analysis whose variables become the columns, and the vineyards' analyses' filter.</summary>
    <Serializable()> Public Class StGetGAnalisis
        Public IDAnalisis As String
        Public Filtro As Filter
        Public Sub New(ByVal IDAnalisis As String, ByVal Filtro As Filter)
            Me.IDAnalisis = IDAnalisis
            Me.Filtro = Filtro
        End Sub
    End Class

    ''' <summary>
    ''' One row per vineyard analysis (tbBdgFincaAnalisis) that the filter lets through
    ''' (vBdgCIResultAnalisisFincaDetallada: the analysis with its vineyard's owner, farm, variety and town),
    ''' and for each variable of the template, in its order, the value that the vineyard has that day
    ''' (tbBdgFincaVariable) as text (IDVariable) and as a number (IDVariable &amp; "_N"), empty where none.
    ''' </summary>
    <Task()> Public Shared Function getAnalisis(ByVal data As StGetGAnalisis, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = AdminData.GetData("vBdgCIResultAnalisisFincaDetallada", data.Filtro, Nothing, "Fecha")
        Dim variables As DataTable = BdgAnalisisCabecera.ColumnasPlantilla(dt, data.IDAnalisis)
        If dt.Rows.Count = 0 OrElse variables.Rows.Count = 0 Then Return dt

        Dim porDia As New Dictionary(Of String, DataRow)
        Dim fincas As New List(Of Object)
        For Each r As DataRow In dt.Rows
            porDia(r("IDFinca").ToString & "|" & CDate(r("Fecha")).Date.ToString("yyyyMMdd")) = r
            If Not fincas.Contains(r("IDFinca")) Then fincas.Add(r("IDFinca"))
        Next
        Dim f As New Filter
        f.Add(New InListFilterItem("IDFinca", fincas.ToArray, FilterType.Guid))
        For Each v As DataRow In AdminData.GetData("tbBdgFincaVariable", f).Rows
            Dim id As String = CStr(v("IDVariable"))
            Dim r As DataRow = Nothing
            If Not dt.Columns.Contains(id) OrElse Not porDia.TryGetValue(v("IDFinca").ToString & "|" & CDate(v("Fecha")).Date.ToString("yyyyMMdd"), r) Then Continue For
            r(id) = v("Valor")
            r(id & "_N") = v("ValorNumerico")
        Next
        dt.AcceptChanges()
        Return dt
    End Function

End Class
