' Business entity for the tbMntoProyecto table, which fills in numbering fields rather than
' validating them. On add-new, AsignarContador looks up the default counter for "Mntoproyecto",
' stores its IDContador in the row and sets numproyecto from that counter. On update, two tasks
' act only on rows still in Added state. An empty IDProyecto gets an auto-number from the data
' layer, and NumProyecto is requested again from the counter held in IDContador, replacing the
' value set at add-new.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Data
Imports Cyrinex.Expertis.Business.General
Imports Microsoft.VisualBasic.CompilerServices
Imports Cyrinex.Expertis.Engine


Public Class MntoProyecto
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Constantes"
    Private Const cnEntidad As String = "tbMntoProyecto"
#End Region

#Region "Constructores"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region "Alta"
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarContador)
    End Sub

    ''' <summary>
    ''' When no default counter exists (null or empty table), the row is left untouched. IDContador
    ''' then stays empty, so AsignarNumProyecto later skips numbering.
    ''' </summary>
    <Task()> Public Shared Sub AsignarContador(ByVal data As DataRow, ByVal services As ServiceProvider)

        Dim dtCounter As DataTable
        dtCounter = ProcessServer.ExecuteTask(Of String, System.Data.DataTable)(AddressOf Contador.CounterDefault, "Mntoproyecto", services)
        If Not dtCounter Is Nothing AndAlso dtCounter.Rows.Count > 0 Then
            ' Appending String.Empty stores the counter id as a string, which CStr then reads for
            ' the next call.
            data("IDContador") = dtCounter.Rows(0)("IDContador") & String.Empty
            data("numproyecto") = ProcessServer.ExecuteTask(Of String, String)(AddressOf General.Contador.CounterValueID, CStr(data("IDContador")), services)
        End If
    End Sub

#End Region

#Region "Actualizar"
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' The key task is added before the number task, and both ignore rows that are not in Added
        ' state.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarNumProyecto)
    End Sub


    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' Only an empty id is replaced; an IDProyecto already present on the row is kept as it
            ' is.
            If Length(data("IDProyecto")) = 0 Then
                data("IDProyecto") = Engine.DAL.AdminData.GetAutoNumeric
            End If
        End If
    End Sub

    <Task()> Public Shared Sub AsignarNumProyecto(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' With no counter recorded on the row, NumProyecto keeps whatever value it already
            ' holds.
            If Length(data("IDContador")) > 0 Then
                data("NumProyecto") = ProcessServer.ExecuteTask(Of String, String) _
                    (AddressOf General.Contador.CounterValueID, CStr(data("IDContador")), services)
            End If
        End If
    End Sub

#End Region


End Class
