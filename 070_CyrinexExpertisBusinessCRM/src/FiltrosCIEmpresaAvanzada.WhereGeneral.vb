Partial Public Class FiltrosCIEmpresaAvanzada

    ''' <summary>
    ''' The WHERE text of the general criteria typed on a query's screen (the filter its controls
    ''' make), as 008's field notebook generation keeps it for each of its areas and saved filters.
    ''' </summary>
    <Task()> _
    Public Shared Function ConstruirWhereGeneral(ByVal data As Filter, ByVal services As ServiceProvider) As String
        Return AdminData.ComposeFilter(data)
    End Function

End Class
