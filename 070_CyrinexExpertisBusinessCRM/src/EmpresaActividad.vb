' Stores company CRM activities (tbEmpresaActividad) and their mail records
' (tbEmpresaActividadCorreo) by plugging tasks into the BusinessHelper add-new, validate, update
' and delete processes. A new row gets default values, validation requires company, salesperson
' and date, and the update pipeline fills blanks, opens a transaction, refreshes the company's
' last-update date, writes the row and then runs InsertTaskOutlook. Column business rules fill
' description columns or check numbers as the user edits. The shared bulk helpers create or patch
' several activities at once from an infoDatosActividad and then hand the same data to
' CampanaActividad.ADDActividad. Option Compare Text makes string comparisons case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio


Partial Public Class EmpresaActividad
    Inherits BusinessHelper

    ''' <summary>
    ''' Table name handed to the base constructor; every query and save of this class goes against
    ''' it.
    ''' </summary>
    Private Const cnEntidad As String = "tbEmpresaActividad"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Eventos de la entidad"

#Region "AddNew"

    ''' <summary>
    ''' Base tasks run first, so FillDefaultValues acts on a row the base process has already
    ''' prepared.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    ''' <summary>
    ''' Runs AsignarValoresPredeterminados through ProcessServer as its own task, passing the same
    ''' row and services.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub

    ''' <summary>
    ''' Gives a fresh row a new autonumeric ID, zeroed time and distance counters, today's date in
    ''' FechaAlta and Fecha, and the current time as text, e.g. 14:05:09 at five past two in the
    ''' afternoon.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDActividad") = AdminData.GetAutoNumeric
        data("Alarma") = False
        data("TiempoEstimado") = 0
        data("TiempoReal") = 0
        data("Duracion") = 0
        data("Kilometraje") = 0
        data("FechaAlta") = Date.Today
        data("Fecha") = Date.Today
        data("Hora") = Format(Now(), "HH:mm:ss")
        Dim Param As New Parametro
        Dim TipoActividad As String = Param.TipoActividadCRM()
        Dim SituacionActividad As String = Param.SituacionActividadCRM()
        ' Type and status defaults come from Parametro and are only written when the parameter is
        ' non-empty; otherwise the columns keep whatever the row already had.
        If Length(TipoActividad) > 0 Then data("IDTipoActividad") = TipoActividad
        If Length(SituacionActividad) > 0 Then data("IDSituacionActividad") = SituacionActividad
    End Sub

#End Region

#Region "Validate"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    ''' <summary>
    ''' A value counts as missing when Length returns zero, so both an empty string and a null field
    ''' fail the check.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDEmpresa")) = 0 Then ApplicationService.GenerateError("La Empresa es un dato obligatorio.")
        If Length(data("IDOperario")) = 0 Then ApplicationService.GenerateError("El Vendedor es un dato obligatorio.")
        If Length(data("Fecha")) = 0 Then ApplicationService.GenerateError("La fecha de la actividad es obligatoria.")
    End Sub

#End Region

