' Business object for the evaluator's condition rows, stored in tbCfgEvaluadorCondicion.
' GetCondicionesAcciones calls sp_EstructuraConfigurableCtr with the same evaluator, article,
' structure and route arguments as CfgEvaluadorCaracteristica.GetCaracteristicas, but with False
' as the final flag. It then marks the evaluator header as BorradorEvaluador and saves it.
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

Public Class CfgEvaluadorCondicion
    Inherits BusinessHelper

#Region "DataClass"
    <Serializable()> _
    Public Class DataGetCondicionesAcciones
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


#End Region

#Region "Constructor"

    Shadows Const cnEntidad As String = "tbCfgEvaluadorCondicion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Public Functions"
    <Task()> Public Shared Sub GetCondicionesAcciones(ByVal data As DataGetCondicionesAcciones, ByVal services As ServiceProvider)

#Region "GetCondicionesAcciones"

        Dim dt As DataTable

        ' The final False is the only argument that differs from the GetCaracteristicas call.
        ' Nothing is read back from the procedure.
        AdminData.ExecuteNonQuery("sp_EstructuraConfigurableCtr", False, _
                                  data.IDEvaluador, _
                                  data.IDArticulo, _
                                  data.IDEstructura, _
                                  data.IDRuta, _
                                  False)

        ' The status changes only when the evaluator row is found. UpdateTable is still called
        ' with the loaded table.
        Dim oEvaluador As New cfgEvaluadorCabecera
        dt = oEvaluador.SelOnPrimaryKey(data.IDEvaluador)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            dt.Rows(0)("Estado") = EnumEstadoEvaluador.BorradorEvaluador
        End If
        BusinessHelper.UpdateTable(dt)

#End Region

    End Sub
#End Region 'Public Functions

End Class
