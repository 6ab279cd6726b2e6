' Standard cost budgets of an article (tbPresupuestoCosteEstandar) and their operations and
' miscellaneous costs. A budget's standard cost (CosteStdA) is the sum of its material, operation,
' subcontracting and miscellaneous costs (CosteMatStdA, CosteOpeStdA, CosteExtStdA,
' CosteVarStdA); each of them is sold with its own margin (PorcentajeMat, PorcentajeOpe,
' PorcentajeExt, PorcentajeVar) and the budget's sale price (PVPA) is the sum of those sales, its
' overall margin PorcentajeBeneficio. A commercial offer line may be priced from a budget, and the
' offer's mass changes rewrite the budget's price, margins and costs.

''' <summary>The standard cost budgets (tbPresupuestoCosteEstandar), keyed by IDPresupuesto, numbered NPresupuesto.</summary>
Public Class PresupuestoCosteEstandar
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbPresupuestoCosteEstandar"

    Private Shared ReadOnly Componentes(,) As String = {{"CosteMatStdA", "PorcentajeMat"}, {"CosteOpeStdA", "PorcentajeOpe"}, _
                                                         {"CosteExtStdA", "PorcentajeExt"}, {"CosteVarStdA", "PorcentajeVar"}}

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("PVPA", AddressOf CambioPVP)
        rules.Add("PorcentajeBeneficio", AddressOf CambioPorcentajeBeneficio)
        rules.Add("CosteOpeStdA", AddressOf CambioComponente)
        rules.Add("CosteVarStdA", AddressOf CambioComponente)
        rules.Add("PorcentajeExt", AddressOf CambioComponente)
        Return rules
    End Function

    ''' <summary>A new sale price gives the budget's overall margin over its standard cost.</summary>
    <Task()> Public Shared Sub CambioPVP(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        Dim m As New Comunes.DatosCalculoMargen(Nz(data.Current("PVPA"), 0), Nz(data.Current("CosteStdA"), 0))
        data.Current("PorcentajeBeneficio") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, m, services)
    End Sub

    ''' <summary>A new overall margin gives the sale price: the standard cost with that margin applied.</summary>
    <Task()> Public Shared Sub CambioPorcentajeBeneficio(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        Dim a As New Comunes.datosAplicarMargen(Nz(data.Current("CosteStdA"), 0), Nz(data.Current("PorcentajeBeneficio"), 0))
        ProcessServer.ExecuteTask(Of Comunes.datosAplicarMargen)(AddressOf Comunes.AplicarMargen, a, services)
        If Not a.Cancel Then data.Current("PVPA") = a.Venta
    End Sub

    ''' <summary>
    ''' A new cost or margin of a component: the standard cost is the sum of the four costs, the sale
    ''' price the sum of each cost sold with its margin, and the overall margin follows from both.
    ''' </summary>
    <Task()> Public Shared Sub CambioComponente(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        Dim coste As Double = 0
        Dim venta As Double = 0
        For i As Integer = 0 To Componentes.GetUpperBound(0)
            Dim c As Double = Nz(data.Current(Componentes(i, 0)), 0)
            Dim p As Double = Nz(data.Current(Componentes(i, 1)), 0)
            coste += c
            If p <> 0 Then
                Dim a As New Comunes.datosAplicarMargen(c, p)
                ProcessServer.ExecuteTask(Of Comunes.datosAplicarMargen)(AddressOf Comunes.AplicarMargen, a, services)
                If a.Cancel Then ApplicationService.GenerateError("El margen debe ser menor que el 100%.")
                venta += a.Venta
            Else
                venta += c
            End If
        Next
        data.Current("CosteStdA") = coste
        data.Current("PVPA") = venta
        Dim m As New Comunes.DatosCalculoMargen(venta, coste)
        data.Current("PorcentajeBeneficio") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, m, services)
    End Sub

End Class

''' <summary>
''' The operations of a cost budget (tbPresupuestoCosteOperacion, keyed by IDLineaOperacion): the
''' route's operations with their times and the hourly rate of execution (TasaEjecucionA), whose
''' cost (CosteOperacionA) is the execution time times the rate.
''' </summary>
Public Class PresupuestoCosteOperacion
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbPresupuestoCosteOperacion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("TasaEjecucionA", AddressOf CambioTasaEjecucion)
        Return rules
    End Function

    ''' <summary>A new execution rate recalculates the operation's cost: TiempoEjecUnit times TasaEjecucionA.</summary>
    <Task()> Public Shared Sub CambioTasaEjecucion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        data.Current("CosteOperacionA") = Nz(data.Current("TiempoEjecUnit"), 0) * Nz(data.Current("TasaEjecucionA"), 0)
    End Sub

End Class

''' <summary>
''' The miscellaneous costs of a cost budget (tbPresupuestoCosteVarios, keyed by IDLineaVarios): a
''' cost of a kind (IDVarios) whose value (Valor) is its cost in currency A (CosteVariosA).
''' </summary>
Public Class PresupuestoCosteVarios
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbPresupuestoCosteVarios"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("Valor", AddressOf CambioValor)
        rules.Add("CosteVariosA", AddressOf CambioValor)
        Return rules
    End Function

    ''' <summary>The value of a miscellaneous cost and its cost in A are the same amount.</summary>
    <Task()> Public Shared Sub CambioValor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current("Valor") = data.Value
        data.Current("CosteVariosA") = data.Value
    End Sub

End Class
