' Holds the business rules for the tbIncidenciaProveedorAccion table, run by the engine as
' registered tasks on each row. When a row is created, a default counter and a fresh
' IDIncidenciaAccion are filled in. Validation requires IDIncidencia and IDTipoAccion. On update,
' only added rows are finished off: they get a key if they still lack one, and an
' IDAccionCorrectora drawn from the counter named in IDContador, which falls back to the default
' counter when none is set.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DataDesign
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General

Public Class IncidenciaProveedorAccion
    Inherits BE.BusinessHelper

    ''' <summary>
    ''' The base constructor receives this table name, so every inherited select and update of this
    ''' helper works on that table.
    ''' </summary>
    Private Const cnEntidad As String = "tbIncidenciaProveedorAccion"

    Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "  Implementación "
    Protected Overrides Sub RegisterAddnewTasks( _
              ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' This task is added after the base addnew tasks, so it runs after whatever defaults the
        ' base registers.
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The counter default is filled first and then the key, both on the same row.
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresVacios, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarContadorPredeterminado(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim cnt As New Contador
        Dim cntData As New Contador.DatosDefaultCounterValue

        cntData.row = data
        ' The counter lookup is keyed by this entity name and the IDAccionCorrectora field, not by
        ' the table constant.
        cntData.EntityName = "IncidenciaProveedorAccion"
        cntData.FieldName = "IDAccionCorrectora"

        ' The row reaches the counter task only through cntData.row.
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, cntData, services)

    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Each new row gets a fresh auto-numeric key here, replacing any value already in the
        ' column.
        data("IDIncidenciaAccion") = AdminData.GetAutoNumeric()
    End Sub
#End Region

#Region "   Validaciones "
    Protected Overrides Sub RegisterValidateTasks( _
        ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The incident is checked before the action type, each with its own message.
        If Length(data("IDIncidencia")) = 0 Then
            ApplicationService.GenerateError("La Incidencia es un dato obligatorio.")
        End If

        If Length(data("IDTipoAccion")) = 0 Then
            ApplicationService.GenerateError("El Tipo Acción es un dato obligatorio.")
        End If

    End Sub
#End Region

#Region "   Actualización "
    Protected Overrides Sub RegisterUpdateTasks( _
       ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf ValidarPorContador)
    End Sub

    <Task()> Public Shared Sub ValidarPorContador(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Modified and deleted rows skip this block, so an existing row keeps its key and action
        ' number.
        If data.RowState = DataRowState.Added Then
            ' The DBNull test comes first, so rows whose key column was never filled also get a
            ' key.
            If IsDBNull(data("IDIncidenciaAccion")) OrElse Length(data("IDIncidenciaAccion")) = 0 Then
                data("IDIncidenciaAccion") = AdminData.GetAutoNumeric()
            End If

            If Length(data("IDAccionCorrectora")) = 0 Then
                ' An empty IDContador means no counter was chosen, so the default counter is
                ' loaded into the row first.
                If Length(data("IDContador")) = 0 Then
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
                End If
                ' The counter identified by IDContador supplies the IDAccionCorrectora value.
                data("IDAccionCorrectora") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(data("IDContador")), services)
                ' An empty result means the counter produced no value, which is reported as a
                ' badly configured counter.
                If Length(data("IDAccionCorrectora")) = 0 Then
                    ApplicationService.GenerateError("No existe un contador bien configurado para esta entidad.")
                End If
            End If
        End If

    End Sub
#End Region

End Class
