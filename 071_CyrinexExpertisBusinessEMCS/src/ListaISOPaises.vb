''' <summary>
''' The countries by their ISO code (tbMaestroPais.CodigoISO), read once per task run (services
''' hold one instance): the messages carry ISO codes, the documents keep the program's IDPais.
''' </summary>
Public Class ListaISOPaises
    Private mPaises As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Sub New()
        Dim dt As DataTable = New BE.DataEngine().Filter("tbMaestroPais", New IsNullFilterItem("CodigoISO", False), "IDPais, CodigoISO", Nothing, False, False)
        For Each dr As DataRow In dt.Rows
            Dim iso As String = dr("CodigoISO") & String.Empty
            If Length(iso) > 0 AndAlso Not mPaises.ContainsKey(iso) Then mPaises.Add(iso, dr("IDPais") & String.Empty)
        Next
    End Sub

    ''' <summary>The IDPais of the country with this ISO code; Nothing when none has it.</summary>
    Public Function GetPais(ByVal CodigoISO As String) As String
        If Length(CodigoISO) = 0 Then Return Nothing
        Dim id As String = Nothing
        If mPaises.TryGetValue(CodigoISO, id) Then Return id
        Return Nothing
    End Function
End Class
