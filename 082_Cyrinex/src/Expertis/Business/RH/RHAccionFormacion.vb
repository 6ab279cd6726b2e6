' Manages training-action records: defaults on new rows, mandatory-field checks, ID, code and
' order filled in on insert, a cost-total rule, and copying actions to another group and year. On
' add-new, a counter default is requested for CodAccion and Previsto and Realizado start False. On
' saving an added row, empty IDAccion, CodAccion (when a counter is set) and IdOrden are filled
' in. A copy selects source rows by group and year or by one IDAccion, builds each copy in
' NuevaAccionFormativa, saves it in its own transaction, and records it in the LogProcess taken
' from services.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Contador


Namespace Expertis.Business.RH
Public Class RHAccionFormacion
    Inherits BE.BusinessHelper
    ''' <summary>
    ''' Entity name handed to the base helper; every New RHAccionFormacion used below for Filter,
    ''' Update or AddNewForm works on this table.
    ''' </summary>
    Private Const cnEntidad As String = "tbRHAccionFormacion"

    ''' <summary>
    ''' Carries the parameters of one copy request from the caller through CopiaAccionesFormativas
    ''' into NuevaAccionFormativa.
    ''' </summary>
    <Serializable()> _
    Public Class dataCopiaAccionesFormativas
        Public IDGrupoFormacionOrigen As String
        Public AñoOrigen As Integer
        Public IDGrupoFormacionDestino As String
        Public AñoDestino As Integer
        Public IDContador As String
        Public CopiarReal As Boolean
        Public IDAccion As Integer
        Public CodAccion As String

        ''' <summary>
        ''' Whole group/year copy: IDAccion keeps its default 0, which CopiaAccionesFormativas reads
        ''' as "copy every action of the origin group and year", and CopiarReal is False so only
        ''' planned fields are copied.
        ''' </summary>
        Public Sub New(ByVal IDGrupoFormacionOrigen As String, ByVal AñoOrigen As Integer, ByVal IDGrupoFormacionDestino As String, ByVal AñoDestino As Integer, ByVal IDContador As String)
            Me.IDGrupoFormacionOrigen = IDGrupoFormacionOrigen
            Me.AñoOrigen = AñoOrigen
            Me.IDGrupoFormacionDestino = IDGrupoFormacionDestino
            Me.AñoDestino = AñoDestino
            Me.IDContador = IDContador
            Me.CopiarReal = False
        End Sub

        ''' <summary>
        ''' Single-action copy: the origin group and year stay empty because the source row is found
        ''' by IDAccion alone; CodAccion, when given, replaces the code on the new row.
        ''' </summary>
        Public Sub New(ByVal IDAccion As Integer, ByVal IDGrupoFormacionDestino As String, ByVal AñoDestino As Integer, ByVal IDContador As String, ByVal CopiarReal As Boolean, ByVal CodAccion As String)
            Me.IDAccion = IDAccion
            Me.IDGrupoFormacionDestino = IDGrupoFormacionDestino
            Me.AñoDestino = AñoDestino
            Me.IDContador = IDContador
            Me.CopiarReal = CopiarReal
            Me.CodAccion = CodAccion
        End Sub
    End Class

    ''' <summary>
    ''' Pairs the copy parameters with one source row so both reach NuevaAccionFormativa as a single
    ''' task argument.
    ''' </summary>
    <Serializable()> _
    Public Class AddAccionFormativa
        Public info As dataCopiaAccionesFormativas
        Public drAccionOrigen As DataRow
    End Class

    '##################################################################################################
    '######################################## CONSTRUCTOR #############################################
    '##################################################################################################

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    '##################################################################################################
    '##################################### VALIDACIONES ###############################################
    '##################################################################################################

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Both checks raise an error through GenerateError, so a row missing the group never
        ' reaches the year check.
        If Length(data("IdGrupoFormacion")) = 0 Then ApplicationService.GenerateError("Grupo Formación es un dato obligatorio.")
        If Length(data("Año")) = 0 Then ApplicationService.GenerateError("El año es un dato obligatorio")
    End Sub

    '##################################################################################################
    '##################################### ACTUALIZACIONES  ###########################################
    '##################################################################################################

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' Runs on every saved row, but AsignarValoresVacios only acts on rows in the Added state.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)

    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' A new row without an ID gets one from AdminData.GetAutoNumeric; copies already carry
            ' one from NuevaAccionFormativa, so this is skipped for them.
            If Length(data("IDAccion")) = 0 Then data("IDAccion") = AdminData.GetAutoNumeric
            ' Whenever a counter is set, CodAccion is overwritten with the counter's value,
            ' whatever code the row already held.
            If Length(data("IDContador")) > 0 Then data("CodAccion") = ProcessServer.ExecuteTask(Of String, String)(AddressOf CounterValueID, data("IDContador"), services)
            ' IdOrden is computed only when empty, so an order set by the CambioAño rule is kept.
            If Length(data("IdOrden")) = 0 Then ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf CalculaIDOrden, New DataRowPropertyAccessor(data), services)
        End If
    End Sub

    ''' <summary>
    ''' Order is the count of rows already returned for the same group and year plus one: with 3
    ''' existing rows the new one gets 4, with none it gets 1. Taking IPropertyAccessor lets both a
    ''' DataRow (save) and BusinessRuleData.Current (rule) use it.
    ''' </summary>
    <Task()> Public Shared Sub CalculaIDOrden(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)

        Dim f As New Filter

        f.Add(New StringFilterItem("IdGrupoFormacion", data("IDGrupoFormacion")))
        f.Add(New NumberFilterItem("Año", data("Año")))

        Dim dt As DataTable = New RHAccionFormacion().Filter(f)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            data("IdOrden") = dt.Rows.Count + 1
        Else
            data("IdOrden") = 1
        End If

    End Sub

    ''' <summary>
    ''' A change of Año recomputes the order; a change to any of the six cost columns recomputes
    ''' CosteTotal.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim Rules As New BusinessRules
        Rules.Add("Año", AddressOf CambioAño)
        Rules.Add("CosteFormador", AddressOf CambioCoste)
        Rules.Add("CosteParticipantes", AddressOf CambioCoste)
        Rules.Add("CosteMateriales", AddressOf CambioCoste)
        Rules.Add("CosteDocumentacion", AddressOf CambioCoste)
        Rules.Add("CosteFuncionamiento", AddressOf CambioCoste)
        Rules.Add("CosteOtros", AddressOf CambioCoste)
        Return Rules
    End Function

    <Task()> Public Shared Sub CambioAño(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' An empty year is ignored: the value is not written and the order is not recomputed.
        If Length(data.Value) > 0 Then
            ' The new year is stored first because CalculaIDOrden reads Año from the same record
            ' to build its filter.
            data.Current(data.ColumnName) = data.Value
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf CalculaIDOrden, data.Current, services)
        End If
    End Sub

    <Task()> Public Shared Sub CambioCoste(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Writing the edited value before summing makes the total include it; Nz turns null costs
        ' into 0, so CosteFormador 100, CosteMateriales 50 and the rest null give CosteTotal 150.
        data.Current(data.ColumnName) = data.Value
        data.Current("CosteTotal") = Nz(data.Current("CosteFormador"), 0) + Nz(data.Current("CosteParticipantes"), 0) + Nz(data.Current("CosteMateriales"), 0) + Nz(data.Current("CosteDocumentacion"), 0) + Nz(data.Current("CosteFuncionamiento"), 0) + Nz(data.Current("CosteOtros"), 0)
    End Sub

    '##################################################################################################
    '########################################## ALTAS  ################################################
    '##################################################################################################

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)

        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)

    End Sub

    'Esta funcion se encarga de asignar valores predeterminados que nosotros necesitamos. Dejamos especificadas todas las propiedades del datarow
    'para que, en caso de que sea necesario, se pueda actualizar el código rápidamente
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Asks the counter defaults for the CodAccion field of the RHAccionFormacion entity on
        ' this new row.
        Dim params As New DatosDefaultCounterValue
        params.row = data
        params.EntityName = "RHAccionFormacion"
        params.FieldName = "CodAccion"

        ProcessServer.ExecuteTask(Of DatosDefaultCounterValue)(AddressOf LoadDefaultCounterValue, params, services)

        data("Previsto") = False
        data("Realizado") = False

    End Sub
    ''' <summary>
    ''' Esta tarea permite copiar las acciones formativas de un grupo/año concreto a otro año
    ''' La idea es poder copiar las acciones, o bien de todo el año, o bien, de una acción concreta
    ''' </summary>
    ''' <param name="data">Datos en los que se mira si se copia el año o acción concreta</param>
    ''' <param name="services">Services del proceso</param>
    ''' <remarks>Los log de proceso son informativos en cuanto a que se mira el IDElement de la acción, y el N de la acción</remarks>
    ''' <history>
    '''     creado 05092013
    ''' </history>
    <Task()> Public Shared Function CopiaAccionesFormativas(ByVal data As dataCopiaAccionesFormativas, ByVal services As ServiceProvider) As LogProcess
        Dim f As New Filter
        ' IDAccion 0 selects all actions of the origin group and year; any other value selects
        ' that single action.
        If data.IDAccion = 0 Then
            f.Add(New StringFilterItem("IdGrupoFormacion", data.IDGrupoFormacionOrigen))
            f.Add(New NumberFilterItem("Año", data.AñoOrigen))
        Else
            f.Add(New NumberFilterItem("IDAccion", data.IDAccion))
        End If
        Dim dt As DataTable = New RHAccionFormacion().Filter(f)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' One helper instance drives the transaction and the save for every copied row.
            Dim tb As New RHAccionFormacion
            For Each dr As DataRow In dt.Rows
                ' Each copy is committed or rolled back on its own; an exception rolls back only
                ' that copy, is swallowed, and the loop goes on, so a failed copy simply does not
                ' appear in the log.
                Try 'Cada acción la meto en una transacción propia para que no "pierda" acciones
                    Dim AddAccion As New AddAccionFormativa
                    AddAccion.info = data
                    AddAccion.drAccionOrigen = dr

                    tb.BeginTx()
                    Dim dtNueva As DataTable = ProcessServer.ExecuteTask(Of AddAccionFormativa, DataTable)(AddressOf NuevaAccionFormativa, AddAccion, services)
                    dtNueva = tb.Update(dtNueva)
                    tb.CommitTx(True)

                    ' Logged after the commit, so only saved copies reach the result;
                    ' dtNueva.Rows(0) is the single row NuevaAccionFormativa built.
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf AñadirAResultado, dtNueva.Rows(0), services)

                Catch ex As Exception
                    tb.RollbackTx(True)
                End Try
            Next
            ' The log shared through services is returned; when no source rows are found the
            ' function falls through and returns Nothing.
            Return services.GetService(Of LogProcess)()
        Else

        End If
    End Function


    <Task()> Public Shared Sub AñadirAResultado(ByVal dr As DataRow, ByVal services As ServiceProvider)
        Dim log As LogProcess = services.GetService(Of LogProcess)()

        ' Grows CreatedElements by one slot and fills the last; this needs CreatedElements to be
        ' an allocated array, since UBound fails on Nothing.
        ReDim Preserve log.CreatedElements(UBound(log.CreatedElements) + 1)
        log.CreatedElements(UBound(log.CreatedElements)) = New CreateElement
        log.CreatedElements(UBound(log.CreatedElements)).IDElement = dr("IDAccion")
        log.CreatedElements(UBound(log.CreatedElements)).NElement = dr("CodAccion")

    End Sub

    ''' <summary>
    ''' Builds one copy in the table returned by AddNewForm; the caller saves that table, which is
    ''' why the whole table is returned rather than the row.
    ''' </summary>
    <Task()> Public Shared Function NuevaAccionFormativa(ByVal data As AddAccionFormativa, ByVal services As ServiceProvider) As DataTable
        Dim dr As DataRow
        dr = New RHAccionFormacion().AddNewForm.Rows(0)
        If Length(data.info.IDContador) > 0 Then
            dr("IdContador") = data.info.IDContador
        Else
            ' With no counter given, IDContador is set to an empty string, so AsignarValoresVacios
            ' will not replace the code on save.
            dr("IDContador") = String.Empty
        End If

        ' Without an explicit code, whatever CodAccion the new form already holds stays in place.
        If Length(data.info.CodAccion) > 0 Then dr("CodAccion") = data.info.CodAccion
        dr("IDAccion") = AdminData.GetAutoNumeric
        ' Group and year come from the destination; everything below is taken from the source row.
        dr("IDGrupoFormacion") = data.info.IDGrupoFormacionDestino
        dr("Año") = data.info.AñoDestino

        dr("DescAccion") = data.drAccionOrigen("DescAccion")

        dr("Objetivo") = data.drAccionOrigen("Objetivo")

        dr("IDModalidad") = data.drAccionOrigen("IDModalidad")

        dr("IDNivel") = data.drAccionOrigen("IDNivel")

        dr("TipoOrigen") = data.drAccionOrigen("TipoOrigen")

        dr("IDEmpresa") = data.drAccionOrigen("IDEmpresa")

        ' Planned data, including the Previsto flag, is always copied, overriding the False set by
        ' AsignarValoresPredeterminados.
        dr("Previsto") = data.drAccionOrigen("Previsto")

        dr("PeriodoPrev") = data.drAccionOrigen("PeriodoPrev")

        dr("HorasDuracionPrev") = data.drAccionOrigen("HorasDuracionPrev")

        dr("CostePrev") = data.drAccionOrigen("CostePrev")

        dr("NumParticipantesPrev") = data.drAccionOrigen("NumParticipantesPrev")


        ' Los demás campos se copian si se solita copiar el real 
        If data.info.CopiarReal Then

            ' Trainer, place, schedule, real costs, dates, ratings and text are copied only on
            ' request; otherwise they keep the new form's values.
            dr("Formador") = data.drAccionOrigen("Formador")

            dr("Lugar") = data.drAccionOrigen("Lugar")

            dr("Horario") = data.drAccionOrigen("Horario")

            dr("CosteFormador") = data.drAccionOrigen("CosteFormador")

            dr("CosteParticipantes") = data.drAccionOrigen("CosteParticipantes")

            dr("CosteMateriales") = data.drAccionOrigen("CosteMateriales")

            dr("CosteDocumentacion") = data.drAccionOrigen("CosteDocumentacion")

            dr("CosteFuncionamiento") = data.drAccionOrigen("CosteFuncionamiento")

            dr("CosteOtros") = data.drAccionOrigen("CosteOtros")

            dr("CosteTotal") = data.drAccionOrigen("CosteTotal")

            dr("FechaInicioReal") = data.drAccionOrigen("FechaInicioReal")

            dr("FechaFinReal") = data.drAccionOrigen("FechaFinReal")

            dr("Satisfaccion") = data.drAccionOrigen("Satisfaccion")

            dr("Eficacia") = data.drAccionOrigen("Eficacia")

            dr("HorasDuracionReal") = data.drAccionOrigen("HorasDuracionReal")

            dr("Texto") = data.drAccionOrigen("Texto")
        End If

        Return dr.Table
    End Function

End Class
End Namespace
