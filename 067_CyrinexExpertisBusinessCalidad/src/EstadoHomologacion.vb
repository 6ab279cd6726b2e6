' Handles the homologation-status master table through the BusinessHelper base. It follows the
' demerit pattern: the code and description are required, and an insert cannot reuse a code that
' already exists.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine

Public Class EstadoHomologacion
    Inherits BusinessHelper

#Region "Constantes"

    Const cnEntidad As String = "tbMaestroEstadoHomologacion"

#End Region

#Region "Constructor de la clase"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Validar Datos"

    ''' <summary>
    ''' After the base class's tasks, the required-field check is added, then the key-uniqueness
    ''' check.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDEstadoHomologacion")) = 0 Then ApplicationService.GenerateError("El código es un dato obligatorio.")
        If Length(data("DescEstadoHomologacion")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The duplicate lookup applies to added rows alone, since a row that is already stored and
        ' being edited would match its own IDEstadoHomologacion. A fresh instance supplies
        ' SelOnPrimaryKey because the task is shared.
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable
            dt = New EstadoHomologacion().SelOnPrimaryKey(data("IDEstadoHomologacion"))
            If (Not dt Is Nothing AndAlso dt.Rows.Count > 0) Then
                ApplicationService.GenerateError("El Código introducido ya existe.")
            End If
        End If
    End Sub

#End Region


End Class
