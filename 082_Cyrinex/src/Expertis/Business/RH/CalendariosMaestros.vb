' Maintains reference calendars in three tables: a header with code and description, one row per
' year with official hours, and one row per date with day type and shift. Each entity checks
' required fields and duplicate keys on rows before saving. NuevoCalendarioReferencia saves a
' header, may fill its days through one of two stored procedures, then adds the year row through
' CalendarioReferenciaAno.NuevoAño. ImportarCalendarioDeOperarios copies one year of a calendar's
' days into tbCalendarioOperario for every matching operator, replacing that operator's rows for
' the year. The serializable data classes carry the parameters between these tasks.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Namespace Expertis.Business.RH

#Region "CalendarioReferencia"

    Public Class CalendarioReferencia
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbMaestroCalendarioReferencia"

        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub

        ' validaciones
        Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
            MyBase.RegisterValidateTasks(validateProcess)
            ' The required-field check is registered before the duplicate-key check, so a row with
            ' an empty code fails on the missing code before any key lookup.
            validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
            validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
        End Sub

        <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
            If Length(data("IDCalendario")) = 0 Then ApplicationService.GenerateError("El Código es un dato obligatorio.")
            If Length(data("DescCalendario")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End Sub

        <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
            ' Only new rows are checked, so editing the description of an existing calendar does
            ' not report its own code as a duplicate.
            If data.RowState = DataRowState.Added Then
                Dim dt As DataTable = New CalendarioReferencia().SelOnPrimaryKey(data("IDCalendario"))
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ApplicationService.GenerateError("Ya existe este Código en la base de datos.")
                End If
            End If
        End Sub

        <Task()> Public Shared Sub NuevoCalendarioReferencia(ByVal data As dataADDCalendarioReferenciaAno, ByVal services As ServiceProvider)
            ' If the code or the description is empty, the whole task does nothing and raises no
            ' error.
            If Length(data.IDCalendario) > 0 And Length(data.DescCalendario) > 0 Then
                Dim oCR As New CalendarioReferencia
                ' AddNewForm returns a table whose first row is the new record; the header is
                ' saved before any days are copied or the year row is added.
                Dim dt As DataTable = oCR.AddNewForm
                dt.Rows(0)("IDCalendario") = data.IDCalendario
                dt.Rows(0)("DescCalendario") = data.DescCalendario
                oCR.Update(dt)
                ' The two copy options exclude each other: when both flags are set, only the
                ' official copy runs. Copying from another calendar also needs a source code.
                If data.CopiarCalendarioOficial Then
                    ProcessServer.ExecuteTask(Of dataADDCalendarioReferenciaAno)(AddressOf CopiarCalendarioOficial, data, services)
                ElseIf (data.CopiarDeCalendario AndAlso Length(data.IDCalendarioCopia) > 0) Then
                    ProcessServer.ExecuteTask(Of dataADDCalendarioReferenciaAno)(AddressOf CopiarCalendarioDesdeOtroCalendario, data, services)
                End If
                ' The year row is requested whatever copy path ran, and NuevoAño skips it if that
                ' calendar and year already exist.
                ProcessServer.ExecuteTask(Of dataADDCalendarioReferenciaAno)(AddressOf CalendarioReferenciaAno.NuevoAño, data, services)
            End If
        End Sub

        <Task()> Public Shared Sub CopiarCalendarioOficial(ByVal data As dataCopiarCalendarioReferencia, ByVal services As ServiceProvider)
            ' Runs the procedure only when Length reports both the calendar code and the year as
            ' non-empty.
            If Length(data.IDCalendario) > 0 And Length(data.Año) > 0 Then
                AdminData.ExecuteNonQuery("sp_RHCopiarCalendarioEmpresa", False, data.IDCalendario, data.Año)
            End If
        End Sub

        <Task()> Public Shared Sub CopiarCalendarioDesdeOtroCalendario(ByVal data As dataCopiarCalendarioReferencia, ByVal services As ServiceProvider)
            If Length(data.IDCalendario) > 0 And Length(data.Año) > 0 Then
                AdminData.ExecuteNonQuery("sp_RHCopiarCalendarioDesdeOtroCalendario", False, data.IDCalendario, data.Año, data.IDCalendarioCopia)
            End If
        End Sub

        ''' <summary>
        ''' Same copy choice as in NuevoCalendarioReferencia, but for an existing calendar: no
        ''' header or year row is created.
        ''' </summary>
        <Task()> Public Shared Sub ImportarCalendarioReferencia(ByVal data As dataCopiarCalendarioReferencia, ByVal services As ServiceProvider)
            If data.CopiarCalendarioOficial Then
                ProcessServer.ExecuteTask(Of dataCopiarCalendarioReferencia)(AddressOf CopiarCalendarioOficial, data, services)
            ElseIf (data.CopiarDeCalendario AndAlso Length(data.IDCalendarioCopia) > 0) Then
                ProcessServer.ExecuteTask(Of dataCopiarCalendarioReferencia)(AddressOf CopiarCalendarioDesdeOtroCalendario, data, services)
            End If
        End Sub

        <Task()> Public Shared Sub ImportarCalendarioDeOperarios(ByVal data As dataCopiaCalendarioDeOperarios, ByVal services As ServiceProvider)

            Dim dFechaDesde As Date
            Dim dFechaHasta As Date

            dFechaDesde = New Date(data.Año, 1, 1)
            dFechaHasta = New Date(data.Año, 12, 31)

            Dim f As New Filter
            f.Add(New StringFilterItem("IDCalendario", data.IDCalendario))
            f.Add(New BetweenFilterItem("Fecha", dFechaDesde, dFechaHasta, FilterType.DateTime))
            ' This query only checks that the calendar has days in the year; the rows themselves
            ' are copied later by SQL.
            Dim dt As DataTable = New CalendarioReferenciaDetalle().Filter(f, Nothing, Nothing)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                ' The same filter object is reused for operators, so the calendar and date
                ' conditions must be cleared first.
                f.Clear()

                ' Each operator criterion is added only when its value is non-empty. The range
                ' bounds are inclusive and either may be left open, so empty parameters add no
                ' condition at all.
                If Length(data.IDOperarioDesde) > 0 Then f.Add("IDOperario", FilterOperator.GreaterThanOrEqual, data.IDOperarioDesde)
                If Length(data.IDOperarioHasta) > 0 Then f.Add("IDOperario", FilterOperator.LessThanOrEqual, data.IDOperarioHasta)
                If Length(data.IDOficio) > 0 Then f.Add("IDOficio", FilterOperator.Equal, data.IDOficio)
                If Length(data.IDCategoria) > 0 Then f.Add("IDCategoria", FilterOperator.Equal, data.IDCategoria)
                If Length(data.IDEmpresa) > 0 Then f.Add("IDEmpresa", FilterOperator.Equal, data.IDEmpresa)
                If Length(data.IDSeccion) > 0 Then f.Add("IDSeccion", FilterOperator.Equal, data.IDSeccion)

                Dim dtOperarios As DataTable = New Operario().Filter(f, Nothing, Nothing)

                If dtOperarios.Rows.Count > 0 Then
                    Dim rOp As DataRow
                    Dim strSQL As String
                    ' For each operator, delete runs before insert, so rerunning the import for
                    ' the same year replaces rows instead of duplicating them.
                    For Each rOp In dtOperarios.Select()
                        ' Borrar los datos existentes de ese operario y año
                        strSQL = "DELETE FROM tbCalendarioOperario"
                        ' Single quotes in the code are doubled to keep the SQL literal intact,
                        ' and Año is an Integer joined as a number. Every row of the operator in
                        ' that year is deleted, including dates the calendar does not contain.
                        strSQL &= " WHERE IDOperario = '" & Replace(rOp("IDOperario").ToString(), "'", "''") & "' AND YEAR(Fecha) = " & data.Año
                        AdminData.Execute(strSQL, ExecuteCommand.NonQuery, False)
                        ' Traspasar los del calendario para ese operario
                        strSQL = "INSERT INTO tbCalendarioOperario (IDOperario, Fecha, TipoDia, IDTipoTurno)"
                        ' The operator code is written as a constant column, so each calendar day
                        ' of that year becomes one row for this operator with the same date, day
                        ' type and shift.
                        strSQL &= " SELECT '" & Replace(rOp("IDOperario").ToString(), "'", "''") & "' AS IDOperario, Fecha, TipoDia, IDTipoTurno"
                        strSQL &= " FROM tbMaestroCalendarioReferenciaDetalle"
                        strSQL &= " WHERE (IDCalendario = '" & Replace(data.IDCalendario, "'", "''") & "' AND YEAR(Fecha) = " & data.Año & ")"
                        AdminData.Execute(strSQL, ExecuteCommand.NonQuery, False)
                    Next
                End If

            Else

                ' Raised when the calendar has no days in the year; in that case no operator rows
                ' are deleted.
                ApplicationService.GenerateError("No se han encontrado para copiar.")

            End If

        End Sub

        ''' <summary>
        ''' Parameters for ImportarCalendarioDeOperarios. An empty or Nothing filter field leaves
        ''' that criterion out.
        ''' </summary>
        <Serializable()> _
        Public Class dataCopiaCalendarioDeOperarios

            Public IDCalendario As String
            Public Año As Integer
            Public IDOperarioDesde As String
            Public IDOperarioHasta As String
            Public IDOficio As String
            Public IDCategoria As String
            Public IDEmpresa As String
            Public IDSeccion As String

            Public Sub New( _
             ByVal IDCalendario As String, _
             ByVal Año As String, _
             ByVal IDOperarioDesde As String, _
             ByVal IDOperarioHasta As String, _
             ByVal IDOficio As String, _
             ByVal IDCategoria As String, _
             ByVal IDEmpresa As String, _
             ByVal IDSeccion As String)
                Me.IDCalendario = IDCalendario
                ' The year arrives as text and goes through CInt, so non-numeric text fails here,
                ' when the object is built, not during the import.
                Me.Año = CInt(Año)
                Me.IDOperarioDesde = IDOperarioDesde
                Me.IDOperarioHasta = IDOperarioHasta
                Me.IDOficio = IDOficio
                Me.IDCategoria = IDCategoria
                Me.IDEmpresa = IDEmpresa
                Me.IDSeccion = IDSeccion
            End Sub

        End Class
    End Class
#End Region

#Region "CalendarioReferenciaAno"



    ''' <summary>
    ''' Year rows of a reference calendar, keyed by calendar code and year, with the official hours
    ''' for that year.
    ''' </summary>
    Public Class CalendarioReferenciaAno
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbMaestroCalendarioReferenciaAño"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub

        ' validaciones
        Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
            MyBase.RegisterValidateTasks(validateProcess)
            validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
            validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
        End Sub

        <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
            If Length(data("IDCalendario")) = 0 Then ApplicationService.GenerateError("El Calendario es un dato obligatorio.")
            If Length(data("Año")) = 0 Then ApplicationService.GenerateError("El Año es un dato obligatorio.")
            ' Official hours are required, so a row must carry a value even when it is 0.
            If Length(data("HorasOficiales")) = 0 Then ApplicationService.GenerateError("Las Horas Oficiales es un dato obligatorio.")
        End Sub

        <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
            If data.RowState = DataRowState.Added Then
                ' The key is composite: the same calendar may have one row per year.
                Dim dt As DataTable = New CalendarioReferenciaAno().SelOnPrimaryKey(data("IDCalendario"), data("Año"))
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ApplicationService.GenerateError("Ya existe el Calendario {0} para el Año {1} en la base de datos.", data("IDCalendario"), data("Año"))
                End If
            End If
        End Sub

        <Task()> Public Shared Sub NuevoAño(ByVal data As dataADDCalendarioReferenciaAno, ByVal services As ServiceProvider)
            ' Requires a code and a positive year; otherwise nothing is written.
            If Length(data.IDCalendario) > 0 AndAlso data.Año > 0 Then
                Dim oCR As New CalendarioReferenciaAno
                Dim dt As DataTable
                dt = oCR.SelOnPrimaryKey(data.IDCalendario, data.Año)
                ' An existing year row is left as it is: its HorasOficiales is not updated from
                ' data.
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                    dt = oCR.AddNewForm
                    dt.Rows(0)("IDCalendario") = data.IDCalendario
                    dt.Rows(0)("Año") = data.Año
                    dt.Rows(0)("HorasOficiales") = data.HorasOficiales
                    oCR.Update(dt)
                End If
            End If
        End Sub
    End Class
#End Region

#Region "CalendarioReferenciaDetalle"

    ''' <summary>
    ''' Day rows of a reference calendar, keyed by calendar code and date;
    ''' ImportarCalendarioDeOperarios reads this table.
    ''' </summary>
    Public Class CalendarioReferenciaDetalle
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbMaestroCalendarioReferenciaDetalle"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub

        ' validaciones
        Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
            MyBase.RegisterValidateTasks(validateProcess)
            validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
            validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
        End Sub

        <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
            ' Only the calendar code is checked; the date is part of the key checked in
            ' ValidarClavePrimaria but is not required here.
            If Length(data("IDCalendario")) = 0 Then ApplicationService.GenerateError("El Calendario es un dato obligatorio.")
        End Sub

        <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
            If data.RowState = DataRowState.Added Then
                Dim dt As DataTable = New CalendarioReferenciaDetalle().SelOnPrimaryKey(data("IDCalendario"), data("Fecha"))
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ApplicationService.GenerateError("Ya existe el Calendario {0} para la Fecha {1} en la base de datos.", data("IDCalendario"), data("Fecha"))
                End If
            End If
        End Sub
    End Class
#End Region

#Region "ComplementosMaestros..."

    ''' <summary>
    ''' Shared by the copy and import tasks. Both copy flags start False and IDCalendarioCopia
    ''' starts as Nothing, so the import tasks copy nothing unless a caller sets them.
    ''' </summary>
    <Serializable()> _
    Public Class dataCopiarCalendarioReferencia

        Public IDCalendario As String
        Public Año As Integer
        Public HorasOficiales As Double
        Public CopiarCalendarioOficial As Boolean
        Public CopiarDeCalendario As Boolean
        Public IDCalendarioCopia As String

        Public Sub New( _
         ByVal IDCalendario As String, _
         ByVal Año As Integer)
            Me.IDCalendario = IDCalendario
            Me.Año = Año
            ' Set to 0 here; the derived class overwrites it with the caller's value after this
            ' constructor runs.
            Me.HorasOficiales = 0
        End Sub

    End Class

    ''' <summary>
    ''' Derives from the copy parameters, so the same object can be handed to the copy tasks and to
    ''' NuevoAño during calendar creation.
    ''' </summary>
    <Serializable()> _
    Public Class dataADDCalendarioReferenciaAno
        Inherits dataCopiarCalendarioReferencia

        Public DescCalendario As String
        Public NoCopiarCalendario As Boolean

        Public Sub New(ByVal IDCalendario As String, _
                ByVal DescCalendario As String, _
                ByVal Año As Integer, _
                ByVal HorasOficiales As Double)
            MyBase.New(IDCalendario, Año)
            Me.DescCalendario = DescCalendario
            ' Assigned after MyBase.New, which reset it to 0, so the caller's official hours reach
            ' NuevoAño.
            Me.HorasOficiales = HorasOficiales
        End Sub

    End Class

#End Region

End Namespace
