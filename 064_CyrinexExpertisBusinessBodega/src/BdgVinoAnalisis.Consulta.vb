Partial Public Class BdgVinoAnalisis

    ''' <summary>The template analysis whose variables become the columns, the analyses' filter, whether only
    ''' the last analysis of each deposit and article is listed, and whether analyses without any value of
    ''' the template are left out.</summary>
    <Serializable()> Public Class StGetAnalisis
        Public IDAnalisis As String
        Public Filtro As Filter
        Public SoloUltimo As Boolean
        Public SoloConValores As Boolean
        Public Sub New(ByVal IDAnalisis As String, ByVal Filtro As Filter, ByVal SoloUltimo As Boolean, ByVal SoloConValores As Boolean)
            Me.IDAnalisis = IDAnalisis
            Me.Filtro = Filtro
            Me.SoloUltimo = SoloUltimo
            Me.SoloConValores = SoloConValores
        End Sub
    End Class

    ''' <summary>
    ''' One row per wine analysis that the filter lets through (vBdgCIAnalisiVinoDetallada: the analysis with
    ''' its wine's deposit, article and barrel, EsUltimoAnalisisDepArt 1 where it is the last of its deposit
    ''' and article), and for each variable of the template, in its order, the value as text (IDVariable) and
    ''' as a number (IDVariable &amp; "_N"), empty where the analysis has none.
    ''' </summary>
    <Task()> Public Shared Function GetAnalisis(ByVal data As StGetAnalisis, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        If Not data.Filtro Is Nothing AndAlso data.Filtro.Count > 0 Then f.Add(data.Filtro)
        If data.SoloUltimo Then f.Add(New NumberFilterItem("EsUltimoAnalisisDepArt", 1))
        Dim dt As DataTable = AdminData.GetData("vBdgCIAnalisiVinoDetallada", f, Nothing, "FechaAnalisis")
        Dim variables As DataTable = BdgAnalisisCabecera.ColumnasPlantilla(dt, data.IDAnalisis)
        If dt.Rows.Count = 0 OrElse variables.Rows.Count = 0 Then Return dt

        Dim porAnalisis As New Dictionary(Of Guid, DataRow)
        For Each r As DataRow In dt.Rows
            porAnalisis(CType(r("IDVinoAnalisis"), Guid)) = r
        Next
        Dim fv As New Filter
        fv.Add(New InListFilterItem("IDVinoAnalisis", porAnalisis.Keys.Cast(Of Object).ToArray, FilterType.Guid))
        Dim conValores As New List(Of Guid)
        For Each v As DataRow In AdminData.GetData("tbBdgVinoVariable", fv).Rows
            Dim id As String = CStr(v("IDVariable"))
            If Not dt.Columns.Contains(id) Then Continue For
            Dim r As DataRow = porAnalisis(CType(v("IDVinoAnalisis"), Guid))
            r(id) = v("Valor")
            r(id & "_N") = v("ValorNumerico")
            If Length(v("Valor")) > 0 Then conValores.Add(CType(v("IDVinoAnalisis"), Guid))
        Next
        If data.SoloConValores Then
            For Each r As DataRow In porAnalisis.Values
                If Not conValores.Contains(CType(r("IDVinoAnalisis"), Guid)) Then r.Delete()
            Next
        End If
        dt.AcceptChanges()
        Return dt
    End Function

End Class
