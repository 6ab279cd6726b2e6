' Declares the business entity for the tbMntoEstadoActivo table and its save validation. The
' constructor binds the base helper to that table name, RegisterValidateTasks adds ValidarDatos to
' the validate process, and ValidarDatos runs a shared field check on two columns. Then, for new
' rows only, it runs a primary-key check through the same parameter object.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Data


Public Class MntoEstadoActivo
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper


#Region "Constantes"
    Private Const cnEntidad As String = "tbMntoEstadoActivo"
#End Region


#Region "Constructores"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region "Validaciones"
    Protected Overloads Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        ' Base tasks are registered first, and ValidarDatos is appended after them.
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)
    End Sub

    <Task()> Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' IDEstadoActivo and DescEstadoActivo are checked on every save, whatever the row
        ' state.
        Dim oParam As New Comunes.DataValidateEntity
        ' Two slots, indices 0 and 1.
        oParam.Campos = New String(1) {}
        oParam.Campos(0) = "IDEstadoActivo"
        oParam.Campos(1) = "DescEstadoActivo"
        oParam.Data = data
        ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarDatosClavePrimaria, oParam, services)
        ' Only new rows get ValidarClavePrimaria. oParam is reused and keeps Campos and Data.
        If data.RowState = DataRowState.Added Then
            ' A fresh instance bound to tbMntoEstadoActivo serves as the entity for the key check.
            oParam.Entidad = New MntoEstadoActivo
            oParam.ValorKeyField = data("IDEstadoActivo")
            ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarClavePrimaria, oParam, services)
        End If
    End Sub
#End Region

End Class
