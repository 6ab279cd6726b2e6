' Business entity for tbAMFECausa. Its validation task requires a description and a failure mode
' on each row. Its update task assigns a generated IDCausa to new or edited rows that lack one.
' Both tasks are static and act only on the DataRow the engine passes in.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class AMFECausa
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbAMFECausa"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Validación"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    ''' <summary>
    ''' A field whose Length is 0 is treated as absent; the two fields are tested separately, so
    ''' each has its own message.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("DescCausa")) = 0 Then
            ApplicationService.GenerateError("La descripción es un dato obligatorio.")
        End If

        If Length(data("IDModoFallo")) = 0 Then
            ApplicationService.GenerateError("El Modo Fallo es un dato obligatorio.")
        End If

    End Sub

#End Region

#Region "Actualización"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Rows in any other state, such as Deleted, are skipped, so identifiers are only filled in
        ' for inserted or edited rows.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then

            If Length(data("IDCausa")) = 0 Then
                data("IDCausa") = AdminData.GetAutoNumeric
            End If

        End If

    End Sub

#End Region

End Class
