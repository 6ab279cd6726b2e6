' Business helper for the tbMonedasUnidades entity, which holds units with a factor for each
' currency. On validation it checks the required fields and then that the factor is numeric. On
' update it gives new rows an auto-numeric key. Option Compare Text makes string comparisons in
' this file ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class MonedasUnidades
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbMonedasUnidades"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Methods "
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Tasks are added after the base tasks and run in the order they are added, so the
        ' required-field check comes before the numeric check.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarFactor)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDMoneda")) = 0 Then
            ApplicationService.GenerateError("Debe indicar la moneda.")
        End If
        If Length(data("DescUnidad")) = 0 Then
            ApplicationService.GenerateError("Debe indicar la descripción.")
        End If
        ' Nz turns a null factor into 0, so a missing factor and a factor of zero both fail here.
        If Nz(data("Factor"), 0) = 0 Then
            ApplicationService.GenerateError("Debe indicar un factor válido.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarFactor(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Not IsNumeric(data("Factor")) Then ApplicationService.GenerateError("El Factor debe ser un valor numérico.")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>
    ''' Only added rows get a key. Modified rows keep the key they already have.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' A key the caller already supplied (non-zero) is kept. The key is generated only when
            ' it is null or 0.
            If Nz(data("IDMonedaUnidad"), 0) = 0 Then data("IDMonedaUnidad") = AdminData.GetAutoNumeric
        End If
    End Sub

#End Region

End Class
