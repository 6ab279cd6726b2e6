' Maintains the tbMaestroDecisionCalidad master table. Before a save, validation requires
' IDDecision and DescDecision and rejects a new row whose IDDecision already exists.
Imports Cyrinex.Expertis.Engine.BE
Imports System.Data
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine


Public Class DecisionCalidad
    Inherits BusinessHelper

#Region "Constantes"
    Private Const cnEntidad As String = "tbMaestroDecisionCalidad"
#End Region

#Region "Constructores"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region
#Region "RegisterValidateTask"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        ' The required-field check runs first, so an empty IDDecision is reported before any
        ' lookup by it.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDDecision")) = 0 Then ApplicationService.GenerateError("La Decisión es un dato obligatorio.")
        If Length(data("DescDecision")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only added rows are looked up, since an edited row would always find its own key. Any
        ' row returned by SelOnPrimaryKey counts as a duplicate.
        If data.RowState = DataRowState.Added Then
            Dim mobj As New DecisionCalidad
            Dim dtClave As DataTable = mobj.SelOnPrimaryKey(data("IDDecision"))
            If Not dtClave Is Nothing AndAlso dtClave.Rows.Count > 0 Then _
                           ApplicationService.GenerateError("El Código introducido ya existe.")
        End If

    End Sub

#End Region


End Class
