' Business entity for the tbPautaCalidadNivel table. Its validate task requires IDArticulo. Its
' update task gives Added or Modified rows an auto-numeric IDPautaNivel when that field is empty,
' so callers need not supply the key.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

#End Region

Public Class PautaCalidadNivel
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    ''' <summary>
    ''' Table name passed to the base constructor; it fixes which table this entity works on.
    ''' </summary>
    Private Const cnEntidad As String = "tbPautaCalidadNivel"

#Region " Constructores "

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Validate "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDArticulo")) = 0 Then _
            ApplicationService.GenerateError("El Artículo es un dato obligatorio.")

    End Sub

#End Region

#Region " Update "

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Unchanged, Deleted or Detached rows are skipped, and an existing IDPautaNivel is never
        ' overwritten, so the ID is drawn only once per row.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDPautaNivel")) = 0 Then data("IDPautaNivel") = AdminData.GetAutoNumeric()
        End If
    End Sub

#End Region


End Class
