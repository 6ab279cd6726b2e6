''' <summary>
''' The number formats the screens give their amount columns and boxes (224's green-dot fee): as many
''' decimals as the currencies' prices are given with.
''' </summary>
Public NotInheritable Class ExpertisFormats

    Private Sub New()
    End Sub

    ''' <summary>The most decimals a currency gives its prices (NDecimalesPrec); 2 with no currency.</summary>
    <Task()> Public Shared Function GetMaxNumberDecimalDigits(ByVal data As Object, ByVal services As ServiceProvider) As Integer
        Dim monedas As DataTable = New Moneda().Filter()
        If monedas.Rows.Count = 0 Then Return 2
        Return (From r As DataRow In monedas.Rows Select CInt(Nz(r("NDecimalesPrec"), 2))).Max()
    End Function

    ''' <summary>A number with thousands separator and GetMaxNumberDecimalDigits decimals ("#,##0.00").</summary>
    <Task()> Public Shared Function GetDefaultNumberFormatString(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim decimales As Integer = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf GetMaxNumberDecimalDigits, Nothing, services)
        If decimales <= 0 Then Return "#,##0"
        Return "#,##0." & New String("0"c, decimales)
    End Function

End Class
