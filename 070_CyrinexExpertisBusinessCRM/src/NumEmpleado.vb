' Validates rows of the tbMaestroNumEmpleado master table through the BusinessHelper validation
' process. RegisterValidateTasks keeps the base tasks and adds two checks: IDNumEmpleado and
' DescNumEmpleado must be filled in, and a new code must not already exist.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class NumEmpleado
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbMaestroNumEmpleado"

    ' Constructor de la clase
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        'Añadir controles de validación
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub


    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDNumEmpleado")) = 0 Then
            ApplicationService.GenerateError("Él código es un dato obligatorio.")
        End If
        If Length(data("DescNumEmpleado")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Only rows in the Added state are looked up. An existing row's key is already stored and
        ' would always find itself.
        If data.RowState = DataRowState.Added Then
            'Comprobamos si ya existe un registro con esa clave primaria
            Dim objBL As New NumEmpleado()
            Dim dt As DataTable = objBL.SelOnPrimaryKey(data("IDNumEmpleado"))
            ' Any row returned for that key means the code is already taken.
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Código introducido ya existe.")
            End If
        End If

    End Sub


End Class
