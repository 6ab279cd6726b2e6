' Routes a remittance's posting by its type. ProcesoContabilizacion.DatosIniciales runs first,
' then each of three conditional tasks runs its sub-process only when its predicate matches
' TipoRemesa, for collection, discount or advance remittances. ProcesoContabilizacion.GetResultado
' then builds the ResultContabilizacion. A type that matches none of the three predicates runs no
' sub-process.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine

Public Class PrcContabilizacionRemesa
    Inherits Process(Of DataPrcContabilizacionRemesa, ResultContabilizacion)
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacionRemesa)(AddressOf ProcesoContabilizacion.DatosIniciales)
        ' Each predicate below compares data.TipoRemesa with one enumTipoRemesa value and returns
        ' the Boolean that gates its sub-process.
        Me.AddIfThenTask(Of PrcContabilizacionRemesaAlCobro, DataPrcContabilizacionRemesa)(AddressOf RemesaAlCobro)
        Me.AddIfThenTask(Of PrcContabilizacionRemesaAlDescuento, DataPrcContabilizacionRemesa)(AddressOf RemesaAlDescuento)
        Me.AddIfThenTask(Of PrcContabilizacionRemesaAnticipo, DataPrcContabilizacionRemesa)(AddressOf RemesaAnticipo)
        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub

    <TaskAttribute()> _
    Public Shared Function RemesaAlCobro(ByVal data As DataPrcContabilizacionRemesa, ByVal services As ServiceProvider) As Boolean
        Return (data.TipoRemesa = enumTipoRemesa.Cobro)
    End Function

    <TaskAttribute()> _
    Public Shared Function RemesaAlDescuento(ByVal data As DataPrcContabilizacionRemesa, ByVal services As ServiceProvider) As Boolean
        Return (data.TipoRemesa = enumTipoRemesa.Descuento)
    End Function

    <TaskAttribute()> _
    Public Shared Function RemesaAnticipo(ByVal data As DataPrcContabilizacionRemesa, ByVal services As ServiceProvider) As Boolean
        Return (data.TipoRemesa = enumTipoRemesa.Anticipos)
    End Function

End Class