#Region "Update"

    ''' <summary>
    ''' Order matters: blanks such as FechaAlta are filled before the last-activity check filters on
    ''' them, and that check queries stored activities before UpdateEntityRow writes this row,
    ''' inside the transaction opened just before.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.BeginTransaction)
        updateProcess.AddTask(Of DataRow)(AddressOf ActualizaEmpresaSiEsUltimaActividad)
        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.UpdateEntityRow)
        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoActualizado)
        updateProcess.AddTask(Of DataRow)(AddressOf InsertTaskOutlook)
    End Sub

    ''' <summary>
    ''' Only Added or Modified rows are touched; rows in any other state pass through unchanged, and
    ''' existing values are never overwritten.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDActividad")) = 0 Then data("IDActividad") = AdminData.GetAutoNumeric
            If Length(data("FechaAlta")) = 0 Then data("FechaAlta") = Date.Today
            If Length(data("Hora")) = 0 Then data("Hora") = Format(Now(), "HH:mm:ss")
            If Length(data("Duracion")) = 0 Then data("Duracion") = 0
        End If
    End Sub

    ''' <summary>
    ''' Treats this activity as the company's latest when no stored activity of the same company has
    ''' a FechaAlta on or after its own. Example: with others on the 3rd and 8th and this one on the
    ''' 10th, the query is empty and the company is stamped; with one on the 12th it is left alone.
    ''' </summary>
    <Task()> Public Shared Sub ActualizaEmpresaSiEsUltimaActividad(ByVal dr As DataRow, ByVal services As ServiceProvider)
        If Length(dr("IDEmpresa")) > 0 And Length(dr("FechaAlta")) > 0 Then
            Dim f As New Filter
            f.Add(New StringFilterItem("IDEmpresa", dr("IDEmpresa")))
            f.Add(New DateFilterItem("FechaAlta", FilterOperator.GreaterThanOrEqual, dr("FechaAlta")))
            ' A modified row is already stored, so it is excluded by ID to keep its own old copy
            ' from counting as a later activity.
            If dr.RowState = DataRowState.Modified Then f.Add(New NumberFilterItem("IDActividad", FilterOperator.NotEqual, dr("IDActividad")))
            Dim dtAc As DataTable = New EmpresaActividad().Filter(f, Nothing, Nothing)
            If dtAc Is Nothing OrElse dtAc.Rows.Count = 0 Then
                Dim dtEmpresa As DataTable = New Empresa().SelOnPrimaryKey(dr("IDEmpresa"))
                If Not dtEmpresa Is Nothing AndAlso dtEmpresa.Rows.Count > 0 Then
                    ' The company gets today's date, not the activity's FechaAlta, and is saved
                    ' through its own UpdateTable call.
                    dtEmpresa.Rows(0)("FechaUltimaActualizacion") = Date.Today
                    BusinessHelper.UpdateTable(dtEmpresa)
                End If
            End If
        End If
    End Sub

#End Region

