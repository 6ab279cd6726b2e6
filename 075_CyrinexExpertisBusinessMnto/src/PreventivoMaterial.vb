' Validation and key assignment for rows of the "tbPreventivoMaterial" entity. On validate each
' row needs an article and a non-zero quantity, and a newly added row must name an article that
' Articulo.SelOnPrimaryKey finds. On update, a blank IDLineaArticulo is filled from
' AdminData.GetAutoNumeric.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports System.Data

Public Class PreventivoMaterial
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbPreventivoMaterial"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    'llamadas al validar
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data!IDArticulo) = 0 Then ApplicationService.GenerateError("El artículo es obligatorio")
        ' OrElse short-circuits, so the comparison with 0 only runs on a non-empty quantity and
        ' never against a blank value.
        If Length(data!QCantidad) = 0 OrElse data!QCantidad = 0 Then ApplicationService.GenerateError("Debe introducir una Cantidad.")

    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' The article is only looked up for added rows, so editing an existing row does not check
        ' the article again.
        If data.RowState = DataRowState.Added Then
            Dim dtT As DataTable

            Dim oAr As Articulo

            oAr = New Articulo
            dtT = oAr.SelOnPrimaryKey(data!IDArticulo)

            ' A missing table and an empty table are both treated as a non-existent article.
            If dtT Is Nothing OrElse dtT.Rows.Count = 0 Then ApplicationService.GenerateError("El artículo introducido no existe")
        End If

    End Sub


    'llamadas al actualizar
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Unlike the line entity, this step does not check RowState, so any row saved with an
        ' empty IDLineaArticulo gets a new number, modified rows included.
        If Length(data!IDLineaArticulo) = 0 Then data!IDLineaArticulo = AdminData.GetAutoNumeric
    End Sub

End Class
