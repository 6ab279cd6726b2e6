' Business object for the evaluator's characteristic rows, stored in tbCfgEvaluadorCaracteristica.
' GetCaracteristicas regenerates them through sp_EstructuraConfigurableCtr with True as the final
' argument, where CfgEvaluadorCondicion makes the same call with False. It then puts the evaluator
' header back into BorradorEvaluador state. A business rule on Valor validates each value as it is
' entered.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Enumeraciones

Public Class CfgEvaluadorCaracteristica
    Inherits BusinessHelper

#Region "DataClass"
    <Serializable()> _
    Public Class DataGetCaracteristicas
        Public IDEvaluador As Integer
        Public IDArticulo As String
        Public IDEstructura As String
        Public IDRuta As String

        Public Sub New(ByVal IDEvaluador As Integer, ByVal IDArticulo As String, ByVal IDEstructura As String, Optional ByVal IDRuta As String = Nothing)
            Me.IDEvaluador = IDEvaluador
            Me.IDArticulo = IDArticulo
            Me.IDEstructura = IDEstructura
            Me.IDRuta = IDRuta
        End Sub
    End Class

#End Region 'DataClass

#Region "Constructor"

    Shadows Const cnEntidad As String = "tbCfgEvaluadorCaracteristica"

    Public Sub New()

        MyBase.New(cnEntidad)

    End Sub

#End Region 'Constructor

    <Task()> Public Shared Sub GetCaracteristicas(ByVal data As DataGetCaracteristicas, ByVal services As ServiceProvider)

#Region "GetCaracteristicas"

        Dim dt As DataTable

        ' No rows are read back, so whatever the procedure produces stays in the database. IDRuta
        ' is Nothing when DataGetCaracteristicas was built without it.
        AdminData.ExecuteNonQuery("sp_EstructuraConfigurableCtr", False, _
                                  data.IDEvaluador, _
                                  data.IDArticulo, _
                                  data.IDEstructura, _
                                  data.IDRuta, _
                                  True)

        ' Estado is set only if the header row exists. UpdateTable then saves the loaded table
        ' either way.
        Dim oEvaluador As New cfgEvaluadorCabecera
        dt = oEvaluador.SelOnPrimaryKey(data.IDEvaluador)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            dt.Rows(0)("Estado") = EnumEstadoEvaluador.BorradorEvaluador
        End If
        BusinessHelper.UpdateTable(dt)

#End Region

    End Sub

#Region "Reglas de Negocio"

    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules

        Dim rules As New BusinessRules
        rules.Add("Valor", AddressOf CambioValor)
        Return rules

    End Function

    ''' <summary>
    ''' Stores the new value first so that ValidaValor sees it on the current record. An empty Valor
    ''' skips validation, so this rule accepts a cleared field.
    ''' </summary>
    <Task()> Public Shared Sub CambioValor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If Length(data.Current("Valor")) > 0 Then
            ValidaValor(data.Current, data.Context)
        End If
    End Sub

#End Region 'Reglas de Negocio

End Class
