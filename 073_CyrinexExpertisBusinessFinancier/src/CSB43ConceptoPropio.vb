' Business entity for the CSB43 own-concept table, adding only validation. After the base tasks,
' it checks that the ID and description are present, then that a new row's key is not already
' stored. Both tasks are shared and act only on the row passed in.
Imports System.Math
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Data
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

Public Class CSB43ConceptoPropio
    Inherits BusinessHelper

#Region "Constantes"

    Private Const cnEntidad As String = "tbCSB43ConceptoPropio"

#End Region

#Region "Constructores públicos"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Tareas"

#Region "Validaciones"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
    End Sub
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If (Length(data("IDConceptoPropio")) = 0) Then ApplicationService.GenerateError("El Concepto Propio es un dato obligatorio.")
        If (Length(data("DescConceptoPropio")) = 0) Then ApplicationService.GenerateError("La Descipción es un dato obligatorio.")
    End Sub
    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The duplicate check applies only to Added rows. A fresh instance looks up
        ' IDConceptoPropio by primary key, and any returned row means the key is already taken.
        If (data.RowState = DataRowState.Added) Then
            Dim oCSB43ConceptoPropio As New CSB43ConceptoPropio()
            Dim dtAux As DataTable = oCSB43ConceptoPropio.SelOnPrimaryKey(data("IDConceptoPropio"))
            If dtAux.Rows.Count > 0 Then
                ApplicationService.GenerateError("El registro introducido ya existe en el sistema.")
            End If
        End If
    End Sub

#End Region

#End Region

End Class
