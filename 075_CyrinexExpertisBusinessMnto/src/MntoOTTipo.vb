' Business entity for tbMntoOTTipo, the table that MntoOTRuta queries to confirm that an order
' type exists. Validation adds two row checks after the base tasks. The ID and description go
' through the shared check, with a key check for new rows only. The Tipo column must not be empty.
Option Compare Text
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum


Public Class MntoOTTipo
    Inherits BusinessHelper

#Region "Miembros privados de la clase"

    Private Const cnEntidad As String = "tbMntoOTTipo"

#End Region

#Region "Constructor de la clase"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "   RegisterValidateTasks"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarTipo)
    End Sub

#End Region

#Region "Validación de la entidad"

    '--------------------------------------------------------------------------------
    <Task()> Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        '--------------------------------------------------------------------------------

        Dim odv As New Comunes.DataValidateEntity

        odv.Campos = New String() {"IDTipoOT", "DescTipoOT"}
        odv.Data = data
        ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarDatosClavePrimaria, odv, services)
        'Validar el campo Clave Primaria (IDTipoOT)
        If data.RowState = DataRowState.Added Then
            odv.Entidad = New MntoOTTipo
            odv.ValorKeyField = data("IDTipoOT")
            ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarClavePrimaria, odv, services)
        End If

    End Sub
    <Task()> Public Shared Sub ValidarTipo(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' A Length of zero for the Tipo value fails the row. For example, a blank Tipo raises the
        ' message below and does not pass validation.
        If Length(data("Tipo")) = 0 Then
            ApplicationService.GenerateError("El Tipo es un dato Obligatorio.")
        End If
    End Sub
#End Region

End Class