#Region "Delete"

    ''' <summary>
    ''' Deleting an activity runs the same latest-activity check, so the company can also be stamped
    ''' on delete.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizaEmpresaSiEsUltimaActividad)
    End Sub

#End Region

#Region "BusinessRules"

    ''' <summary>
    ''' Each column maps to the handler run when that column changes; the four numeric columns share
    ''' one check.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim businessRules As New BusinessRules
        businessRules.Add("IDEmpresa", AddressOf CambioEmpresa)
        businessRules.Add("TiempoEstimado", AddressOf CambioNumerico)
        businessRules.Add("TiempoReal", AddressOf CambioNumerico)
        businessRules.Add("Duracion", AddressOf CambioNumerico)
        businessRules.Add("Kilometraje", AddressOf CambioNumerico)
        businessRules.Add("IDProducto", AddressOf CambioProducto)
        businessRules.Add("IDCampaña", AddressOf CambioCampaña)
        businessRules.Add("IDTipoActividad", AddressOf CambioTipoActividad)
        businessRules.Add("IDSituacionActividad", AddressOf CambioSituacionActividad)
        businessRules.Add("IDOperario", AddressOf CambioOperario)
        Return businessRules
    End Function

    ''' <summary>
    ''' Writes the new company itself and clears the contact, since a person picked for the previous
    ''' company would no longer match.
    ''' </summary>
    <Task()> Public Shared Sub CambioEmpresa(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        data.Current("IDPersona") = DBNull.Value
    End Sub

    ''' <summary>
    ''' Empty input is accepted; a non-numeric value such as "12a" raises an error. This rule does
    ''' not copy the value into the row itself.
    ''' </summary>
    <Task()> Public Shared Sub CambioNumerico(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If Not IsNumeric(data.Value) Then
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The description is read from the product's item row; an empty code leaves the old
    ''' description in place.
    ''' </summary>
    <Task()> Public Shared Sub CambioProducto(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current("DescProducto") = New Producto().GetItemRow(data.Value)("DescProducto")
        End If
    End Sub

    <Task()> Public Shared Sub CambioCampaña(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current("DescCampaña") = New Campana().GetItemRow(data.Value)("DescCampaña")
        End If
    End Sub

    <Task()> Public Shared Sub CambioTipoActividad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current("DescTipoActividad") = New TipoActividad().GetItemRow(data.Value)("DescTipoActividad")
        End If
    End Sub

    <Task()> Public Shared Sub CambioSituacionActividad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current("DescSituacionActividad") = New SituacionActividad().GetItemRow(data.Value)("DescSituacionActividad")
        End If
    End Sub

    <Task()> Public Shared Sub CambioOperario(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            ' The salesperson's name comes from the EntityInfoCache held by services rather than
            ' from a new query.
            Dim Operario As OperarioInfo = services.GetService(Of EntityInfoCache(Of OperarioInfo)).GetEntity(data.Value)
            data.Current("DescOperario") = Operario.DescOperario
        End If
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Company, person and activity IDs are arrays so one call can cover many records; the
    ''' remaining fields apply equally to all of them.
    ''' </summary>
    <Serializable()> _
    Public Structure infoDatosActividad
        Dim IDActividad() As Integer
        Dim IDEmpresa() As String
        Dim IDCampaña As String
        Dim IDTipoActividad As String
        Dim IDSituacionActividad As String
        Dim Fecha As Object
        Dim Hora As Object
        Dim IDProducto As String
        Dim Texto As String
        Dim IDPersona() As Integer
        Dim IDOperario As String
    End Structure

    ''' <summary>
    ''' Builds one new activity per non-empty company code, all sharing the same campaign, product,
    ''' type, status, salesperson, date, time and text, and saves them together with a single
    ''' Update. An empty company array skips both the save and the campaign call.
    ''' </summary>
    <Task()> Public Shared Sub ADDActividades(ByVal datos As infoDatosActividad, ByVal services As ServiceProvider)
        If datos.IDEmpresa.Length > 0 Then
            Dim _act As New EmpresaActividad
            Dim dtActividad As DataTable = _act.AddNew
            For Each IdEmpresa As String In datos.IDEmpresa
                If IdEmpresa.Length > 0 Then
                    Dim dr As DataRow = dtActividad.NewRow
                    ' Each row takes an explicit ID here, so AsignarValoresVacios finds it filled
                    ' and keeps it.
                    dr("IDActividad") = AdminData.GetAutoNumeric
                    dr("IDEmpresa") = IdEmpresa
                    dr("IDProducto") = datos.IDProducto
                    dr("IDCampaña") = datos.IDCampaña
                    dr("IDTipoActividad") = datos.IDTipoActividad
                    dr("IDSituacionActividad") = datos.IDSituacionActividad
                    dr("IDOperario") = datos.IDOperario
                    dr("Fecha") = datos.Fecha
                    ' FechaAlta copies the activity date, so the latest-activity check on update
                    ' compares against that date rather than today.
                    dr("FechaAlta") = dr("Fecha")
                    dr("Hora") = datos.Hora
                    dr("Texto") = datos.Texto
                    dtActividad.Rows.Add(dr)
                End If
            Next
            _act.Update(dtActividad)
            ' The campaign step receives the full infoDatosActividad, not the rows just created.
            ProcessServer.ExecuteTask(Of infoDatosActividad)(AddressOf CampanaActividad.ADDActividad, datos, services)
        End If
    End Sub

    ''' <summary>
    ''' Same as ADDActividades but keyed by person: each person's company is read from their
    ''' EmpresaPersona row and the person is stored on the activity too.
    ''' </summary>
    <Task()> Public Shared Sub ADDActividadesPorPersona(ByVal datos As infoDatosActividad, ByVal services As ServiceProvider)
        If datos.IDPersona.Length > 0 Then
            Dim _act As New EmpresaActividad
            Dim dtActividad As DataTable = _act.AddNew
            For Each IdPers As String In datos.IDPersona
                If IdPers.Length > 0 Then
                    Dim strIdEmpresa As String = New EmpresaPersona().GetItemRow(IdPers)("IDEmpresa")
                    Dim dr As DataRow = dtActividad.NewRow
                    dr("IDActividad") = AdminData.GetAutoNumeric
                    dr("IDEmpresa") = strIdEmpresa
                    dr("IDProducto") = datos.IDProducto
                    dr("IDCampaña") = datos.IDCampaña
                    dr("IDTipoActividad") = datos.IDTipoActividad
                    dr("IDSituacionActividad") = datos.IDSituacionActividad
                    dr("IDOperario") = datos.IDOperario
                    dr("Fecha") = datos.Fecha
                    dr("FechaAlta") = dr("Fecha")
                    dr("Hora") = datos.Hora
                    dr("Texto") = datos.Texto
                    dr("IDPersona") = IdPers
                    dtActividad.Rows.Add(dr)
                End If
            Next
            _act.Update(dtActividad)
            ProcessServer.ExecuteTask(Of infoDatosActividad)(AddressOf CampanaActividad.ADDActividad, datos, services)
        End If
    End Sub

    '@20949-resultado obtenido al hacer las actualizaciones de las 
    '@actividades por campaña
    <Task()> Public Shared Sub UpdateActividades(ByVal datos As infoDatosActividad, ByVal services As ServiceProvider)
        ' Loads each listed activity by primary key and overwrites only fields that have a value
        ' in datos; e.g. a call carrying only Texto changes only Texto. Company and person are
        ' never altered here, and each activity is saved with its own Update call.
        If datos.IDActividad.Length > 0 Then
            Dim _act As New EmpresaActividad
            ' _actNue loads each row while the outer _act performs the saves, so both run through
            ' the same entity and its update pipeline.
            For Each idAct As String In datos.IDActividad
                If idAct.Length > 0 Then
                    '@23273-se almacena la actividad leida
                    Dim _actNue As EmpresaActividad = New EmpresaActividad
                    '@25765-se carga la informacion de la actividad seleccionada
                    Dim dtActividad As DataTable = _actNue.SelOnPrimaryKey(idAct)

                    '@20949
                    '@se carga todas las actividades con los 
                    '@diferentes cambios que el vendedor haya creido conveniente
                    If Length(datos.IDCampaña) > 0 Then dtActividad.Rows(0)("IDCampaña") = _
                        datos.IDCampaña
                    If Length(datos.IDProducto) > 0 Then dtActividad.Rows(0)("IDProducto") = _
                        datos.IDProducto
                    If Length(datos.IDTipoActividad) > 0 Then dtActividad.Rows(0)("IDTipoActividad") = _
                        datos.IDTipoActividad
                    If Length(datos.IDSituacionActividad) > 0 Then dtActividad.Rows(0)("IDSituacionActividad") = _
                        datos.IDSituacionActividad
                    If Length(datos.IDOperario) > 0 Then dtActividad.Rows(0)("IDOperario") = _
                        datos.IDOperario
                    If Length(datos.Fecha) > 0 Then dtActividad.Rows(0)("Fecha") = _
                        datos.Fecha
                    If Length(datos.Hora) > 0 Then dtActividad.Rows(0)("Hora") = _
                        datos.Hora
                    If Length(datos.Texto) > 0 Then dtActividad.Rows(0)("Texto") = _
                        datos.Texto

                    '@se hace la actualizacion al haber cambios en cada uno de los que
                    '@elija el vendedor
                    '@28099
                    _act.Update(dtActividad)

                End If

            Next
        End If
    End Sub

End Class

''' <summary>
''' Mail records attached to activities; the only custom behaviour is giving new rows an ID when
''' saved.
''' </summary>
Public Class EmpresaActividadCorreo
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbEmpresaActividadCorreo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Eventos de la entidad"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarAutonumerico)
    End Sub

    <Task()> Public Shared Sub AsignarAutonumerico(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only rows being inserted with an empty IDCorreo get a new autonumeric; IDs already set,
        ' and rows being modified, are kept.
        If data.RowState = DataRowState.Added Then
            If Length(data("IDCorreo")) = 0 Then data("IDCorreo") = AdminData.GetAutoNumeric
        End If
    End Sub

#End Region

End Class
