''' <summary>
''' A wine's cost broken down (064 BdgVino.Coste, 005 frmDesgloseCostes): its quantity, its lines by kind
''' with the amount of each that reaches the wine, their totals and its unit cost.
''' </summary>
<Serializable()> Public Class CosteVino
    Public Cantidad As Double
    Public QFechaCalculo As Double
    Public CosteUnitario As Double
    Public CosteDirecto As Double
    Public CosteIndirecto As Double
    Public CosteFijo As Double
    Public CosteVariable As Double
    Public CosteFiscal As Double
    Public CosteCompraVino As Double
    Public CosteElaboracion As Double
    Public CosteCentros As Double
    Public CosteMateriales As Double
    ''' <summary>The materials of the wine's losses: no line keeps a loss, so none is charged.</summary>
    Public CosteMaterialesMerma As Double
    Public CosteMod As Double
    Public CosteVarios As Double
    Public CosteUvas As Double
    Public CosteEstanciaNave As Double
    Public CosteInicial As Double

    Public Uvas As New List(Of CosteVinoUva)
    Public Materiales As New List(Of CosteVinoMaterial)
    Public Elaboracion As New List(Of CosteVinoElaboracion)
    Public ManoDeObra As New List(Of CosteVinoMOD)
    Public Centros As New List(Of CosteVinoCentro)
    ''' <summary>Every centre line charged (the operations' and the buildings' stays) with its rate.</summary>
    Public Tasas As New List(Of CosteVinoCentro)
    Public EstanciaNave As New List(Of CosteVinoEstancia)
    Public CostesIniciales As New List(Of CosteVinoInicial)
    ''' <summary>Bought wine (the wine entries' lines) and other costs (tbBdgVinoVarios), which BdgCosteVino leaves out.</summary>
    Public ComprasDeVino As New List(Of CosteVinoCompra)
    Public Varios As New List(Of CosteVinoVarios)
    ''' <summary>The wine's total with its origins', then each wine it was made from with its own.</summary>
    Public Totales As New List(Of CosteVinoTotal)

    ''' <summary>The lines' amounts so far.</summary>
    Friend Function Total() As Double
        Return Uvas.Sum(Function(l) l.Importe) + Materiales.Sum(Function(l) l.Importe) + Elaboracion.Sum(Function(l) l.Importe) + _
            ManoDeObra.Sum(Function(l) l.Importe) + Tasas.Sum(Function(l) l.Importe) + CostesIniciales.Sum(Function(l) l.Importe) + _
            ComprasDeVino.Sum(Function(l) l.Importe) + Varios.Sum(Function(l) l.Importe)
    End Function
End Class

<Serializable()> Public Class CosteVinoUva
    Public Property IDVino As Guid
    Public Property NEntrada As String
    Public Property Fecha As Date?
    Public Property Cantidad As Double
    Public Property CosteKgUva As Double
    Public Property Importe As Double
End Class

<Serializable()> Public Class CosteVinoMaterial
    Public Property IDVino As Guid
    Public Property NOperacion As String
    Public Property Fecha As Date?
    Public Property IDArticulo As String
    Public Property DescArticulo As String
    Public Property Cantidad As Double
    Public Property Precio As Double
    Public Property Importe As Double
End Class

<Serializable()> Public Class CosteVinoElaboracion
    Public Property IDVino As Guid
    Public Property Vendimia As String
    Public Property Fecha As Date?
    Public Property IDArticulo As String
    Public Property Cantidad As Double
    Public Property Precio As Double
    Public Property Importe As Double
    Public Property DifQElab As Double
End Class

<Serializable()> Public Class CosteVinoMOD
    Public Property IDVino As Guid
    Public Property NOperacion As String
    Public Property Fecha As Date?
    Public Property IDOperario As String
    Public Property IDCategoria As String
    Public Property Tiempo As Double
    Public Property Tasa As Double
    Public Property Importe As Double
End Class

<Serializable()> Public Class CosteVinoCentro
    Public Property IDVino As Guid
    Public Property NOperacion As String
    Public Property Fecha As Date?
    Public Property IDCentro As String
    Public Property DescCentro As String
    Public Property Tiempo As Double
    Public Property Tasa As Double
    Public Property Importe As Double
End Class

<Serializable()> Public Class CosteVinoEstancia
    Public Property IDVino As Guid
    Public Property IDNave As String
    Public Property IDCentro As String
    Public Property FechaInicioCosteNave As Date?
    Public Property Fecha As Date?
    Public Property Tiempo As Double
    Public Property Tasa As Double
    Public Property Importe As Double
End Class

<Serializable()> Public Class CosteVinoInicial
    Public Property IDVino As Guid
    Public Property FechaCalculo As Date
    Public Property CosteUnitario As Double
    Public Property Cantidad As Double
    Public Property Importe As Double
End Class

<Serializable()> Public Class CosteVinoCompra
    Public Property IDVino As Guid
    Public Property NEntrada As String
    Public Property Fecha As Date?
    Public Property Cantidad As Double
    Public Property Importe As Double
End Class

<Serializable()> Public Class CosteVinoVarios
    Public Property IDVino As Guid
    Public Property NOperacion As String
    Public Property TipoCosteFV As Integer
    Public Property Fiscal As Boolean
    Public Property Importe As Double
End Class

<Serializable()> Public Class CosteVinoTotal
    Public Property IDVino As Guid
    Public Property Cantidad As Double
    Public Property CosteTotalAcum As Double
End Class
