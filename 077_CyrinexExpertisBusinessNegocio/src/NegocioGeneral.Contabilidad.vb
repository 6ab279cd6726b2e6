Partial Public Class NegocioGeneral

    ''' <summary>
    ''' Removes from the journal of the exercise the lines that the filter selects, with their
    ''' analytic distribution (tbDiarioContableCentro). True when any line was removed.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal IDEjercicio As String, ByVal Filtro As Filter) As Boolean
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
        If Not Filtro Is Nothing Then f.Add(Filtro)
        Dim where As String = AdminData.ComposeFilter(f)
        AdminData.Execute("DELETE FROM tbDiarioContableCentro WHERE IDApunte IN (SELECT IDApunte FROM tbDiarioContable WHERE " & where & ")", ExecuteCommand.ExecuteNonQuery, False)
        Dim n As Object = AdminData.Execute("DELETE FROM tbDiarioContable WHERE " & where, ExecuteCommand.ExecuteNonQuery, False)
        Return Nz(n, 0) > 0
    End Function

End Class
