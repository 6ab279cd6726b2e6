' Validates records of the equity accounts master table before they are saved. The constructor
' binds the helper to its table. The validation process runs the base tasks, then the
' required-field check, then the duplicate-key check. Each check calls
' ApplicationService.GenerateError with its message when its rule is not met.
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class CuentasPatrimonio
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbMaestroCuentasPatrimonio"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As [Process])
        MyBase.RegisterValidateTasks(validateProcess)

        ' Añade las tareas de validación del proceso estándar:
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        ' Runs after the required-field check, so the primary key it looks up has already been
        ' checked for a value.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)

    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDCuentaPatrimonio")) = 0 Then
            ApplicationService.GenerateError("La Cuenta de Patrimonio es un dato obligatorio.")
        End If

        If Length(data("DescCuentaPatrimonio")) = 0 Then
            ApplicationService.GenerateError("La descripción es un dato obligatorio.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only new rows are looked up by primary key, because an edited row would find its own
        ' stored record and be rejected.
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New CuentasPatrimonio().SelOnPrimaryKey(data("IDCuentaPatrimonio"))
            If (Not dt Is Nothing AndAlso dt.Rows.Count > 0) Then
                ApplicationService.GenerateError("La Cuenta de Patrimonio introducida ya existe.")
            End If
        End If

    End Sub

End Class
