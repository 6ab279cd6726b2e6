' Business logic for calibration reports kept in tbCalibracionInforme, wired into the base
' helper's add-new, validate and update processes by registering shared task methods. Add-new
' assigns an internal ID and loads the default counter. Validation then requires a report number
' and equipment, rejects duplicate IDs and report numbers, and checks that the equipment and the
' calibrating operator exist. On update, added rows take their report number from a counter when
' one is set, and the business rule on NCalibracionInforme clears IDContador so a typed number is
' kept. Option Compare Text makes the string comparisons of current and original values
' case-insensitive, so a case-only edit is not seen as a change.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DAL


Public Class CalibracionInforme
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbCalibracionInforme"

#Region "  Constructor"

    Public Sub New()

        MyBase.New(cnEntidad)

    End Sub

#End Region

#Region "  Registro de tareas  "

#Region "  Alta  "


    ''' <summary>
    ''' Registered after the base tasks: first the internal ID, then the default counter values.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)

        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)

        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)

    End Sub

    ''' <summary>
    ''' Asks Contador to load the default counter configured for the CalibracionInforme entity
    ''' against this row's NCalibracionInforme field; AsignarNCalibracionInforme makes the same call
    ''' and then expects IDContador to be filled.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oValue As New Contador.DatosDefaultCounterValue(data, "CalibracionInforme", "NCalibracionInforme", Nothing)
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, oValue, services)
    End Sub

#End Region

