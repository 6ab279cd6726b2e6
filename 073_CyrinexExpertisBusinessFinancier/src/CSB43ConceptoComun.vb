' Business entity for the CSB43 common-concept table, adding only validation. The validate process
' runs the base tasks and then the two tasks registered here, in order: required fields, then
' duplicate key. Both tasks are shared and work only on the row they are given, so they keep no
' state between calls.
Imports System.Math
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Data
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

Public Class CSB43ConceptoComun
    Inherits BusinessHelper

#Region "Constantes"

    Private Const cnEntidad As String = "tbCSB43ConceptoComun"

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
        ' A field counts as missing when Length returns zero for it. Unlike own concepts, common
        ' concepts also require the contra account.
        If (Length(data("IDConceptoComun")) = 0) Then ApplicationService.GenerateError("El Concepto Común es un dato obligatorio.")
        If (Length(data("DescConceptoComun")) = 0) Then ApplicationService.GenerateError("La Descipción es un dato obligatorio.")
        If (Length(data("CContableContrapartida")) = 0) Then ApplicationService.GenerateError("La C.Contable es un dato obligatorio.")
    End Sub
    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only new rows are checked, because an edited row would find itself by its own key.
        If (data.RowState = DataRowState.Added) Then
            Dim oCSB43ConceptoComun As New CSB43ConceptoComun()
            Dim dtAux As DataTable = oCSB43ConceptoComun.SelOnPrimaryKey(data("IDConceptoComun"))
            If dtAux.Rows.Count > 0 Then
                ApplicationService.GenerateError("El registro introducido ya existe en el sistema.")
            End If
        End If
    End Sub

#End Region

#End Region

End Class
