Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


''' <summary>
''' Entidad donde se guardan las relaciones de documentos con las categorías (visibles en el explorador). AdminData.
''' </summary>
Public Class DcmDocumentoCategoria
    Inherits BusinessHelper


#Region "Constantes"

    ''' <summary>
    ''' Passed to the base constructor as the entity name for the document-category links.
    ''' </summary>
    Private Const cnEntidad As String = "tbDcmDocumentoCategoria"

#End Region

#Region "Constructor de la clase"

    ''' <summary>
    ''' Constructor de la clase.
    ''' Inicializa los campos de la BD y registra las tareas que se ejecutarán en el Update
    ''' </summary>
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Tareas"


    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Engine.BE.BusinessProcesses.Process)
        ' The base tasks are registered first, and the numbering task is added after them.
        MyBase.RegisterUpdateTasks(updateProcess)

        ' Adds numbering to the update process as a task on DataRow data.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarAutoNumerico)
    End Sub

    <Task()> Public Shared Sub AsignarAutoNumerico(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only inserted rows with an empty IDArbolDocumento get a number. A given value such
        ' as 57 is kept, and modified rows are never renumbered.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDArbolDocumento")) = 0 Then
            data("IDArbolDocumento") = AdminData.GetAutoNumeric()
        End If
    End Sub

#End Region

End Class
