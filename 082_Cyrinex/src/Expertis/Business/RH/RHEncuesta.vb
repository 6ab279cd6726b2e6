' Deletes and regenerates survey records for one survey type and date, and gives new rows in
' tbRHEncuesta an auto-numeric IDEncuesta when they are saved. GenerarEncuestas is the entry point
' and always deletes before it generates. For non-anonymous runs, the target lists in infoEncuesta
' (operators, clients, suppliers or accounts) drive both the delete filter and one
' stored-procedure call per target. Anonymous runs skip the delete and make a single procedure
' call. The NombreCampoOrigen value set by each infoEncuesta constructor names the survey column
' that deletion matches against the chosen target list.
Imports Cyrinex.Expertis.Engine.BE


Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Namespace Expertis.Business.RH
Public Class RHEncuesta
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbRHEncuesta"
    
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
    
    ''' <summary>
    ''' The base tasks run first, then the ID assignment for each updated row.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub
    
    ''' <summary>
    ''' Only added rows with an empty IDEncuesta get a new number from AdminData.GetAutoNumeric; a
    ''' supplied ID is kept, and modified rows are left alone.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDEncuesta")) = 0 Then data("IDEncuesta") = AdminData.GetAutoNumeric
        End If
    End Sub
    
    ''' <summary>
    ''' Deleting first means regenerating for the same type, date and targets replaces the earlier
    ''' surveys instead of adding a second copy.
    ''' </summary>
    <Task()> Public Shared Sub GenerarEncuestas(ByVal info As infoEncuesta, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of infoEncuesta)(AddressOf BorrarEncuestasGeneradas, info, services)
        If info.Anonimas Then
            ProcessServer.ExecuteTask(Of infoEncuesta)(AddressOf EjecutarProcedimientoEncuestasAnonimas, info, services)
        Else
            ProcessServer.ExecuteTask(Of infoEncuesta)(AddressOf EjecutarProcedimientoEncuestas, info, services)
        End If
    End Sub
    
    ''' <summary>
    ''' Works only for non-anonymous runs. It selects surveys of the given type and date, narrows
    ''' them by action or by target, and deletes them through the business object.
    ''' </summary>
    <Task()> Public Shared Sub BorrarEncuestasGeneradas(ByVal info As infoEncuesta, ByVal services As ServiceProvider)
        If Not (info.Anonimas) Then
            Dim filtro As String = String.Empty
            Dim TilFilter As New Filter
            TilFilter.Add(New StringFilterItem("IDTipoEncuesta", info.IDTipoEncuesta))
            TilFilter.Add(New DateFilterItem("Fecha", info.Fecha))
            ' A positive IDAccion takes precedence: only the action is filtered, and the
            ' origin-based target subquery further down is not appended.
            If info.IDAccion > 0 Then
                TilFilter.Add(New NumberFilterItem("IDAccion", info.IDAccion))
            ElseIf info.Origen = infoEncuesta.enumOrigenEncuesta.AccionFormativa Or _
                   info.Origen = infoEncuesta.enumOrigenEncuesta.Operario Then
                ' Operator, company and section conditions are combined in one filter, so
                ' IDOperario {"A","B"} with IDEmpresa "E1" selects only A or B where that row's
                ' IDEmpresa is E1. If none are given, filtro stays empty and every survey of that
                ' type and date is deleted.
                Dim f As New Filter
                If Length(info.IDOperario) > 0 Then f.Add(New InListFilterItem("IDOperario", info.IDOperario, FilterType.String))
                If Length(info.IDEmpresa) > 0 Then f.Add(New StringFilterItem("IDEmpresa", info.IDEmpresa))
                If Length(info.IDSeccion) > 0 Then f.Add(New StringFilterItem("IDSeccion", info.IDSeccion))
                If f.Count > 0 Then
                    filtro = "SELECT IDOperario FROM tbMaestroOperario"
                    filtro &= " WHERE " & AdminData.ComposeFilter(f)
                End If
            ElseIf info.Origen = infoEncuesta.enumOrigenEncuesta.Cliente Then
                filtro = "SELECT IDCliente FROM tbMaestroCliente"
                filtro &= " WHERE " & AdminData.ComposeFilter(New InListFilterItem("IDCliente", info.IDCliente, FilterType.String))
            ElseIf info.Origen = infoEncuesta.enumOrigenEncuesta.Proveedor Then
                filtro = "SELECT IDProveedor FROM tbMaestroProveedor"
                filtro &= " WHERE " & AdminData.ComposeFilter(New InListFilterItem("IDProveedor", info.IDProveedor, FilterType.String))
            ElseIf info.Origen = infoEncuesta.enumOrigenEncuesta.Cuenta Then
                ' Account targets come from IDCuenta but are matched against IDEmpresa in
                ' tbMaestroEmpresa, which agrees with NombreCampoOrigen "IDEmpresa" for Cuenta.
                filtro = "SELECT IDEmpresa FROM tbMaestroEmpresa"
                filtro &= " WHERE " & AdminData.ComposeFilter(New InListFilterItem("IDEmpresa", info.IDCuenta, FilterType.String))
            End If
            Dim strSQL As String = "SELECT * FROM tbRHEncuesta"
            strSQL &= " WHERE " & AdminData.ComposeFilter(TilFilter)
            If info.IDAccion = 0 Then
                If info.Anonimas Then
                    strSQL &= " AND " & info.NombreCampoOrigen & " IS NULL"
                ElseIf Length(filtro) > 0 Then
                    ' The subquery restricts the survey column named by NombreCampoOrigen to the
                    ' target IDs selected above.
                    strSQL &= " AND " & info.NombreCampoOrigen & " IN(" & filtro & ")"
                End If
            End If
            ' Matching rows are read first and then removed through a new RHEncuesta, so deletion
            ' runs through the business object's Delete instead of a plain SQL statement.
            Dim tb As DataTable = AdminData.Execute(strSQL, ExecuteCommand.ExecuteReader, False)
            If Not tb Is Nothing AndAlso tb.Rows.Count > 0 Then
                Dim bu As New RHEncuesta
                tb.TableName = "RHEncuesta"
                bu.Delete(tb)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Operator and training-action origins go to the HR procedure, and every other origin goes to
    ''' the shared client/supplier/account anonymous procedure.
    ''' </summary>
    <Task()> Public Shared Sub EjecutarProcedimientoEncuestasAnonimas(ByVal info As infoEncuesta, ByVal services As ServiceProvider)
        Select Case info.Origen
            Case infoEncuesta.enumOrigenEncuesta.AccionFormativa, infoEncuesta.enumOrigenEncuesta.Operario
                If info.Anonimas Then
                    ProcessServer.ExecuteTask(Of infoEncuesta)(AddressOf EjecutarEncuestasAnonimasRRHH, info, services)
                Else
                    ProcessServer.ExecuteTask(Of infoEncuesta)(AddressOf EjecutarEncuestasRRHH, info, services)
                End If
            Case Else
                ProcessServer.ExecuteTask(Of infoEncuesta)(AddressOf EjecutarEncuestasAnonimas, info, services)
        End Select
    End Sub

    ''' <summary>
    ''' Makes a single call with no loop over operators. Empty Objetivo, IDEmpresa and IDSeccion are
    ''' sent as DBNull. The arguments are positional, so their order must match the procedure's
    ''' parameters.
    ''' </summary>
    <Task()> Public Shared Sub EjecutarEncuestasAnonimasRRHH(ByVal info As infoEncuesta, ByVal services As ServiceProvider)
        Dim strSQL As String = "sp_RHGenerarEncuestasAnonimas"
        AdminData.ExecuteNonQuery(strSQL, False, _
                                  New Object() _
                                  {info.IDTipoEncuesta, info.Fecha, _
                                   IIf(Length(info.Objetivo) > 0, info.Objetivo, DBNull.Value), _
                                   IIf(Length(info.IDEmpresa) > 0, info.IDEmpresa, DBNull.Value), _
                                   IIf(Length(info.IDSeccion) > 0, info.IDSeccion, DBNull.Value), _
                                   info.IDAccion, info.NumIteraciones})
    End Sub

    ''' <summary>
    ''' Like the HR variant, but it sends no company or section, only type, date, objective, action
    ''' and iteration count.
    ''' </summary>
    <Task()> Public Shared Sub EjecutarEncuestasAnonimas(ByVal info As infoEncuesta, ByVal services As ServiceProvider)
        Dim strSQL As String = "sp_GenerarEncuestasAnonimasClienteProveedorCuenta"
        AdminData.ExecuteNonQuery(strSQL, False, _
                                  New Object() _
                                  {info.IDTipoEncuesta, info.Fecha, _
                                   IIf(Length(info.Objetivo) > 0, info.Objetivo, DBNull.Value), _
                                   info.IDAccion, info.NumIteraciones})
    End Sub

    ''' <summary>
    ''' Each origin has its own procedure; an origin outside these cases generates nothing.
    ''' </summary>
    <Task()> Public Shared Sub EjecutarProcedimientoEncuestas(ByVal info As infoEncuesta, ByVal services As ServiceProvider)
        Select Case info.Origen
            Case infoEncuesta.enumOrigenEncuesta.AccionFormativa, infoEncuesta.enumOrigenEncuesta.Operario
                ProcessServer.ExecuteTask(Of infoEncuesta)(AddressOf EjecutarEncuestasRRHH, info, services)
            Case infoEncuesta.enumOrigenEncuesta.Cliente
                ProcessServer.ExecuteTask(Of infoEncuesta)(AddressOf EjecutarEncuestasCliente, info, services)
            Case infoEncuesta.enumOrigenEncuesta.Proveedor
                ProcessServer.ExecuteTask(Of infoEncuesta)(AddressOf EjecutarEncuestasProveedor, info, services)
            Case infoEncuesta.enumOrigenEncuesta.Cuenta
                ProcessServer.ExecuteTask(Of infoEncuesta)(AddressOf EjecutarEncuestasCuenta, info, services)
        End Select
    End Sub

    ''' <summary>
    ''' Calls the procedure once per entry in IDOperario, so that array must not be Nothing. An
    ''' empty entry is sent as DBNull, and NumIteraciones is not passed here.
    ''' </summary>
    <Task()> Public Shared Sub EjecutarEncuestasRRHH(ByVal info As infoEncuesta, ByVal services As ServiceProvider)
        Dim strSQL As String = "sp_RHGenerarEncuestas"
        Dim vOperario As String
        For Each vOperario In info.IDOperario
            AdminData.ExecuteNonQuery(strSQL, False, _
                                      New Object() _
                                      {info.IDTipoEncuesta, info.Fecha, _
                                       IIf(Length(info.Objetivo) > 0, info.Objetivo, DBNull.Value), _
                                       IIf(Length(info.IDEmpresa) > 0, info.IDEmpresa, DBNull.Value), _
                                       IIf(Length(info.IDSeccion) > 0, info.IDSeccion, DBNull.Value), _
                                       info.IDAccion, IIf(Length(vOperario) > 0, vOperario, DBNull.Value)})
        Next
    End Sub

    ''' <summary>
    ''' Calls the procedure once per client ID, with IDAccion as the last argument. Unlike Objetivo,
    ''' the client ID is passed as is, without being converted to DBNull.
    ''' </summary>
    <Task()> Public Shared Sub EjecutarEncuestasCliente(ByVal info As infoEncuesta, ByVal services As ServiceProvider)
        Dim strSQL As String = "sp_GenerarEncuestasCliente"
        Dim vCliente As String
        For Each vCliente In info.IDCliente
            AdminData.Execute(strSQL, False, _
                              info.IDTipoEncuesta, info.Fecha, _
                              IIf(Length(info.Objetivo) > 0, info.Objetivo, DBNull.Value), _
                              vCliente, info.IDAccion)
        Next
    End Sub

    ''' <summary>
    ''' Same per-target pattern as the client task, using the supplier list and procedure.
    ''' </summary>
    <Task()> Public Shared Sub EjecutarEncuestasProveedor(ByVal info As infoEncuesta, ByVal services As ServiceProvider)
        Dim strSQL As String = "sp_GenerarEncuestasProveedor"
        Dim vProveedor As String
        For Each vProveedor In info.IDProveedor
            AdminData.ExecuteNonQuery(strSQL, False, _
                              info.IDTipoEncuesta, info.Fecha, _
                              IIf(Length(info.Objetivo) > 0, info.Objetivo, DBNull.Value), _
                              vProveedor, info.IDAccion)
        Next
    End Sub

    ''' <summary>
    ''' Same per-target pattern, using the account list and procedure.
    ''' </summary>
    <Task()> Public Shared Sub EjecutarEncuestasCuenta(ByVal info As infoEncuesta, ByVal services As ServiceProvider)
        Dim strSQL As String = "sp_GenerarEncuestasCuenta"
        Dim vCuenta As String
        For Each vCuenta In info.IDCuenta
            AdminData.ExecuteNonQuery(strSQL, False, _
                              info.IDTipoEncuesta, info.Fecha, _
                              IIf(Length(info.Objetivo) > 0, info.Objetivo, DBNull.Value), _
                              vCuenta, info.IDAccion)
        Next
    End Sub
    ''' <summary>
    ''' Carries every parameter the generation tasks read. Only the array that matches Origen is
    ''' filled by the constructors; the other arrays stay Nothing.
    ''' </summary>
    <Serializable()> Public Class infoEncuesta
        Public IDTipoEncuesta As String
        Public Fecha As Date
        Public Objetivo As String
        Public IDEmpresa As String
        Public IDSeccion As String
        Public IDAccion As Integer
        Public Anonimas As Boolean
        ''' <summary>
        ''' Defaults to 1 and is only read by the anonymous procedures.
        ''' </summary>
        Public NumIteraciones As Integer = 1
        Public Origen As enumOrigenEncuesta
        Public IDOperario() As String
        Public IDCliente() As String
        Public IDProveedor() As String
        Public IDCuenta() As String
        ''' <summary>
        ''' The survey column that deletion compares with the target IDs; it stays "IDOperario"
        ''' unless a constructor changes it.
        ''' </summary>
        Public NombreCampoOrigen As String = "IDOperario"
        ''' <summary>
        ''' Builds a non-anonymous operator run from an explicit operator list; NumIteraciones keeps
        ''' its default of 1.
        ''' </summary>
        Sub New(ByVal IDTipoEncuesta As String, _
                ByVal Fecha As Date, _
                ByVal Objetivo As String, _
                ByVal IDOperario() As String, _
                ByVal IDEmpresa As String, _
                ByVal IDSeccion As String, _
                ByVal IDAccion As Integer)
            Me.IDTipoEncuesta = IDTipoEncuesta
            Me.Fecha = Fecha
            Me.Objetivo = Objetivo
            Me.IDOperario = IDOperario
            Me.IDEmpresa = IDEmpresa
            Me.IDSeccion = IDSeccion
            Me.IDAccion = IDAccion
            Anonimas = False
            Origen = enumOrigenEncuesta.Operario
        End Sub
        ''' <summary>
        ''' General constructor. A NumIteraciones of zero or less becomes 1 (0 gives 1, 3 stays 3).
        ''' AccionFormativa has no case below, so it keeps "IDOperario". Only IDOperario is stored,
        ''' so client, supplier and account lists stay Nothing.
        ''' </summary>
        Sub New(ByVal IDTipoEncuesta As String, _
                ByVal Fecha As Date, _
                ByVal Objetivo As String, _
                ByVal IDEmpresa As String, _
                ByVal IDSeccion As String, _
                ByVal IDAccion As Integer, _
                ByVal NumIteraciones As Integer, _
                ByVal Anonima As Boolean, _
                ByVal origen As enumOrigenEncuesta, _
                ByVal IDOperario() As String)
            Me.IDTipoEncuesta = IDTipoEncuesta
            Me.Fecha = Fecha
            Me.Objetivo = Objetivo
            Me.IDOperario = IDOperario
            Me.IDEmpresa = IDEmpresa
            Me.IDSeccion = IDSeccion
            Me.IDAccion = IDAccion
            Me.NumIteraciones = IIf(NumIteraciones > 0, NumIteraciones, 1)
            Anonimas = Anonima
            Me.Origen = origen
            Select Case Me.Origen
                Case enumOrigenEncuesta.Cliente
                    Me.NombreCampoOrigen = "IDCliente"
                Case enumOrigenEncuesta.Proveedor
                    Me.NombreCampoOrigen = "IDProveedor"
                Case enumOrigenEncuesta.Cuenta
                    Me.NombreCampoOrigen = "IDEmpresa"
                Case enumOrigenEncuesta.Operario
                    Me.NombreCampoOrigen = "IDOperario"
            End Select
        End Sub
        ''' <summary>
        ''' Sends IDOrigen to the array that matches the origin. Anonimas stays False and IDAccion
        ''' stays 0, so deletion always uses the target subquery. An AccionFormativa origin leaves
        ''' every target array Nothing.
        ''' </summary>
        Sub New(ByVal IDTipoEncuesta As String, _
                ByVal Fecha As Date, _
                ByVal Objetivo As String, _
                ByVal origen As enumOrigenEncuesta, _
                ByVal IDOrigen() As String)
            Me.IDTipoEncuesta = IDTipoEncuesta
            Me.Fecha = Fecha
            Me.Objetivo = Objetivo
            Me.NumIteraciones = 1
            Me.Origen = origen
            Select Case Me.Origen
                Case enumOrigenEncuesta.Cliente
                    Me.IDCliente = IDOrigen
                    Me.NombreCampoOrigen = "IDCliente"
                Case enumOrigenEncuesta.Proveedor
                    Me.IDProveedor = IDOrigen
                    Me.NombreCampoOrigen = "IDProveedor"
                Case enumOrigenEncuesta.Cuenta
                    Me.IDCuenta = IDOrigen
                    Me.NombreCampoOrigen = "IDEmpresa"
                Case enumOrigenEncuesta.Operario
                    Me.IDOperario = IDOrigen
                    Me.NombreCampoOrigen = "IDOperario"
            End Select
        End Sub

        Public Enum enumOrigenEncuesta
            Operario
            AccionFormativa
            Cliente
            Proveedor
            Cuenta
        End Enum
    End Class
End Class
End Namespace
