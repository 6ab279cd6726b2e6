' Stores planned work assignments in the tbOperarioPlan entity. ADDTrabajo carries the values for
' a new row. OperarioPlan is a BusinessHelper bound to that entity. It adds FillDefaultValues to
' its add-new process so each new row gets an auto-numbered IDOperarioPlan. It also provides tasks
' to delete a row by key and to add a row from an ADDTrabajo.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL

''' <summary>
''' The constructor sets only its arguments. IDOperarioPlan, Asignado and Delete keep their defaults
''' unless assigned afterwards.
''' </summary>
<System.Serializable()> Public Class ADDTrabajo

    Public IDOperarioPlan As Integer
    Public IDTrabajoOpe As Integer
    Public IDTarea As Integer
    Public IDMntoOTPrev As Integer
    Public Fecha As DateTime
    Public Hora As DateTime
    Public Horas As Double
    Public Asignado As Boolean
    Public Delete As Boolean = False
    Public IDOperario As String

    Public Sub New(ByVal IDTrabajoOpe As Integer, ByVal IDTarea As Integer, ByVal IDMntoOTPrev As Integer, ByVal Fecha As DateTime, ByVal Hora As DateTime, ByVal Horas As Double, ByVal IDOperario As String)
        Me.IDTrabajoOpe = IDTrabajoOpe
        Me.IDTarea = IDTarea
        Me.IDMntoOTPrev = IDMntoOTPrev
        Me.Fecha = Fecha
        Me.Hora = Hora
        Me.Horas = Horas
        Me.IDOperario = IDOperario
    End Sub
End Class
Public Class OperarioPlan
    Inherits BusinessHelper
    Const cnEntidad As String = "tbOperarioPlan"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The key comes from AdminData.GetAutoNumeric, not from the caller.
        data("IDOperarioPlan") = AdminData.GetAutoNumeric
    End Sub

    <Task()> Public Shared Sub BorrarTrabajoPlanificado(ByVal IDOTOPlan As Integer, ByVal services As ServiceProvider)
        Dim odtOT As DataTable
        Dim oBusOT As New OperarioPlan
        odtOT = oBusOT.SelOnPrimaryKey(IDOTOPlan)
        ' A key with no matching row is ignored.
        If odtOT.Rows.Count > 0 Then
            oBusOT.Delete(odtOT)
        End If
    End Sub

    <Task()> Public Shared Sub AddTrabajoPlanificado(ByVal data As ADDTrabajo, ByVal services As ServiceProvider)
        ' A Nothing argument is ignored without error.
        If data Is Nothing Then Exit Sub
        Dim dtAdd As DataTable
        Dim busTrabajos As New OperarioPlan
        ' Row 0 of the table that AddNewForm returns is used as the new record.
        dtAdd = busTrabajos.AddNewForm
        ' A value of -1 leaves the column with whatever the new-row form already holds.
        If data.IDTrabajoOpe <> -1 Then dtAdd.Rows(0)("IDTrabajoOpe") = data.IDTrabajoOpe
        If data.IDTarea <> -1 Then dtAdd.Rows(0)("IDTarea") = data.IDTarea
        If data.IDMntoOTPrev <> -1 Then dtAdd.Rows(0)("IDMntoOTPrev") = data.IDMntoOTPrev
        dtAdd.Rows(0)("Fecha") = data.Fecha
        dtAdd.Rows(0)("Hora") = Format(data.Fecha, "HH:mm:ss")
        dtAdd.Rows(0)("Horas") = data.Horas
        dtAdd.Rows(0)("IDOperario") = data.IDOperario
        busTrabajos.Update(dtAdd)
    End Sub
End Class
