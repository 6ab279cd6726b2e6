' Business entity for the tbMntoAccionOT table, built on the base business helper. It attaches a
' rule to the IDClaseActivo column and adds one validation task after the base ones. That task
' sends the IDAccionOT and DescAccionOT fields to a shared data check, and sends new rows to a key
' check against a fresh instance of this class. Option Compare Text makes string comparisons in
' this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports System.Data
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Microsoft.VisualBasic.CompilerServices

Public Class MntoAccionOT
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Constantes"
    Private Const cnEntidad As String = "tbMntoAccionOT"
#End Region


#Region "Constructores"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region "Reglas"
    ''' <summary>
    ''' Only the IDClaseActivo column gets a handler, and the handler is shared with other entities
    ''' through Comunes.
    ''' </summary>
    Public Overrides Function [GetBusinessRules]() As Cyrinex.Expertis.Engine.BE.BusinessRules

        Dim rules As New Cyrinex.Expertis.Engine.BE.BusinessRules
        rules.Add("IDClaseActivo", AddressOf Comunes.ComprobarClaseActivo)
        Return rules
    End Function
#End Region

#Region "Validaciones"
    ''' <summary>
    ''' The base tasks are registered first, so ValidarDatos is added after them.
    ''' </summary>
    Protected Overloads Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)
    End Sub

    <Task()> Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oParam As New Comunes.DataValidateEntity
        oParam.Campos = New String(1) {}
        oParam.Campos(0) = "IDAccionOT"
        oParam.Campos(1) = "DescAccionOT"
        oParam.Data = data
        ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarDatosClavePrimaria, oParam, services)
        ' Only rows in Added state get the key check. The same parameter object is reused, so it
        ' still carries Campos and Data when Entidad and ValorKeyField are filled in.
        If data.RowState = DataRowState.Added Then
            oParam.Entidad = New MntoAccionOT
            oParam.ValorKeyField = data("IDAccionOT")

            ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarClavePrimaria, oParam, services)
        End If
    End Sub

#End Region

End Class
