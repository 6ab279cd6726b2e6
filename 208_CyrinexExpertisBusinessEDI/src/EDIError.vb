' Business entity for table tbEDIError that fills in a missing IDError on new or edited rows
' during update, and offers a task that deletes stored error rows. RegisterUpdateTasks registers
' the inherited tasks first and then appends AsignarValoresVacios, so key assignment comes after
' every base update task.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports System.Data

Public Class EDIError

    Inherits BusinessHelper

#Region " Constantes "

    Private Const cnEntidad As String = "tbEDIError"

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
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then

            ' A row that already has an IDError keeps it; only an empty one gets a new number from
            ' AdminData.GetAutoNumeric.
            If Length(data("IDError")) = 0 Then
                data("IDError") = AdminData.GetAutoNumeric
            End If

        End If

    End Sub

    <Task()> Public Shared Sub DeleteErrores(ByVal data As Object, ByVal services As ServiceProvider)

        Dim oBE As New EDIError
        Dim dtErrores As DataTable

        ' Filter is called with no criteria, and whatever table comes back is deleted through the
        ' same entity.
        dtErrores = oBE.Filter(CStr(Nothing), Nothing, Nothing)

        If Not dtErrores Is Nothing Then
            oBE.Delete(dtErrores)
        End If

    End Sub

#End Region

End Class
