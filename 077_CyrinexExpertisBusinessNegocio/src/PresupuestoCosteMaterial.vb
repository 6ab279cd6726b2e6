''' <summary>
''' The materials of a cost budget (tbPresupuestoCosteMaterial, keyed by IDLineaMaterial): a
''' component (IDComponente) with its quantity per unit and its standard price, whose cost
''' (CosteStdA) is the quantity times the price.
''' </summary>
Public Class PresupuestoCosteMaterial
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbPresupuestoCosteMaterial"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("Cantidad", AddressOf CambioCantidadPrecio)
        rules.Add("PrecioStdA", AddressOf CambioCantidadPrecio)
        Return rules
    End Function

    ''' <summary>A new quantity or price recalculates the material's cost.</summary>
    <Task()> Public Shared Sub CambioCantidadPrecio(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        data.Current("CosteStdA") = Nz(data.Current("Cantidad"), 0) * Nz(data.Current("PrecioStdA"), 0)
    End Sub

End Class
