''' <summary>
''' Shared set-up of the screens' grids: sales-state styles and number formats.
''' </summary>
Public NotInheritable Class General

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Gives a grid the styles of the sales states ("FMT" &amp; IDEstadoVenta, with each state's
    ''' colour), which the screens look up to colour their rows by state.
    ''' </summary>
    Public Shared Sub LoadFormatosEstadoVenta(ByVal Grid As Janus.Windows.GridEX.GridEX)
        GridFormatStyle.CrearFormatos(Grid, GridFormatStyle.TipoFormato.EstadoProduccion, True)
    End Sub

    ''' <summary>
    ''' The format string of a grid column that shows numbers with a number of decimals, with
    ''' thousands separators: 2 gives "#,##0.00", 0 gives "#,##0".
    ''' </summary>
    Public Shared Function FormatStringGenerator(ByVal NDecimales As Integer) As String
        If NDecimales <= 0 Then Return "#,##0"
        Return "#,##0." & New String("0"c, NDecimales)
    End Function

End Class
