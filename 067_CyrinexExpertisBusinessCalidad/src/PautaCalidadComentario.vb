' Business entity for the tbPautaCalidadComentario table that adds three tasks to the base class's
' add-new, validate and update processes. On add-new, FillDefaultValues reuses
' AsignarValoresVacios. Validation requires an article and a pauta type. On update,
' AsignarValoresVacios gives the row an auto-numeric IDPautaComentario when it has none.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

#End Region

Public Class PautaCalidadComentario
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    ''' <summary>
    ''' Table name handed to the base class constructor; it decides which table this entity reads
    ''' and writes.
    ''' </summary>
    Private Const cnEntidad As String = "tbPautaCalidadComentario"

#Region " Constructores "

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Crear registros "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    ''' <summary>
    ''' Runs AsignarValoresVacios on the new row, so an ID is set here only if the row is already in
    ''' the Added or Modified state.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresVacios, data, services)
    End Sub

#End Region

#Region " Validate "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    ''' <summary>
    ''' A field whose Length is 0 counts as missing, and each missing field is reported through
    ''' ApplicationService with its own message.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDArticulo")) = 0 Then _
            ApplicationService.GenerateError("El Artículo es un dato obligatorio.")
        If Length(data("TipoPauta")) = 0 Then _
            ApplicationService.GenerateError("El Tipo de Pauta es un dato obligatorio.")
    End Sub
#End Region

#Region " Update "

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            ' An IDPautaComentario that already has a value is kept, so saving the row again does
            ' not draw a new number.
            If Length(data("IDPautaComentario")) = 0 Then data("IDPautaComentario") = AdminData.GetAutoNumeric()
        End If
    End Sub

#End Region


End Class
