' Business entity for commercial offer states, stored in tbOfertaComercialEstado and built on
' BusinessHelper. It hooks task methods into the base validate, update and delete processes,
' always registering the base tasks first. Validation requires a code and a description, blocks
' edits to rows whose original Sistema flag is set, and rejects a code that already exists.
' Updates clear Sistema on new rows, and deletes refuse system rows. A business rule checks
' IDEstado as it is entered, and PropiedadesEstado reads one state's flags for callers.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class OfertaComercialEstado
    Inherits BusinessHelper

    ''' <summary>
    ''' Table name handed to the base constructor; SelOnPrimaryKey and the registered processes work
    ''' against it.
    ''' </summary>
    Const cnEntidad As String = "tbOfertaComercialEstado"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Validaciones "

    ''' <summary>
    ''' Lanza las validaciones propias de la entidad
    ''' </summary>
    ''' <param name="validateProcess"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        ' Added after the base class's tasks, in this order: mandatory fields, system-row
        ' protection, then the duplicate-key lookup.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosSistema)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)

    End Sub

#Region " Métodos de validación "

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDEstado")) = 0 Then ApplicationService.GenerateError("La código es obligatorio.")
        If Length(data("DescEstado")) = 0 Then ApplicationService.GenerateError("La descripción es obligatoria.")

    End Sub

    <Task()> Public Shared Sub ValidarDatosSistema(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' AndAlso short-circuits, so added rows, which have no Original version, never reach the
        ' lookup. Reading the Original Sistema keeps a system row locked even if the edit itself
        ' clears the flag.
        If data.RowState = DataRowState.Modified AndAlso data("Sistema", DataRowVersion.Original) Then ApplicationService.GenerateError("No se permite la modificación de un registro del sistema.")
    End Sub

    <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)

        Dim bOk As Boolean
        ' AndAlso binds tighter than OrElse, so this reads as Added OrElse (Modified AndAlso key
        ' changed). An edit that keeps the same IDEstado is not checked and cannot clash with its
        ' own stored row. With Option Compare Text, string keys that differ only in case count as
        ' unchanged.
        bOk = data.RowState = DataRowState.Added _
            OrElse data.RowState = DataRowState.Modified _
                AndAlso data("IDEstado") <> data("IDEstado", DataRowVersion.Original)

        If bOk Then
            Dim dt As DataTable
            Dim b As New OfertaComercialEstado
            ' A new instance does the lookup because this method is Shared; any stored row for the
            ' key is a clash.
            dt = b.SelOnPrimaryKey(data("IDEstado"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("Ya existe un registro con esa clave.")
            End If

        End If
    End Sub

#End Region

#End Region

#Region "Actualización"
    ''' <summary>
    ''' Registra las tareas que se realizan para las actualizaciones de datos
    ''' </summary>
    ''' <param name="updateProcess">Proceso de actualización del genérico de bases de datos</param>
    ''' <remarks></remarks>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarDatosObligatorios)
    End Sub
    ''' <summary>
    ''' AsignarDatosObligatorios
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub AsignarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' Only added rows are touched, so a new row always starts as non-system whatever the
            ' caller set, while existing rows keep their stored flag.
            data("Sistema") = False
        End If
    End Sub
#End Region

#Region "Borrado"

    ''' <summary>
    ''' Registra las tareas para el borrado
    ''' </summary>
    ''' <param name="deleteProcess"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarSistema)
    End Sub

    <Task()> Public Shared Sub ValidarSistema(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Uses the row's current Sistema value, unlike the edit check, which reads the original
        ' version.
        If CBool(data("Sistema")) Then ApplicationService.GenerateError("No se permite la eliminación de un registro del sistema.")
    End Sub

#End Region
#Region "Business Rules"

    Public Overrides Function GetBusinessRules() As BusinessRules

        Dim businessRules As New BusinessRules
        businessRules.Add("IDEstado", AddressOf ValidarNumerico)
        Return businessRules

    End Function
    <Task()> Public Shared Sub ValidarNumerico(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Empty values pass here and are left to ValidarDatosObligatorios. Otherwise the value
        ' must be numeric and non-zero: "12" passes, while "0" or "A1" fail. IsNumeric is tested
        ' first, so the comparison with 0 runs only on numeric input.
        If Length(data.Value) <> 0 AndAlso _
            Not (IsNumeric(data.Value) AndAlso Not data.Value = 0) Then
            ApplicationService.GenerateError("El código de | no es válido.", data.ColumnName)
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Looks up one state by its key and copies its three flags. When no row is found, the object
    ''' is returned as newly constructed.
    ''' </summary>
    <Task()> Public Shared Function PropiedadesEstado(ByVal Estado As Integer, ByVal services As ServiceProvider) As PropiedadesEstadoOferta
        Dim dt As DataTable
        Dim Propiedades As New PropiedadesEstadoOferta()
        Dim OfertaEstado As New OfertaComercialEstado
        dt = OfertaEstado.SelOnPrimaryKey(Estado)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Propiedades.LanzarAccion = CBool(dt.Rows(0)("LanzarAccion"))
            Propiedades.ModificarOferta = CBool(dt.Rows(0)("ModificarOferta"))
            Propiedades.Sistema = CBool(dt.Rows(0)("Sistema"))
        End If
        Return Propiedades
    End Function
End Class
