' Holds a shared report-type table and two chosen groupings for other code, and returns the
' table's rows whose Tipo column equals the given value.
Imports Cyrinex.Expertis.Engine

Public Module GeneralEstadistica

    Public dtTiposInformes As DataTable

    Public mAgrupacion1 As String
    Public mAgrupacion2 As String

    Public Function ObtenerIDConTipo(ByVal vCampo As String) As DataRow()
        Dim vWhere As Filter = New Filter
        vWhere.Add("Tipo", FilterOperator.Equal, vCampo)
        Return dtTiposInformes.Select(vWhere.Compose(New AdoFilterComposer))
    End Function
End Module
