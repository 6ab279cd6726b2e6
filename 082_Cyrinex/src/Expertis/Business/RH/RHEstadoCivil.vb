' Business entity for tbRHEstadoCivil. The constructor hands the table name to BusinessHelper, and
' RegisterValidateTasks adds a required-field check and then a duplicate-code check after the base
' validation tasks.
Imports System.Data.SqlTypes
Imports Cyrinex.Expertis.Business.Maquinaria
Imports Cyrinex.Expertis.Engine.IDManagement
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Namespace Expertis.Business.RH
Public Class RHEstadoCivil
    Inherits Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbRHEstadoCivil"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    ''' <summary>
    ''' Length treats an empty code or description as missing, and each missing field gets its own
    ''' GenerateError message.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IdEstadoCivil")) = 0 Then ApplicationService.GenerateError("El Código es un dato obligatorio.")
        If Length(data("DescEstadoCivil")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub
    ''' <summary>
    ''' Only rows in the Added state are checked, by reading tbRHEstadoCivil on IdEstadoCivil. Edits
    ''' to existing rows skip the lookup, and any stored row with the same code raises the duplicate
    ''' error.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New RHEstadoCivil().SelOnPrimaryKey(data("IdEstadoCivil"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then ApplicationService.GenerateError("Ya existe este Código en la base de datos.")
        End If
    End Sub
End Class
End Namespace
