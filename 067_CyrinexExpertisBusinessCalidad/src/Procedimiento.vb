' Business entity for the tbMaestroProcedimiento master table, whose key IDProcedimiento can come
' from a counter. On add-new the default counter for entity Procedimiento is loaded into the row.
' Validation requires the code and description and rejects a new code that is already in the
' database. On update, ValidarPorContador turns the row's counter into the key for new rows, which
' covers rows created without going through add-new.
Option Compare Text

#Region " Imports "
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
#End Region

Public Class Procedimiento
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbMaestroProcedimiento"

#Region " Constructores "

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Validaciones "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDProcedimiento")) = 0 Then _
            ApplicationService.GenerateError("El Procedimiento es un dato obligatorio.")
        If Length(data("DescProcedimiento")) = 0 Then _
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub

    ''' <summary>
    ''' Only new rows are checked, by reading the table with the row's IDProcedimiento as primary
    ''' key; any row returned means the code is already taken.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dtProc As DataTable = New Procedimiento().SelOnPrimaryKey(data("IDProcedimiento"))
            If Not dtProc Is Nothing AndAlso dtProc.Rows.Count > 0 Then ApplicationService.GenerateError("El Código introducido ya existe.")
        End If
    End Sub

#End Region

#Region " Add New "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
    End Sub

    ''' <summary>
    ''' Fills a DatosDefaultCounterValue with the row and the entity and field names, so the counter
    ''' logic receives the row itself along with the entity and field it numbers.
    ''' </summary>
    <Task()> Public Shared Sub AsignarContadorPredeterminado(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim Contador As New Contador
        Dim data2 As New Contador.DatosDefaultCounterValue
        data2.row = data
        data2.EntityName = "Procedimiento"
        data2.FieldName = "IDProcedimiento"
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, data2, services)
    End Sub

#End Region

#Region " Update "

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf ValidarPorContador)
    End Sub

    <Task()> Public Shared Sub ValidarPorContador(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Validamos que exista por contador porque cuando se puede crear 
        ' directamente un Articulo no se pasa por el addnew
        If data.RowState = DataRowState.Added Then
            ' With no code given, the counter decides the code. The default counter is loaded
            ' first if IDContador is empty, and if the counter still yields no value the save
            ' fails with an error.
            If Length(data("IDProcedimiento")) = 0 Then
                If Length(data("IDContador")) = 0 Then
                    ' Asignamos el Contador por Defecto ...
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
                End If
                data("IDProcedimiento") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
                If Length(data("IDProcedimiento")) = 0 Then ApplicationService.GenerateError("No existe un contador bien configurado para esta entidad.")
            Else
                ' With a code given, a set IDContador still wins and replaces the typed code. For
                ' example, a row with IDProcedimiento P1 and a counter gets the ID returned by
                ' Contador.CounterValueID instead of P1.
                If Length(data("IdContador")) > 0 Then
                    data("IDProcedimiento") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
                End If
                ' The final code, whether typed or from the counter, must not exist yet; the error
                ' call receives the code as an argument alongside the message.
                Dim dtProc As DataTable = New Procedimiento().SelOnPrimaryKey(data("IDProcedimiento"))
                If Not IsNothing(dtProc) AndAlso dtProc.Rows.Count > 0 Then
                    ApplicationService.GenerateError("El Procedimiento'|' ya existe en la Base de Datos.", data("IDProcedimiento"))
                End If
            End If
        End If
    End Sub
#End Region

End Class
