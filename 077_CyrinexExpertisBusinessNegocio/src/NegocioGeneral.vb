Option Compare Text

''' <summary>An amount (or the amounts of a row) in a currency with its rates to the currencies A and B.</summary>
<Serializable()> Partial Public Class ValoresAyB
    Public Importe As Double
    Public Row As IPropertyAccessor
    Public IDMoneda As String
    Public CambioA As Double
    Public CambioB As Double

    Public Sub New(ByVal Importe As Double, ByVal IDMoneda As String, ByVal CambioA As Double, ByVal CambioB As Double)
        Me.Importe = Importe
        Me.IDMoneda = IDMoneda
        Me.CambioA = CambioA
        Me.CambioB = CambioB
    End Sub

    Public Sub New(ByVal Row As IPropertyAccessor, ByVal IDMoneda As String, ByVal CambioA As Double, ByVal CambioB As Double)
        Me.Row = Row
        Me.IDMoneda = IDMoneda
        Me.CambioA = CambioA
        Me.CambioB = CambioB
    End Sub
End Class

''' <summary>An amount in its currency and in the currencies A and B.</summary>
<Serializable()> Public Class fImporte
    Public Importe As Double
    Public ImporteA As Double
    Public ImporteB As Double
End Class

''' <summary>The money fields of Row, in IDMonedaAnterior, to be taken to IDMonedaNueva at the rates of Fecha.</summary>
<Serializable()> Public Class DataCambioMoneda
    Public Row As IPropertyAccessor
    Public IDMonedaAnterior As String
    Public IDMonedaNueva As String
    Public Fecha As Date

    Public Sub New(ByVal Row As IPropertyAccessor, ByVal IDMonedaAnterior As String, ByVal IDMonedaNueva As String, ByVal Fecha As Date)
        Me.Row = Row
        Me.IDMonedaAnterior = IDMonedaAnterior
        Me.IDMonedaNueva = IDMonedaNueva
        Me.Fecha = Fecha
    End Sub
End Class

<Serializable()> Public Class DataAplicarDecimalesMoneda
    Public IDMoneda As String
    Public Row As DataRow
    Public Fecha As Date

    Public Sub New(ByVal IDMoneda As String, ByVal Row As DataRow, ByVal Fecha As Date)
        Me.IDMoneda = IDMoneda
        Me.Row = Row
        Me.Fecha = Fecha
    End Sub
End Class

''' <summary>
''' Money rules shared by the documents: the A and B values of amounts (A and B are the company's
''' two currencies: a value times the currency's CambioA gives it in A, times CambioB in B), the
''' change of a document's currency and the rounding of amounts to the decimals of their currency.
''' </summary>
Partial Public Class NegocioGeneral

    ''' <summary>
    ''' The money fields that carry A and B values (field, fieldA, fieldB). Prices round to the
    ''' currency's price decimals, the rest to its amount decimals.
    ''' </summary>
    Public Shared ReadOnly CamposImporte() As String = {"Precio", "Importe", "ImpTotal", "ImpVencimiento", "Debe", "Haber", _
        "ImpDebe", "ImpHaber", "ImportePVP", "PVP", "ImpIva", "ImpPedido", "PrecioVto", "ImpCosteOferta", "ImpOfertaVenta", _
        "CosteUnitario", "PrecioVenta", "ImporteVenta", "PrecioCoste", "ImporteCoste", "ImpLineas", "ImpDto", "ImpDpp", _
        "ImpRE", "BaseImponible", "ImporteDto", "Saldo", "PrecioBase", "PrecioNeto", "ImporteNeto", "Coste"}

    Private Shared Function EsPrecio(ByVal campo As String) As Boolean
        Return campo.StartsWith("Precio") OrElse campo = "PVP" OrElse campo = "CosteUnitario"
    End Function

    Private Shared Function Campos(ByVal row As IPropertyAccessor) As List(Of String)
        Dim lst As New List(Of String)(CamposImporte)
        If TypeOf row Is Hashtable Then
            For Each k As Object In CType(row, Hashtable).Keys
                Dim s As String = CStr(k)
                If Not lst.Contains(s) AndAlso row.ContainsKey(s & "A") AndAlso row.ContainsKey(s & "B") Then lst.Add(s)
            Next
        End If
        Return lst
    End Function

    Private Shared Function Redondeo(ByVal moneda As MonedaInfo, ByVal campo As String) As Integer
        If EsPrecio(campo) Then Return moneda.NDecimalesPrecio
        Return moneda.NDecimalesImporte
    End Function

    <Task()> Public Shared Function MantenimientoValoresImporteAyB(ByVal data As ValoresAyB, ByVal services As ServiceProvider) As fImporte
        Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()
        Dim f As New fImporte
        f.Importe = data.Importe
        f.ImporteA = xRound(data.Importe * data.CambioA, monedas.MonedaA.NDecimalesImporte)
        f.ImporteB = xRound(data.Importe * data.CambioB, monedas.MonedaB.NDecimalesImporte)
        Return f
    End Function

    ''' <summary>Sets fieldA and fieldB of every money field the row holds with its A and B versions.</summary>
    <Task()> Public Shared Function MantenimientoValoresAyB(ByVal data As ValoresAyB, ByVal services As ServiceProvider) As IPropertyAccessor
        Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()
        For Each campo As String In Campos(data.Row)
            If Not data.Row.ContainsKey(campo) Then Continue For
            Dim valor As Double = Nz(data.Row(campo), 0)
            If data.Row.ContainsKey(campo & "A") Then data.Row(campo & "A") = xRound(valor * data.CambioA, Redondeo(monedas.MonedaA, campo))
            If data.Row.ContainsKey(campo & "B") Then data.Row(campo & "B") = xRound(valor * data.CambioB, Redondeo(monedas.MonedaB, campo))
        Next
        Return data.Row
    End Function

    ''' <summary>
    ''' Takes the money fields of the row from the old currency to the new one through currency A
    ''' (value * CambioA of the old / CambioA of the new, at the rates of the date) and rounds them
    ''' to the new currency's decimals.
    ''' </summary>
    <Task()> Public Shared Sub CambioMoneda(ByVal data As DataCambioMoneda, ByVal services As ServiceProvider)
        If Length(data.IDMonedaAnterior) = 0 OrElse Length(data.IDMonedaNueva) = 0 OrElse data.IDMonedaAnterior = data.IDMonedaNueva Then Exit Sub
        Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()
        Dim anterior As MonedaInfo = monedas.GetMoneda(data.IDMonedaAnterior, data.Fecha)
        Dim nueva As MonedaInfo = monedas.GetMoneda(data.IDMonedaNueva, data.Fecha)
        If nueva.CambioA = 0 Then ApplicationService.GenerateError("La moneda | no tiene cambio.", Quoted(data.IDMonedaNueva))
        For Each campo As String In Campos(data.Row)
            If data.Row.ContainsKey(campo) AndAlso Length(data.Row(campo)) > 0 Then
                data.Row(campo) = xRound(CDbl(data.Row(campo)) * anterior.CambioA / nueva.CambioA, Redondeo(nueva, campo))
            End If
        Next
        If data.Row.ContainsKey("IDMoneda") Then data.Row("IDMoneda") = data.IDMonedaNueva
        If data.Row.ContainsKey("CambioA") Then data.Row("CambioA") = nueva.CambioA
        If data.Row.ContainsKey("CambioB") Then data.Row("CambioB") = nueva.CambioB
    End Sub

    ''' <summary>Rounds the row's money fields to the decimals of the currency, and their A and B values to those of A and B.</summary>
    <Task()> Public Shared Sub AplicarDecimalesMoneda(ByVal data As DataAplicarDecimalesMoneda, ByVal services As ServiceProvider)
        If data.Row Is Nothing OrElse Length(data.IDMoneda) = 0 Then Exit Sub
        Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()
        Dim moneda As MonedaInfo = monedas.GetMoneda(data.IDMoneda, data.Fecha)
        Dim cols As DataColumnCollection = data.Row.Table.Columns
        For Each campo As String In CamposImporte
            If cols.Contains(campo) AndAlso Length(data.Row(campo)) > 0 Then data.Row(campo) = xRound(data.Row(campo), Redondeo(moneda, campo))
            If cols.Contains(campo & "A") AndAlso Length(data.Row(campo & "A")) > 0 Then data.Row(campo & "A") = xRound(data.Row(campo & "A"), Redondeo(monedas.MonedaA, campo))
            If cols.Contains(campo & "B") AndAlso Length(data.Row(campo & "B")) > 0 Then data.Row(campo & "B") = xRound(data.Row(campo & "B"), Redondeo(monedas.MonedaB, campo))
        Next
    End Sub

    ''' <summary>AplicarDecimalesMoneda with the row's own currency (IDMoneda), or currency A when it has none.</summary>
    <Task()> Public Shared Sub AplicarDecimales(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim IDMoneda As String
        If data.Table.Columns.Contains("IDMoneda") AndAlso Length(data("IDMoneda")) > 0 Then
            IDMoneda = data("IDMoneda")
        Else
            IDMoneda = services.GetService(Of MonedaCache)().MonedaA.ID
        End If
        ProcessServer.ExecuteTask(Of DataAplicarDecimalesMoneda)(AddressOf AplicarDecimalesMoneda, New DataAplicarDecimalesMoneda(IDMoneda, data, Date.MinValue), services)
    End Sub

End Class
