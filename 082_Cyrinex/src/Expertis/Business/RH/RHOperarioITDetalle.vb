' Stores the detail lines of tbRHOperarioITDetalle, each tied to an IDOperarioIT, an IDTipoParte
' and a FechaParte. Rows saved through the base BusinessHelper processes must have FechaParte. On
' update, an empty IDOperarioITDetalle key is filled first, then a row carrying the Alta code is
' checked against stored Alta rows of the same IDOperarioIT. The shared tasks under Funciones let
' other code add, delete or retarget lines directly: infoDetalleParte is the input for
' ADDLineaDetalle, and infoLineaDetalle is the input for the delete and update tasks. Option
' Compare Text makes every string comparison here case-insensitive.
Option Compare Text

Imports System.Math

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum

Namespace Expertis.Business.RH
Public Class RHOperarioITDetalle
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHOperarioITDetalle"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Input for BorrarLineaDetalle, UpdateFechaParte and UpdateTipoParte. No constructor sets the
    ''' two Anterior fields, so a caller must assign them before calling the update task that uses
    ''' them.
    ''' </summary>
    <Serializable()> Public Class infoLineaDetalle
        Public IDOperarioIT As Integer
        Public IDTipoParte As String
        Public IDTipoParteAnterior As String
        Public FechaParte As Date
        Public FechaParteAnterior As Date
        Public Sub New(ByVal IDOperarioIT As Integer, ByVal IDTipoParte As String)
            Me.IDOperarioIT = IDOperarioIT
            Me.IDTipoParte = IDTipoParte
        End Sub
        Public Sub New(ByVal IDOperarioIT As Integer, ByVal IDTipoParte As String, ByVal FechaParte As Date)
            Me.IDOperarioIT = IDOperarioIT
            Me.IDTipoParte = IDTipoParte
            Me.FechaParte = FechaParte
        End Sub
    End Class

    ''' <summary>
    ''' Input for ADDLineaDetalle. NumParte starts at 0, and IDTipoParte may be left empty;
    ''' ADDLineaDetalle can then resolve it from TipoParte and write it back into this same object.
    ''' </summary>
    <Serializable()> Public Class infoDetalleParte
        Public IDOperarioIT As Integer
        Public FechaParte As Date
        Public TipoParte As enumRHTipoParte
        Public NumParte As Integer = 0
        Public IDTipoParte As String
        Public Sub New(ByVal IDOperarioIT As Integer, ByVal FechaParte As Date, ByVal TipoParte As enumRHTipoParte)
            Me.IDOperarioIT = IDOperarioIT
            Me.FechaParte = FechaParte
            Me.TipoParte = TipoParte
        End Sub
    End Class

#Region "Métodos de Validate"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)

    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' FechaParte is the only column checked at validation, and it counts as missing when
        ' Length gives 0.
        If Length(data("FechaParte")) = 0 Then
            ApplicationService.GenerateError("La Fecha Parte es un dato obligatorio.")
        End If

    End Sub

#End Region

#Region "Métodos de actualización"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        ' The key is filled before the Alta check, and both tasks run after the tasks registered
        ' by the base class.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
        updateProcess.AddTask(Of DataRow)(AddressOf ValidarParteAltaRepetido)

    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' Only added rows with no key get one, so a key supplied by the caller is kept and
            ' edited rows are never renumbered.
            If Length(data("IDOperarioITDetalle")) = 0 Then data("IDOperarioITDetalle") = AdminData.GetAutoNumeric()
        End If
    End Sub

    <Task()> Public Shared Sub ValidarParteAltaRepetido(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim TipoParte As String
        Dim blnValidarValor As Boolean
        ' Fetches the IDTipoParte code configured for Alta; rows carrying any other code skip the
        ' whole check.
        TipoParte = ProcessServer.ExecuteTask(Of enumRHTipoParte, String)(AddressOf RHTipoParte.GetTipoParte, enumRHTipoParte.Alta, services)

        If TipoParte = data("IDTipoParte") Then
            blnValidarValor = True
            If data.RowState = DataRowState.Modified Then
                ' An edited row whose type did not change is skipped. Appending String.Empty lets
                ' a null original value compare as an empty string.
                If data("IDTipoParte") = data("IDTipoParte", DataRowVersion.Original) & String.Empty Then
                    blnValidarValor = False
                End If
            End If
            If blnValidarValor = True Then
                Dim FT As New Filter
                FT.Add(New StringFilterItem("IDTipoParte", TipoParte))
                FT.Add(New NumberFilterItem("IDOperarioIT", data("IDOperarioIT")))
                ' The row being saved is never among the results, because a new row is not stored
                ' yet and an edited row only gets here when its stored type differs from Alta.
                Dim dt As DataTable = New RHOperarioITDetalle().Filter(FT)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    Dim ctx As UpdateProcessContext = services.GetService(Of UpdateProcessContext)()
                    ' Finding an existing Alta line sets Updated on the shared
                    ' UpdateProcessContext instead of raising an error.
                    ctx.Updated = True
                End If
            End If
        End If
    End Sub

#End Region

#Region "Funciones"

    <Task()> Public Shared Sub BorrarLineaDetalle(ByVal data As infoLineaDetalle, ByVal services As ServiceProvider)

        ' Nothing is deleted unless IDOperarioIT is positive and IDTipoParte is non-empty, so the
        ' filter below never runs with a zero ID or an empty type.
        If Not data.IDOperarioIT > 0 OrElse Length(data.IDTipoParte) <= 0 Then Exit Sub

        Dim dt As DataTable
        Dim FT As New Filter
        Dim oBo As RHOperarioITDetalle

        FT.Add(New NumberFilterItem("IDOperarioIT", data.IDOperarioIT))
        FT.Add(New StringFilterItem("IDTipoParte", data.IDTipoParte))

        oBo = New RHOperarioITDetalle
        dt = oBo.Filter(FT)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' Every row that matches the operario and type pair is deleted, not just the first
            ' one.
            oBo.Delete(dt)
        End If

    End Sub

    <Task()> Public Shared Sub UpdateFechaParte(ByVal data As infoLineaDetalle, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim FT As New Filter

        FT.Add(New NumberFilterItem("IDOperarioIT", data.IDOperarioIT))
        FT.Add(New StringFilterItem("IDTipoParte", data.IDTipoParte))
        ' The row is located by its previous date, so FechaParteAnterior must hold the stored
        ' value. If no row matches, the call changes nothing.
        FT.Add(New StringFilterItem("FechaParte", data.FechaParteAnterior))

        dt = New RHOperarioITDetalle().Filter(FT)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' Only the first match is changed. For example, if two rows share the same operario,
            ' type and old date, the second keeps the old date.
            dt.Rows(0)("FechaParte") = data.FechaParte
            BusinessHelper.UpdateTable(dt)
        End If

    End Sub

    <Task()> Public Shared Sub UpdateTipoParte(ByVal data As infoLineaDetalle, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim FT As New Filter

        FT.Add(New NumberFilterItem("IDOperarioIT", data.IDOperarioIT))
        ' The row is located by the old type in IDTipoParteAnterior. Only the first matching row
        ' gets the new IDTipoParte, and with no match the call does nothing.
        FT.Add(New StringFilterItem("IDTipoParte", data.IDTipoParteAnterior))

        dt = New RHOperarioITDetalle().Filter(FT)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            dt.Rows(0)("IDTipoParte") = data.IDTipoParte
            BusinessHelper.UpdateTable(dt)
        End If

    End Sub

    <Task()> Public Shared Sub ADDLineaDetalle(ByVal data As infoDetalleParte, ByVal services As ServiceProvider)
        Dim dt As DataTable

        ' AddNewForm supplies the table holding the single new row, and its key is assigned
        ' directly here.
        dt = New RHOperarioITDetalle().AddNewForm()

        dt.Rows(0)("IDOperarioITDetalle") = AdminData.GetAutoNumeric()
        dt.Rows(0)("IDOperarioIT") = data.IDOperarioIT
        dt.Rows(0)("FechaParte") = data.FechaParte

        ' AndAlso binds tighter than OrElse. The lookup therefore runs when TipoParte equals
        ' Nothing (the enum's zero value), or when it is Alta and no IDTipoParte was given. An
        ' Alta line with a given code keeps that code, while a zero TipoParte replaces any given
        ' code.
        If data.TipoParte = Nothing OrElse data.TipoParte = enumRHTipoParte.Alta AndAlso Length(data.IDTipoParte) = 0 Then
            data.IDTipoParte = ProcessServer.ExecuteTask(Of enumRHTipoParte, String)(AddressOf RHTipoParte.GetTipoParte, data.TipoParte, services)
        End If
        If Length(data.IDTipoParte) > 0 Then
            dt.Rows(0)("IDTipoParte") = data.IDTipoParte
        End If

        ' The line is saved only if a type code ended up on the row. For example, a TipoParte that
        ' is neither Alta nor Nothing, with an empty IDTipoParte, leaves the column empty, and
        ' nothing is written.
        If Length(dt.Rows(0)("IDTipoParte")) > 0 Then
            dt.Rows(0)("NumParte") = data.NumParte

            BusinessHelper.UpdateTable(dt)
        End If
    End Sub

#End Region

End Class
End Namespace
