' Business entity for table tbMaestroVersionEDI that appends, after the inherited update tasks, a
' step giving new or modified rows a numeric IDVersion when none is set.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports System.Data

Public Class EDIVersiones

    Inherits BusinessHelper

#Region " Constantes "

    Private Const cnEntidad As String = "tbMaestroVersionEDI"

#End Region


    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub


#Region " Tareas "

    ''' <summary>
    ''' Registro de las tareas a realizar por Update
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)

        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)

    End Sub


    ''' <summary>
    ''' Tarea a añadir al final del UpdateProcess
    ''' </summary>
    <Task()> Friend Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Unchanged and deleted rows are skipped; for added or modified rows an existing IDVersion
        ' is kept, and only an empty one receives AdminData.GetAutoNumeric.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then

            If Length(data("IDVersion")) = 0 Then
                data("IDVersion") = AdminData.GetAutoNumeric
            End If

        End If

    End Sub

#End Region

End Class
