''' <summary>
''' Groups the items of one accounting entry under a header holding exercise, posting date and entry
''' type, and Add appends an item and points it back at this header. AsientoCabDatosBanco adds bank,
''' amount and currency data, and its constructor also sets AgruparPorBanco.
''' </summary>
Public Class AsientoCab


    Public Sub New(ByVal IDEjercicio As String, _
                   ByVal FechaApunte As Date, _
                   ByVal IDTipoApunte As Cyrinex.Expertis.Business.BusinessEnum.enumDiarioTipoApunte)
        Me.IDEjercicio = IDEjercicio
        Me.FechaApunte = FechaApunte
        Me.IDTipoApunte = IDTipoApunte
    End Sub

    Public IDEjercicio As String
    Public FechaApunte As Date
    Public DescApunte As String
    Public IDTipoApunte As Cyrinex.Expertis.Business.BusinessEnum.enumDiarioTipoApunte
    Public FechaValor As Date
    Public IDProcess As Guid

    ''' <summary>
    ''' Declared with upper bound -1, so it starts as a zero-length array and Add can grow it
    ''' without a Nothing check.
    ''' </summary>
    Public Items(-1) As ElementoContabilizar

    Public Doc As DocumentoAsientoContable

    Public Sub Add(ByVal item As ElementoContabilizar)
        ' Raising the upper bound to the current length adds one slot: with 2 items the bounds
        ' become 0 to 2, and the new item lands at index 2.
        ReDim Preserve Items(Items.Length)
        Items(Items.Length - 1) = item
        ' Back-reference to the owning header; adding one item to a second header leaves it
        ' pointing at the last one.
        item.AsientoCabecera = Me
    End Sub


End Class

Public Class AsientoCabDatosBanco
    Inherits AsientoCab


    Public ConciliacionAutomatica As Boolean
    Public AgruparPorBanco As Boolean
    Public IDCContableBanco, _
        IDCContableAnticipoBanco As String
    Public IDDivisaBanco As String
    Public Comision As Double
    Public ImporteBanco As Double
    Public ImporteTotal As Double
    Public ImporteTotalDivisaBanco As Nullable(Of Double)
    Public IDBanco As String
    Public DescBanco As String
    Public GenerarDiferenciaCambio As Boolean
    Public CambioDivisa As Nullable(Of Double)

    Public ImporteVencimientosA As Double
    Public ImporteVencimientosAEnFecha As Double
    Public ImporteVencimientosDivisa As Double

    Public Sub New(ByVal IDEjercicio As String, _
                  ByVal FechaApunte As Date, _
                  ByVal IDTipoApunte As Cyrinex.Expertis.Business.BusinessEnum.enumDiarioTipoApunte, _
                  ByVal AgruparPorBanco As Boolean)

        MyBase.New(IDEjercicio, FechaApunte, IDTipoApunte)

        Me.AgruparPorBanco = AgruparPorBanco
    End Sub

End Class
