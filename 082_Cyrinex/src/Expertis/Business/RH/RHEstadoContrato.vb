' Maintains tbRHEstadoContrato contract states and keeps one default per Estado value. Delete
' tasks block rows flagged Sistema, and validation checks required fields and duplicate codes on
' new rows. The update task TratarEstadoPredeterminado reconciles the Predeterminado flag with the
' default already stored. The shared functions look up the default Alta or Baja state, the Baja
' state marked Excedencia, or the Estado number of a code, returning an empty string or -1 when
' nothing matches.
Option Compare Text
Imports System.Data.SqlTypes
Imports Cyrinex.Expertis.Business.Maquinaria
Imports Cyrinex.Expertis.Engine.IDManagement
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Namespace Expertis.Business.RH
Public Class RHEstadoContrato
    Inherits Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbRHEstadoContrato"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        ' For each row being deleted, a True Sistema column raises the error instead of letting
        ' the row be removed.
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarSistema)
    End Sub
    <Task()> Public Shared Sub ValidarSistema(ByVal dr As DataRow, ByVal services As ServiceProvider)
        If CType(dr("Sistema"), Boolean) Then ApplicationService.GenerateError("No se pueden borrar los registros con la marca 'Sistema' activada.")
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IdEstado")) = 0 Then ApplicationService.GenerateError("El Código es un dato obligatorio.")
        If Length(data("DescEstado")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' Only Added rows are checked, by IdEstado, and any stored row with that code counts
            ' as a duplicate.
            Dim dt As DataTable = New RHEstadoContrato().SelOnPrimaryKey(data("IdEstado"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then ApplicationService.GenerateError("Ya existe este Código en la base de datos.")
        End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf TratarEstadoPredeterminado)
    End Sub

    <Task()> Public Shared Sub TratarEstadoPredeterminado(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            'Al actualizar un registro:
            '   - si es el unico del tipo (estado) marcarlo como predeterminado
            '   - si es el predeterminado, no cambiar nada
            '   - si es el predeterminado y lo desmarcan, marcarlo igual como predeterminado
            '   - si pasa a ser predeterminado, desmarcar el actual predeterminado
            Dim filtro As New Filter
            ' The stored default for the same Estado is read from the database, not from the rows
            ' being saved, so the row being saved can itself be the one found.
            filtro.Add(New StringFilterItem("Estado", data("Estado")))
            filtro.Add(New BooleanFilterItem("Predeterminado", True))
            Dim dtOtros As DataTable = New RHEstadoContrato().Filter(filtro)
            ' When no default is stored for this Estado, the row becomes the default whatever the
            ' user set, as happens for the first state of its kind.
            If dtOtros Is Nothing OrElse dtOtros.Rows.Count = 0 Then
                data("Predeterminado") = True
            Else
                'Técnicamente nunca puede ser Nothing. Value null siempre será False.
                If Length(data("Predeterminado")) = 0 Then data("Predeterminado") = False
                If CType(data("Predeterminado"), Boolean) Then
                    ' If another state holds the default, that state is cleared and saved through
                    ' UpdateTable; only the first row returned is changed. Under Option Compare
                    ' Text, codes that differ only in case count as the same state.
                    If data("IdEstado") <> dtOtros.Rows(0)("IdEstado") Then
                        dtOtros.Rows(0)("Predeterminado") = False
                        UpdateTable(dtOtros)
                    End If
                Else
                    ' Example: when the stored default is edited with its flag cleared, the
                    ' original True differs from the current False, so the flag is set back to
                    ' True. A new row, or a row that stays False, remains non-default.
                    If data.RowState = DataRowState.Modified AndAlso data("Predeterminado") <> data("Predeterminado", DataRowVersion.Original) Then
                        data("Predeterminado") = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The obj argument is not used. Returns the IDEstado of the first default state whose Estado
    ''' is Alta, or String.Empty when none is stored.
    ''' </summary>
    <Task()> Public Shared Function EstadoPredeterminadoAlta(ByVal obj As Object, ByVal services As ServiceProvider) As String
        Dim filtro As New Filter
        filtro.Add("Estado", FilterOperator.Equal, BusinessEnum.enumRHEstadoContrato.Alta)
        filtro.Add("Predeterminado", FilterOperator.Equal, True)
        Dim dt As DataTable = New RHEstadoContrato().Filter(filtro)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Return CType(dt.Rows(0)("IDEstado"), String)
        Else
            Return String.Empty
        End If
    End Function
    ''' <summary>
    ''' Does the same lookup as EstadoPredeterminadoAlta, but for Estado Baja.
    ''' </summary>
    <Task()> Public Shared Function EstadoPredeterminadoBaja(ByVal obj As Object, ByVal services As ServiceProvider) As String
        Dim filtro As New Filter
        filtro.Add("Estado", FilterOperator.Equal, BusinessEnum.enumRHEstadoContrato.Baja)
        filtro.Add("Predeterminado", FilterOperator.Equal, True)
        Dim dt As DataTable = New RHEstadoContrato().Filter(filtro)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Return CType(dt.Rows(0)("IDEstado"), String)
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Matches on Estado Baja and the Excedencia flag only, ignoring Predeterminado, and the first
    ''' row returned wins.
    ''' </summary>
    <Task()> Public Shared Function EstadoPredeterminadoExcedencia(ByVal obj As Object, ByVal services As ServiceProvider) As String
        Dim filtro As New Filter
        filtro.Add("Estado", FilterOperator.Equal, BusinessEnum.enumRHEstadoContrato.Baja)
        filtro.Add("Excedencia", FilterOperator.Equal, True)
        Dim dt As DataTable = New RHEstadoContrato().Filter(filtro)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Return CType(dt.Rows(0)("IDEstado"), String)
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Returns the stored Estado number for the given code, or -1 when no row has that code.
    ''' </summary>
    <Task()> Public Shared Function EstadoDelEstado(ByVal IDEstado As String, ByVal services As ServiceProvider) As Integer
        Dim filtro As New Filter
        filtro.Add("IDEstado", FilterOperator.Equal, IDEstado)
        Dim dt As DataTable = New RHEstadoContrato().Filter(filtro)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Return CType(dt.Rows(0)("Estado"), Integer)
        Else
            Return -1
        End If
    End Function
End Class
End Namespace
