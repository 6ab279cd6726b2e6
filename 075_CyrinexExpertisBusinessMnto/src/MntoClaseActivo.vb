' Business entity for the tbMntoClaseActivo table. Its one added validation task checks the
' IDClaseActivo and DescClaseActivo fields, and checks the key of a newly added row, after the
' base validation. The IDClaseActivo column validated here is the one that other entities send to
' Comunes.ComprobarClaseActivo.
Option Compare Text

Imports System.Data
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Microsoft.VisualBasic.CompilerServices

Public Class MntoClaseActivo
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Constantes"
    Private Const cnEntidad As String = "tbMntoClaseActivo"
#End Region


#Region "Constructores"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region


#Region "Validaciones"
    Protected Overloads Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)

    End Sub


    <Task()> Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oParam As New Comunes.DataValidateEntity
        ' The array holds two names, index 0 for the key and index 1 for the description.
        oParam.Campos = New String(1) {}
        oParam.Campos(0) = "IDClaseActivo"
        oParam.Campos(1) = "DescClaseActivo"
        oParam.Data = data
        ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarDatosClavePrimaria, oParam, services)
        ' The key value is read from the row only for added rows and handed over together with a
        ' fresh entity instance.
        If data.RowState = DataRowState.Added Then
            oParam.Entidad = New MntoClaseActivo
            oParam.ValorKeyField = data("IDClaseActivo")
            ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarClavePrimaria, oParam, services)
        End If

    End Sub

#End Region

End Class
