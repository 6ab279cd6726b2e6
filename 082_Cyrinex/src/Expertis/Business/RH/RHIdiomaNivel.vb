' Business entity for tbRHIdiomaNivel. The constructor passes the table name to BusinessHelper,
' and validation runs a required-field check and then a duplicate-code check after the base class
' tasks.
Imports System.Data.SqlTypes
Imports Cyrinex.Expertis.Business.Maquinaria
Imports Cyrinex.Expertis.Engine.IDManagement
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Namespace Expertis.Business.RH
Public Class RHIdiomaNivel
    Inherits Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbRHIdiomaNivel"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    ''' <summary>
    ''' The description is read from DescNivelIdioma, not from a column named after IDIdiomaNivel.
    ''' Length treats an empty value as missing, and each missing field gets its own message.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDIdiomaNivel")) = 0 Then ApplicationService.GenerateError("El Código es un dato obligatorio.")
        If Length(data("DescNivelIdioma")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub
    ''' <summary>
    ''' Only Added rows are looked up by IDIdiomaNivel. Modified rows skip the query, and any stored
    ''' row with that code raises the duplicate error.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New RHIdiomaNivel().SelOnPrimaryKey(data("IDIdiomaNivel"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then ApplicationService.GenerateError("Ya existe este Código en la base de datos.")
        End If
    End Sub
End Class
End Namespace