#Region "  Validación  "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCamposObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarExisteEquipo)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarExisteOperario)


    End Sub

    ''' <summary>
    ''' An empty or null report number or equipment is rejected; CalibradoPor is not required here
    ''' and is only checked in ValidarExisteOperario when given.
    ''' </summary>
    <Task()> Public Shared Sub ValidarCamposObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("NCalibracionInforme")) = 0 Then _
            ApplicationService.GenerateError("Debe indicar un Nº Informe")

        If Length(data("IDCalibracionEquipo")) = 0 Then _
            ApplicationService.GenerateError("Debe indicar un Equipo")

    End Sub

    ''' <summary>
    ''' Two duplicate checks: the ID only for added rows, the report number for added rows or when
    ''' it changed.
    ''' </summary>
    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then
            ' Nz maps a null ID to -1, so a row whose ID is still empty, or explicitly -1, skips
            ' the key lookup.
            If Nz(data("IDCalibracionInforme"), -1) <> -1 Then
                Dim dt As DataTable = (New CalibracionInforme).SelOnPrimaryKey(data("IDCalibracionInforme"))
                If dt.Rows.Count > 0 Then _
                    ApplicationService.GenerateError("El IDCalibracionInforme indicado ya existe en el sistema.")
            End If
        End If

        ' An unchanged number on a modified row is skipped, otherwise the row would find its own
        ' stored copy and fail.
        If data.RowState = DataRowState.Added OrElse _
           (data.RowState = DataRowState.Modified AndAlso data("NCalibracionInforme") & String.Empty <> data("NCalibracionInforme", DataRowVersion.Original) & String.Empty) Then
            ' An empty number is not checked here, because AsignarNCalibracionInforme fills it
            ' from a counter during update and checks the result there.
            If Length(data("NCalibracionInforme")) > 0 Then
                Dim dtExist As DataTable = New CalibracionInforme().Filter(New StringFilterItem("NCalibracionInforme", data("NCalibracionInforme")), Nothing, Nothing)

                If dtExist.Rows.Count > 0 Then
                    ApplicationService.GenerateError("El Informe de Calibración indicado ya existe en el sistema")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs for added rows or when the equipment changed; the '|' in the message is paired with the
    ''' equipment ID passed after it.
    ''' </summary>
    <Task()> Public Shared Sub ValidarExisteEquipo(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added OrElse _
           (data.RowState = DataRowState.Modified AndAlso data("IDCalibracionEquipo") <> data("IDCalibracionEquipo", DataRowVersion.Original) & String.Empty) Then
            If Not ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf CalibracionEquipo.ExistRecord, data("IDCalibracionEquipo"), services) Then
                ApplicationService.GenerateError("El Equipo '|' no se encuentra registrado en la Base de Datos.", _
                                                   data("IDCalibracionEquipo"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The operator is optional: an empty CalibradoPor skips the lookup, and an unchanged one on a
    ''' modified row is not looked up again.
    ''' </summary>
    <Task()> Public Shared Sub ValidarExisteOperario(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim dt As DataTable

        If Length(data("CalibradoPor")) > 0 AndAlso _
           (data.RowState = DataRowState.Added OrElse _
           (data.RowState = DataRowState.Modified AndAlso data("CalibradoPor") <> data("CalibradoPor", DataRowVersion.Original) & String.Empty)) Then
            dt = New Operario().SelOnPrimaryKey(data("CalibradoPor"))
            ' A Nothing result is treated the same as a table with no rows.
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Operario '|' no se encuentra registrado en la Base de Datos.", data("CalibradoPor"))
            End If
        End If

    End Sub

#End Region

#Region "  Actualización  "

    ''' <summary>
    ''' After the base tasks, the ID is filled for rows that reach update without one, then added
    ''' rows receive their report number.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)

        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarNCalibracionInforme)

    End Sub

    ''' <summary>
    ''' GetAutoNumeric is called only when the ID is null or -1, so an ID already assigned during
    ''' add-new is kept.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Nz(data("IDCalibracionInforme"), -1) = -1 Then
            data("IDCalibracionInforme") = AdminData.GetAutoNumeric
        End If

    End Sub

    ''' <summary>
    ''' Only added rows are numbered. With an empty number and IDContador set, the counter's value
    ''' becomes the number. With an empty number and no counter, the default counter is loaded and
    ''' used, or an error is raised if none is configured. If the user typed a number, the business
    ''' rule has cleared IDContador, so the typed value stays.
    ''' </summary>
    <Task()> Public Shared Sub AsignarNCalibracionInforme(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then
            If Length(data("NCalibracionInforme")) = 0 Then
                If Length(data("IDContador")) > 0 Then
                    data("NCalibracionInforme") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
                Else
                    Dim oValue As New Contador.DatosDefaultCounterValue(data, "CalibracionInforme", "NCalibracionInforme", Nothing)
                    ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, oValue, services)
                    If Length(data("IDContador")) > 0 Then
                        data("NCalibracionInforme") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
                    Else
                        ApplicationService.GenerateError("No se ha configurado contador predeterminado para Informes de Calibración")
                    End If
                End If
            Else
                ' A counter still set on a row that already has a number replaces that number.
                If Length(data("IDContador")) > 0 Then
                    data("NCalibracionInforme") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
                End If

                ' The final number is checked for duplicates here because validation may have
                ' checked a value that a counter has since replaced.
                Dim dtExist As DataTable = New CalibracionInforme().Filter(New StringFilterItem("NCalibracionInforme", data("NCalibracionInforme")), Nothing, Nothing)

                If dtExist.Rows.Count > 0 Then
                    ApplicationService.GenerateError("El Informe de Calibración indicado ya existe en el sistema")
                End If
            End If
        End If

    End Sub

#End Region

#End Region

#Region "Reglas de Negocio"

    ''' <summary>
    ''' Registers a single rule so edits to NCalibracionInforme go through
    ''' CambioNCalibracionInforme.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim oBRL As New BusinessRules
        oBRL.Add("NCalibracionInforme", AddressOf CambioNCalibracionInforme)
        Return oBRL
    End Function

    ''' <summary>
    ''' Stores the new value first, then clears IDContador when the number is not empty; clearing
    ''' the number leaves any counter as it was.
    ''' </summary>
    <Task()> Public Shared Sub CambioNCalibracionInforme(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' Cambia valor
        data.Current(data.ColumnName) = data.Value

        ' Si se indica un número, anular contador
        If Length(data.Current("NCalibracionInforme")) > 0 Then
            data.Current("IDContador") = DBNull.Value
        End If

    End Sub

#End Region

#Region "  Métodos públicos   "

    ''' <summary>
    ''' True only for a nonzero ID with at least one CalibracionInforme row carrying that
    ''' IDCalibracionInforme. Zero returns False without a query.
    ''' </summary>
    <Task()> Public Shared Function ExistRecord(ByVal data As Integer, ByVal services As ServiceProvider) As Boolean
        If Length(data) > 0 AndAlso data <> 0 Then
            Dim dt As DataTable = New CalibracionInforme().Filter(New NumberFilterItem("IDCalibracionInforme", data), Nothing, Nothing)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Return True
            End If
        End If
        Return False
    End Function

#End Region

End Class
