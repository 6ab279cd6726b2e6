''' <summary>
''' The deposits at a date (005 BdgCIDepositosEnFecha): the columns DepositosEnFecha returns and the rows' litres
''' and value.
''' </summary>
Partial Public Class BdgVino

    Private Const cnCamposDepositosEnFecha As String = "IDVino, IDDeposito, DescDeposito, IDNave, TipoDeposito, IDArticulo, DescArticulo, Lote, IDAlmacen, Fecha, IDEstadoVino, Cantidad AS QFecha"

    ''' <summary>
    ''' Each row's litres (QLitros: the quantity, as no factor between the deposit's unit and litres is kept) and
    ''' value if valued (Importe: the quantity by the wine's unit cost up to the date, 064 BdgCosteVino.CosteUnitarioVino;
    ''' else 0).
    ''' </summary>
    Private Shared Sub ValorarDepositosEnFecha(ByVal dt As DataTable, ByVal Fecha As Date, ByVal Valorado As Boolean)
        dt.Columns.Add("QLitros", GetType(Double))
        dt.Columns.Add("Importe", GetType(Double))
        Dim hechos As New Dictionary(Of Guid, Double())
        For Each r As DataRow In dt.Rows
            Dim q As Double = CDbl(Nz(r("QFecha"), 0))
            r("QLitros") = q
            r("Importe") = 0
            If Not Valorado Then Continue For
            Dim unit() As Double = BdgCosteVino.CosteUnitarioVino(CType(r("IDVino"), Guid), Date.MinValue, Fecha, hechos, New List(Of Guid))
            r("Importe") = q * unit.Sum
        Next
    End Sub

End Class
