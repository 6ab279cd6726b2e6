' Business entity for tbPautaControlEntrega. Its update process gives Added or Modified rows an
' auto-numeric IDControlEntrega when the field is empty. Its delete process has
' ActualizarSecuenciar registered after the base class's delete tasks.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

#End Region

Public Class PautaControlEntrega
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    ''' <summary>
    ''' Table name passed to the base constructor; it selects the table this entity reads and
    ''' writes.
    ''' </summary>
    Private Const cnEntidad As String = "tbPautaControlEntrega"

#Region " Constructores "

    Public Sub New()
        MyBase.New(cnEntidad)

    End Sub

#End Region

#Region " Update "

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only new or edited rows are touched, and an IDControlEntrega that already has a value is
        ' kept, so saving a row again does not renumber it.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDControlEntrega")) = 0 Then data("IDControlEntrega") = AdminData.GetAutoNumeric()
        End If
    End Sub

#End Region

#Region " Delete "

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarSecuenciar)
    End Sub

    <Task()> Public Shared Sub ActualizarSecuenciar(ByVal data As DataRow, ByVal services As ServiceProvider)
    End Sub

    <Task()> Public Shared Function Secuenciar(ByVal DtData As DataTable, ByVal services As ServiceProvider) As DataTable

    End Function

#End Region

End Class
