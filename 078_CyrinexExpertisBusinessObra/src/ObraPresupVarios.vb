' Keeps miscellaneous budget lines of the tbObraPresupVarios entity consistent. A new row gets an
' auto-numbered IdLineaVarios. Field-change rules tie the cost, margin and sale amounts together:
' changing the cost or the margin recomputes the sale amount, and changing the sale amount
' recomputes the margin. Choosing an IDVarios copies its description. Validation checks the budget
' and budget-work references through GeneralObras, and it runs after the base class's own
' validation tasks.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General

Public Class ObraPresupVarios

    Inherits BusinessHelper


    ''' <summary>
    ''' This entity name is passed to the base constructor and binds the class to its table.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraPresupVarios"

    ''' invocamos el constructor de la clase base pasandole 
    ''' el nombre de la entidad a esta clase.
    Public Sub New()
        MyBase.New(cnEntidad)

    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' Base addnew tasks are registered first, so FillDefaultValues runs after them.
        addnewProcess.AddTask(Of System.Data.DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Shadows Sub FillDefaultValues(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)

        ' Every new row is given a fresh number from AdminData.GetAutoNumeric, which overwrites
        ' any IdLineaVarios already set.
        data("IdLineaVarios") = AdminData.GetAutoNumeric
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules

        Dim oBrl As New BusinessRules

        oBrl.Add("IDVarios", AddressOf CambioIDVarios)

        ' Cost and margin share one handler, while the sale amount has its own, so each direction
        ' recalculates the other figure.
        oBrl.Add("ImpPresupVariosA", AddressOf CambioMargen)
        oBrl.Add("MargenPresup", AddressOf CambioMargen)

        oBrl.Add("ImpPresupVariosVentaA", AddressOf CambioImporte)

        Return oBrl
    End Function

    <Task()> Public Shared Sub CambioIDVarios(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' An empty value clears DescVarios. Otherwise the description is read from the first row
        ' that ValidaVarios returns.
        If Length(data.Value) > 0 Then
            Dim dtVarios As DataTable
            '----- Comprobamos que el ID de varios exista
            dtVarios = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Negocio.Varios.ValidaVarios, CStr(data.Value), services)
            '------ Asignamos la descripción del varios
            data.Current("DescVarios") = dtVarios.Rows(0)("DescVarios")
        Else
            data.Current("DescVarios") = DBNull.Value
        End If

    End Sub

    <Task()> Public Shared Sub CambioMargen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' An empty value does nothing here, and the other amounts keep their old values.
        If Length(data.Value) > 0 Then
            ' Comprobar que la cantidad sea numérico
            If IsNumeric(data.Value) Then
                ' Writing the value first lets the reads below see the new figure, whichever of
                ' the two columns fired the rule. Missing cost or margin counts as 0.
                data.Current(data.ColumnName) = data.Value

                Dim oDatos As New Comunes.DatosValidarMargen(CDbl(Nz(data.Current("MargenPresup"), 0)), CDbl(Nz(data.Current("ImpPresupVariosA"), 0)))
                ProcessServer.ExecuteTask(Of Comunes.DatosValidarMargen)(AddressOf Comunes.ValidarMargen, oDatos, services)

                Dim oDatosAplicar As New Comunes.datosAplicarMargen(CDbl(Nz(data.Current("ImpPresupVariosA"), 0)), CDbl(Nz(data.Current("MargenPresup"), 0)))
                ProcessServer.ExecuteTask(Of Comunes.datosAplicarMargen)(AddressOf Comunes.AplicarMargen, oDatosAplicar, services)
                ' When AplicarMargen sets Cancel, the sale amount is not written and no rounding
                ' is done.
                If Not oDatosAplicar.Cancel Then
                    data.Current("ImpPresupVariosVentaA") = oDatosAplicar.Venta
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
                End If


            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            ' Comprobar que la cantidad sea numérico
            If IsNumeric(data.Value) Then
                ' The new sale amount is stored before it is read back, so the margin is computed
                ' from it and from the current cost, with a null read as 0.
                data.Current(data.ColumnName) = data.Value

                Dim oDatos As New Comunes.DatosCalculoMargen(CDbl(Nz(data.Current("ImpPresupVariosVentaA"), 0)), CDbl(Nz(data.Current("ImpPresupVariosA"), 0)))
                data.Current("MargenPresup") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, oDatos, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If

    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        ' Both reference checks run after the base validation tasks, in this order.
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDPresup)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajoPresup)

    End Sub

End Class
