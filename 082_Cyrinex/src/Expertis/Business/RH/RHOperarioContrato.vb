' Maintains worker contract rows in tbRHOperarioContrato and answers reporting queries built on
' them. Delete, validate, update and add-new tasks are registered on top of the base helper, so
' each operation runs the base tasks followed by this class's checks and updates. Updates hand the
' edited row to ProcesoGeneracionContrato, whose steps run in the order they are registered.
' Field-change rules fill descriptive and warning columns in the row being edited. Shared task
' functions handle reincorporation, closing a contract's dependencies and queries on contract
' info, contracts in force for a month, per-company counts built from those contracts, and
' seniority.
Option Compare Text
Option Explicit On
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Namespace Expertis.Business.RH
    ''' <summary>
    ''' Business helper bound to the contract table through the constructor. Each Register*Tasks
    ''' override calls MyBase first, so this class's tasks are added after the base ones.
    ''' </summary>
    Public Class RHOperarioContrato
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

        ''' <summary>
        ''' Entity name given to the base constructor. Filter, GetItemRow and UpdateTable on
        ''' instances of this class act on this table.
        ''' </summary>
        Private Const cnEntidad As String = "tbRHOperarioContrato"
        <Serializable()> _
      Public Class dataCierreSustitucion
            Public IDOperario As String
            Public FechaFin As Date
            Public IDOperarioIT As String
            Public Excedencia As Boolean
            Public Sub New(ByVal IDOperario As String, ByVal FechaFin As Date, ByVal IDOperarioIT As String)
                Me.IDOperario = IDOperario
                Me.FechaFin = FechaFin
                Me.IDOperarioIT = IDOperarioIT
                Me.Excedencia = False
            End Sub
            Public Sub New(ByVal IDOperario As String, ByVal FechaFin As Date, ByVal IDOperarioIT As String, ByVal Excedencia As Boolean)
                Me.IDOperario = IDOperario
                Me.FechaFin = FechaFin
                Me.IDOperarioIT = IDOperarioIT
                Me.Excedencia = Excedencia
            End Sub
        End Class

        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub

#Region "Delete"
        ''' <summary>
        ''' Delete runs two checks in order. ValidarTramitadoSS is registered before
        ''' ActualizarDatosBajaOperario, so a contract already processed with Social Security is
        ''' reported before any worker data is touched.
        ''' </summary>
        Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)

            MyBase.RegisterDeleteTasks(deleteProcess)
            deleteProcess.AddTask(Of DataRow)(AddressOf ValidarTramitadoSS)
            deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarDatosBajaOperario)
        End Sub

        ''' <summary>
        ''' CBool needs TramitadoSS to hold a boolean-convertible value. A null TramitadoSS cannot
        ''' be converted.
        ''' </summary>
        <Task()> Public Shared Sub ValidarTramitadoSS(ByVal dr As System.Data.DataRow, ByVal services As BusinessProcesses.ServiceProvider)
            If CBool(dr("TramitadoSS")) Then
                ApplicationService.GenerateError("No se puede borrar el Contrato. Está tramitado a la Seguridad Social.")
            End If

        End Sub

        ''' <summary>
        ''' Moves the worker to "leave" placeholders only when the worker has no contract left. Any
        ''' row returned by the filter on IDOperario means another contract still exists, and the
        ''' worker row is left unchanged. A Nothing result is handled the same way as an empty one.
        ''' </summary>
        <Task()> Public Shared Sub ActualizarDatosBajaOperario(ByVal dr As System.Data.DataRow, ByVal services As BusinessProcesses.ServiceProvider)
            Dim dtContrato As DataTable = New RHOperarioContrato().Filter(New StringFilterItem("IDOperario", dr("IDOperario")), Nothing, Nothing)
            If Not dtContrato Is Nothing AndAlso dtContrato.Rows.Count > 0 Then Exit Sub

            Dim oOpe As New Operario
            ' The worker row is loaded by primary key, and its office, company and section are
            ' then overwritten. Company and section come from the leave values that RHEmpresa and
            ' RHSeccion return, so the worker is not left with empty references.
            Dim drOpe As DataRow = oOpe.GetItemRow(New Object() {dr("IDOperario")})
            drOpe("IDOficio") = DBNull.Value
            drOpe("IDEmpresa") = ProcessServer.ExecuteTask(Of Object, String)(AddressOf RHEmpresa.GetEmpresaBaja, Nothing, services)
            drOpe("IDSeccion") = ProcessServer.ExecuteTask(Of Object, String)(AddressOf RHSeccion.GetSeccionBaja, Nothing, services)
            ' Saves the worker's table. The contract table is not written here.
            UpdateTable(drOpe.Table)

        End Sub
#End Region

#Region "Validate"
        Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
            MyBase.RegisterValidateTasks(validateProcess)
            validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        End Sub

        ''' <summary>
        ''' Checks mandatory columns before a contract is saved. The substitution flag is read from
        ''' the Sustitucion column, and a null value counts as False. The substitute worker and the
        ''' substitution cause are required only when that flag is set. The leave date, leave type
        ''' and leave cause are required only when IDEstado matches the default leave state or the
        ''' default excedencia state.
        ''' </summary>
        <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)

            Dim cEstadoBajaResp As String
            Dim cEstadoExcedenciaResp As String

            ' Nz turns a null Sustitucion into False, so CBool does not receive DBNull.
            Dim lExcedencia As Boolean = CBool(Nz(data("Sustitucion"), False))

            If lExcedencia Then
                If Length(data("IdOperarioSustituye")) = 0 Then
                    ApplicationService.GenerateError("Sustituye a es un dato obligatorio.")
                End If

                If Length(data("IDSustitucion")) = 0 Then
                    ApplicationService.GenerateError("La Causa de la sustitución es un dato obligatorio.")
                End If
            End If

            If Length(data("IDContratoSS")) = 0 Then
                ApplicationService.GenerateError("Contrato S.S. es un dato obligatorio.")
            End If

            If Length(data("IDEmpresa")) = 0 Then
                ApplicationService.GenerateError("La Empresa es un dato obligatorio.")
            End If

            If Length(data("FechaInicio")) = 0 Then
                ApplicationService.GenerateError("La Fecha Inicio es un dato obligatorio.")
            End If

            If Length(data("FechaIngreso")) = 0 Then
                ApplicationService.GenerateError("La Fecha Ingreso  es un dato obligatorio.")
            End If

            If Length(data("IDEstado")) = 0 Then
                ApplicationService.GenerateError("El Estado es un dato obligatorio.")
            End If

            ' Both default state IDs are fetched again on every validation through ProcessServer
            ' tasks. Nothing is cached between calls.
            cEstadoBajaResp = ProcessServer.ExecuteTask(Of Object, String)(AddressOf RHEstadoContrato.EstadoPredeterminadoBaja, Nothing, services)
            cEstadoExcedenciaResp = ProcessServer.ExecuteTask(Of Object, String)(AddressOf RHEstadoContrato.EstadoPredeterminadoExcedencia, Nothing, services)

            ' Option Compare Text applies here, so the state codes are compared without regard to
            ' case. Or evaluates both comparisons, and a match on either one requires the three
            ' leave fields.
            If cEstadoBajaResp = data("IDEstado") Or cEstadoExcedenciaResp = data("IDEstado") Then
                If Length(data("FechaBaja")) = 0 Then
                    ApplicationService.GenerateError("La Fecha de Baja es un dato obligatorio.")
                End If

                If Length(data("IDTipoBaja")) = 0 Then
                    ApplicationService.GenerateError("La Tipo de Baja es un dato obligatorio.")
                End If

                If Length(data("IDCausaBaja")) = 0 Then
                    ApplicationService.GenerateError("La Causa de Baja es un dato obligatorio.")
                End If
            End If

        End Sub
#End Region

#Region "Update"
        ''' <summary>
        ''' The update pipeline turns the DataRow into a dataContrato once, then registers each
        ''' contract step against that type. The steps are added in this sequence: state, entry
        ''' date, active flag, substitute, substitution, worker update, closing dependencies, saving
        ''' dependent tables, and finally the history entry.
        ''' </summary>
        Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
            MyBase.RegisterUpdateTasks(updateProcess)

            'usando CrearContrato, en lugar de un databound
            'porque los comandos del catálogo sólo son acciones sobre los datos del DataRow(1 prt).
            'y en este caso el dataBound me llevaría a las tablas dependientes y no se quiere.
            updateProcess.AddTask(Of DataRow, dataContrato)(AddressOf ProcesoGeneracionContrato.CrearContrato)

            'Creando los datos de un contrato
            updateProcess.AddTask(Of dataContrato)(AddressOf ProcesoGeneracionContrato.EstadoContrato)
            updateProcess.AddTask(Of dataContrato)(AddressOf ProcesoGeneracionContrato.InicializarFechaIngreso)
            updateProcess.AddTask(Of dataContrato)(AddressOf ProcesoGeneracionContrato.ContratoActivo)
            updateProcess.AddTask(Of dataContrato)(AddressOf ProcesoGeneracionContrato.EvaluarSustituto)
            updateProcess.AddTask(Of dataContrato)(AddressOf ProcesoGeneracionContrato.TratarSustitucion)
            updateProcess.AddTask(Of dataContrato)(AddressOf ProcesoGeneracionContrato.ActualizarOperario)

            'Cerrando dependencias atadas al Contrato
            updateProcess.AddTask(Of dataContrato)(AddressOf ProcesoGeneracionContrato.CerrarDependenciasDelContrato)

            'Actualizando Tablas Dependientes
            updateProcess.AddTask(Of dataContrato)(AddressOf ProcesoGeneracionContrato.UpdateDataContrato)

            'Creando el HistoricoOperarioContrato
            updateProcess.AddTask(Of dataContrato)(AddressOf ProcesoGeneracionContrato.AñadirContratoAlHistorico)

        End Sub

#End Region

#Region "Addnew"
        ''' <summary>
        ''' New rows pass through FillDefaultValues, which delegates to
        ''' AsignarValoresPredeterminados through ProcessServer. The defaults therefore come from a
        ''' single task that other callers can also run.
        ''' </summary>
        Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
            MyBase.RegisterAddnewTasks(addnewProcess)
            addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
        End Sub

        <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
        End Sub

        ''' <summary>
        ''' Sets a new auto-numeric contract ID, the default "alta" state and Activo = True on every
        ''' new row. Any values the row already held in these three columns are overwritten.
        ''' </summary>
        <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
            data("IDOpContrato") = AdminData.GetAutoNumeric
            data("IDEstado") = ProcessServer.ExecuteTask(Of Object, String)(AddressOf RHEstadoContrato.EstadoPredeterminadoAlta, Nothing, services)
            data("Activo") = True
        End Sub

#End Region

#Region "Business Rules"

        ''' <summary>
        ''' Maps column names to the rule handlers called when that column changes. A new
        ''' BusinessRules instance is built on each call.
        ''' </summary>
        Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
            Dim oBrl As BusinessRules

            oBrl = New BusinessRules
            oBrl.Add("IDEstado", AddressOf CambioIDEstado)
            oBrl.Add("IDOperarioSustituye", AddressOf CambioIDOperarioSustituye)
            oBrl.Add("FechaInicio", AddressOf CambioFechaInicio)
            oBrl.Add("IDContratoSS", AddressOf CambioIDContratoSS)
            oBrl.Add("IDSustitucion", AddressOf CambioIDSustitucion)

            Return oBrl
        End Function
        ''' <summary>
        ''' Reacts to a new state value. When a value is given, it looks up the new state, copies
        ''' its description and Excedencia flag into the row, and compares the new state's numeric
        ''' Estado with the one from the row's current IDEstado. IDSituacion and IDSituacionDetalle
        ''' are set only when the new state differs and is Alta. For example, a row with no state
        ''' gets -1, a new state whose Estado is Alta differs from it, and both situation fields are
        ''' assigned.
        ''' </summary>
        <Task()> Public Shared Sub CambioIDEstado(ByVal data As BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)
            Dim dtEstado As DataTable

            Dim oEstado As RHEstadoContrato

            If Length(data.Value) > 0 Then
                oEstado = New RHEstadoContrato

                ' -1 stands for "no previous state", so the change test passes when the row had no
                ' IDEstado.
                Dim nIdEstadoActual As Integer = -1
                If Length(data.Current("IDEstado")) > 0 Then
                    ' Reads the numeric Estado of the state currently stored in the row, for
                    ' comparison with the state being selected.
                    Dim drEstadoActual As DataRow = oEstado.GetItemRow(data.Current("IDEstado"))
                    nIdEstadoActual = CInt(drEstadoActual("Estado"))
                End If

                dtEstado = oEstado.SelOnPrimaryKey(data.Value)
                If Not dtEstado Is Nothing AndAlso dtEstado.Rows.Count > 0 Then
                    data.Current("DescEstado") = dtEstado.Rows(0)("DescEstado")
                    data.Current("Excedencia") = dtEstado.Rows(0)("Excedencia")

                    'Si ha cambiado de estado y pasa a alta, asignamos IdSituación y IdSituaciónDet
                    If dtEstado.Rows(0)("Estado") <> nIdEstadoActual AndAlso Nz(dtEstado.Rows(0)("Estado"), Nothing) = enumBajaAlta.Alta Then
                        data.Current("IDSituacion") = ProcessServer.ExecuteTask(Of enumBajaAlta, String)(AddressOf RHSituacion.GetSituacion, enumBajaAlta.Alta, services)
                        data.Current("IDSituacionDetalle") = ProcessServer.ExecuteTask(Of enumBajaAlta, String)(AddressOf RHSituacionDetalle.GetSituacionDetalle, enumBajaAlta.Alta, services)

                    End If

                End If

            End If

            ' The leave fields are cleared on every call, even when the new value is empty or the
            ' state did not change. After a switch to a leave or excedencia state,
            ' ValidarDatosObligatorios requires them to be entered again.
            data.Current("FechaBaja") = DBNull.Value
            data.Current("IDTipoBaja") = DBNull.Value
            data.Current("IDCausaBaja") = DBNull.Value
            data.Current("TextoBaja") = DBNull.Value

        End Sub

        ''' <summary>
        ''' Reacts to a change of substitute worker. For a non-empty value it copies the name,
        ''' situation, company and category from vRHOperarioSustituido into the four display
        ''' columns. For an empty value it resets those four columns to DBNull.
        ''' </summary>
        <Task()> Public Shared Sub CambioIDOperarioSustituye(ByVal data As BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)
            Dim dtSustituido As DataTable

            If Length(data.Value) > 0 Then
                'Rellenamos los campos del Sustituido

                dtSustituido = New DataEngine().Filter("vRHOperarioSustituido", New StringFilterItem("IdOperario", data.Value), Nothing, Nothing, False, False)
                If Not dtSustituido Is Nothing AndAlso dtSustituido.Rows.Count > 0 Then
                    data.Current("DescOperarioSustituido") = dtSustituido.Rows(0)("DescOperario")
                    data.Current("DatosSituacionSustituido") = dtSustituido.Rows(0)("InfoTrabajador")
                    data.Current("EmpresaSustituido") = dtSustituido.Rows(0)("DescEmpresa")
                    data.Current("CategoriaSustituido") = dtSustituido.Rows(0)("DescCategoria")

                    If Length(data.Current("IDSustitucion")) > 0 Then
                        ' CambioIDSustitucion reads IDOperarioSustituye from the row. The new
                        ' value is written into the row first so the re-applied rule checks the
                        ' new substitute and not the old one.
                        data.Current(data.ColumnName) = data.Value
                        ' Runs the IDSustitucion rule again only when a cause is already chosen,
                        ' and replaces data.Current with the row that ApplyBusinessRule returns.
                        ' This refreshes InfoIT for the new substitute.
                        data.Current = New RHOperarioContrato().ApplyBusinessRule("IDSustitucion", data.Current("IDSustitucion"), data.Current, data.Context)
                    End If
                End If

            Else
                'Reseteamos los campos del Sustituido
                data.Current("DescOperarioSustituido") = DBNull.Value
                data.Current("DatosSituacionSustituido") = DBNull.Value
                data.Current("EmpresaSustituido") = DBNull.Value
                data.Current("CategoriaSustituido") = DBNull.Value

            End If
        End Sub

        ''' <summary>
        ''' Copies the start date into FechaIngreso only when the entry date is empty, so an entry
        ''' date that was already set is never overwritten. For example, a row with no entry date
        ''' gets the start date, while a row that has one keeps it.
        ''' </summary>
        <Task()> Public Shared Sub CambioFechaInicio(ByVal data As BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)
            If Length(data.Value) > 0 Then
                'Si no tiene fecha de ingreso le pongo la fecha de inicio
                If Length(data.Current("FechaIngreso")) = 0 Then
                    data.Current("FechaIngreso") = data.Value

                End If

            End If

        End Sub

        ''' <summary>
        ''' Looks up the Social Security contract type. When no row is found, a message is written
        ''' to ErrorContratoSS. When a row is found, its description is copied. An empty value
        ''' changes neither column.
        ''' </summary>
        <Task()> Public Shared Sub CambioIDContratoSS(ByVal data As BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)
            Dim dtContratoSS As DataTable

            If Length(data.Value) > 0 Then
                'Si se puede seleccionar el contrato de la S.S.
                dtContratoSS = New RHContratoSS().SelOnPrimaryKey(data.Value)
                If dtContratoSS Is Nothing OrElse dtContratoSS.Rows.Count = 0 Then
                    data.Current("ErrorContratoSS") = "El Contrato S.S. no existe."

                Else
                    data.Current("DescContratoSS") = dtContratoSS.Rows(0)("DescContratoSS")

                End If

            End If

        End Sub

        ''' <summary>
        ''' Fills InfoIT with a warning when the chosen substitution cause needs an open IT and the
        ''' substitute has none. InfoIT is cleared first, so any earlier warning disappears on every
        ''' call. The check runs only when both the cause and the substitute are set and the cause
        ''' row has IT = True. A null IT value becomes Nothing, which CBool turns into False.
        ''' </summary>
        <Task()> Public Shared Sub CambioIDSustitucion(ByVal data As BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)
            Dim dtSustitucion As DataTable
            Dim dtIT As DataTable

            Dim fIT As Filter
            Dim fIT2 As Filter

            data.Current("InfoIT") = String.Empty

            If Length(data.Value) > 0 AndAlso Length(data.Current("IDOperarioSustituye")) > 0 Then
                'Buscamos que tenga un Operario Asignado
                dtSustitucion = New RHSustitucion().SelOnPrimaryKey(data.Value)
                If Not dtSustitucion Is Nothing AndAlso dtSustitucion.Rows.Count > 0 Then
                    'Tiene que tener IT
                    If CBool(Nz(dtSustitucion.Rows(0)("IT"), Nothing)) Then
                        'Miramos que el operario que va asignado al contrato, el tiene que tener 1 IT abierta
                        fIT = New Filter
                        fIT.Add(New StringFilterItem("IDOperario", data.Current("IDOperarioSustituye")))
                        fIT2 = New Filter(FilterUnionOperator.Or)
                        fIT2.Add(New BooleanFilterItem("Abierta", True))
                        fIT2.Add(New BooleanFilterItem("Incidente", True))
                        fIT.Add(fIT2)

                        dtIT = New DataEngine().Filter("vITsOperarioSustituyeContrato", fIT, Nothing, Nothing, False, False)

                        If dtIT Is Nothing OrElse dtIT.Rows.Count = 0 Then
                            data.Current("InfoIT") = "El trabajador sustituto no tiene IT abierta."
                        End If
                    End If
                End If
            End If
        End Sub
        <Serializable()> _
        Public Class dataBajaContrato
            Public IDOPContrato As Integer
            Public FechaFin As Date
            Public IDCausaBaja As String

            Public Sub New(ByVal IDOPContrato As Integer, ByVal IDCausaBaja As String)
                Me.IDOPContrato = IDOPContrato
                Me.IDCausaBaja = IDCausaBaja
            End Sub
        End Class
        ''' <summary>
        ''' Closes what hangs off a contract without running the full update pipeline. It builds a
        ''' dataContrato for the ID, marks it as a leave contract and stores the cause in its header
        ''' row before the two steps run, so CerrarITSAbiertas and ActualizarOperario both see the
        ''' leave state and cause.
        ''' </summary>
        <Task()> Public Shared Sub CerrarDependenciasDelContrato(ByVal data As dataBajaContrato, ByVal services As BusinessProcesses.ServiceProvider)
            Dim dcontrato As New dataContrato(data.IDOPContrato)
            dcontrato.EstadoDelEstado = enumRHEstadoContrato.ContratoDeBaja

            dcontrato.HeaderRow("IDCausaBaja") = data.IDCausaBaja
            ProcessServer.ExecuteTask(Of dataContrato)(AddressOf ProcesoGeneracionContrato.CerrarITSAbiertas, dcontrato, services)
            ProcessServer.ExecuteTask(Of dataContrato)(AddressOf ProcesoGeneracionContrato.ActualizarOperario, dcontrato, services)

        End Sub
        <Serializable()> _
        Public Class dataReincorporarOperario
            Public IDOPContrato As Integer
            Public FechaFinReal As DateTime
            Public IDOperarioExcedencia As String
            Public IDOperarioSustituto As String

            Public Sub New(ByVal IDOPContrato As Integer, ByVal FechaFinReal As Date, ByVal IDOperarioExcedencia As String, ByVal IDOperarioSustituto As String)
                Me.IDOPContrato = IDOPContrato
                Me.FechaFinReal = FechaFinReal.AddDays(1)
                Me.IDOperarioExcedencia = IDOperarioExcedencia
                Me.IDOperarioSustituto = IDOperarioSustituto
            End Sub
        End Class
        ''' <summary>
        ''' Brings a contract back to "alta". It does this only when the stored contract is Activo
        ''' and does nothing for an inactive one. The state becomes the default alta state, the
        ''' entry date becomes FechaFinReal (the day after the passed end date), and the four leave
        ''' fields are cleared. The contract is saved before ActualizarOperario runs with
        ''' Reincorporacion = True, so the worker update reads the contract as it now stands.
        ''' </summary>
        <Task()> Public Shared Sub Reincorporar(ByVal data As dataReincorporarOperario, ByVal services As BusinessProcesses.ServiceProvider)
            Dim drContrato As DataRow
            Dim oConcrato As New RHOperarioContrato
            drContrato = oConcrato.GetItemRow(New Object() {data.IDOPContrato})

            If CBool(drContrato("Activo")) Then
                drContrato("IDEstado") = ProcessServer.ExecuteTask(Of Object, String)(AddressOf RHEstadoContrato.EstadoPredeterminadoAlta, Nothing, services)
                drContrato("FechaIngreso") = data.FechaFinReal

                drContrato("FechaBaja") = DBNull.Value
                drContrato("TextoBaja") = DBNull.Value
                drContrato("IDTipoBaja") = DBNull.Value
                drContrato("IDCausaBaja") = DBNull.Value

                UpdateTable(drContrato.Table)

                Dim dContrato As New dataContrato(data.IDOPContrato)
                dContrato.EstadoDelEstado = enumRHEstadoContrato.ContratoDeAlta
                dContrato.Reincorporacion = True
                ProcessServer.ExecuteTask(Of dataContrato)(AddressOf ProcesoGeneracionContrato.ActualizarOperario, dContrato, services)
            End If
        End Sub

        ''' <summary>
        ''' Returns the worker's contracts from vNegRHContratosOperario that are in the
        ''' ContratoDeAlta state and Activo. All three filter conditions must hold. An empty
        ''' IDOperario returns Nothing instead of an empty table.
        ''' </summary>
        <Task()> Public Shared Function GetContratoOperario(ByVal IDOperario As String, ByVal services As BusinessProcesses.ServiceProvider) As DataTable
            If Length(IDOperario) > 0 Then
                Dim f As New Filter
                f.Add(New StringFilterItem("IDOperario", IDOperario))
                f.Add(New NumberFilterItem("Estado", enumRHEstadoContrato.ContratoDeAlta))
                f.Add(New BooleanFilterItem("Activo", True))

                Return New DataEngine().Filter("vNegRHContratosOperario", f, Nothing, Nothing, False, False)
            Else
                Return Nothing
            End If

        End Function

        ''' <summary>
        ''' Always returns a ContratoInfo object. For an empty ID, or when the view has no row, it
        ''' comes back unfilled, with IDOperario not set either. Only the first row is used. Numeric
        ''' and date columns are assigned only when Length reports a value, so their defaults stay
        ''' otherwise. Text columns are concatenated with String.Empty, which turns DBNull into an
        ''' empty string.
        ''' </summary>
        <Task()> Public Shared Function GetContratoOperarioInfo(ByVal IDOperario As String, ByVal services As BusinessProcesses.ServiceProvider) As ContratoInfo
            Dim rContInfo As DataTable
            Dim ContInfo As New ContratoInfo
            If Length(IDOperario) > 0 Then
                rContInfo = New DataEngine().Filter("vNegRHContratoInfo", New StringFilterItem("IDOperario", IDOperario), Nothing, Nothing, False, False)
                If rContInfo.Rows.Count > 0 Then
                    ContInfo.IDOperario = IDOperario
                    If Length(rContInfo.Rows(0)("IdOpContrato")) > 0 Then ContInfo.IdOpContrato = CType(rContInfo.Rows(0)("IdOpContrato"), Integer)
                    If Length(rContInfo.Rows(0)("Estado")) > 0 Then ContInfo.Estado = CType(rContInfo.Rows(0)("Estado"), Integer)
                    ContInfo.IDEmpresa = CStr(rContInfo.Rows(0)("IDEmpresa") & String.Empty)
                    ContInfo.IDSeccion = CStr(rContInfo.Rows(0)("IDSeccion") & String.Empty)
                    ContInfo.DescSeccion = CStr(rContInfo.Rows(0)("DescSeccion") & String.Empty)
                    ContInfo.Excedencia = CBool(Nz(rContInfo.Rows(0)("Excedencia"), False))
                    ContInfo.OperarioSustitutoExcedencia = CStr(rContInfo.Rows(0)("OperarioSustitutoExcedencia") & String.Empty)
                    If Length(rContInfo.Rows(0)("FechaInicioExcedencia")) > 0 Then ContInfo.FechaInicioExcedencia = CType(rContInfo.Rows(0)("FechaInicioExcedencia"), Date)
                    If Length(rContInfo.Rows(0)("FechaFinExcedencia")) > 0 Then ContInfo.FechaFinExcedencia = CType(rContInfo.Rows(0)("FechaFinExcedencia"), Date)
                    If Length(rContInfo.Rows(0)("ITAbierta")) > 0 Then ContInfo.ITAbierta = CType(rContInfo.Rows(0)("ITAbierta"), Integer)
                    ContInfo.OperarioSustitutoIT = CStr(rContInfo.Rows(0)("OperarioSustitutoIT") & String.Empty)
                    If Length(rContInfo.Rows(0)("FechaInicioIT")) > 0 Then ContInfo.FechaInicioIT = CType(rContInfo.Rows(0)("FechaInicioIT"), Date)
                    If Length(rContInfo.Rows(0)("FechaFinIT")) > 0 Then ContInfo.FechaFinIT = CType(rContInfo.Rows(0)("FechaFinIT"), Date)
                    ContInfo.Sustitucion = CBool(Nz(rContInfo.Rows(0)("Sustitucion"), False))
                    If Length(rContInfo.Rows(0)("Vigente")) > 0 Then ContInfo.Vigente = CBool(rContInfo.Rows(0)("Vigente"))

                End If
            End If
            Return ContInfo
        End Function
        <Serializable()> _
       Public Class dataCuadroTripatito
            Public IDEmpresa As String
            Public Año As Integer
            Public Mes As Integer
            Public Sub New(ByVal IDEmpresa As String, ByVal Año As Integer, ByVal Mes As Integer)
                Me.IDEmpresa = IDEmpresa
                Me.Año = Año
                Me.Mes = Mes
            End Sub
        End Class
        ''' <summary>
        ''' Fills the count and percentage columns of each vCIRHCuadroTripartito row from the
        ''' contracts in force during the month. A worker is counted once per company. Each worker
        ''' falls into at most one group, checked in order: Estadistica flag, then Mujer, then born
        ''' before the first of the month minus 45 years. The percentage is the three groups over
        ''' the worker count. For example, 8 workers with 1 flagged, 2 Mujer and 1 older gives
        ''' (1+2+1)/8*100 = 50.
        ''' </summary>
        <Task()> Public Shared Function GetCuadroTripatito(ByVal data As dataCuadroTripatito, ByVal services As BusinessProcesses.ServiceProvider) As DataTable
            Dim dtCuadro As DataTable

            Dim [oF] As New Filter
            If Length(data.IDEmpresa) > 0 Then
                [oF].Add(New StringFilterItem("IDEmpresa", data.IDEmpresa))
            End If
            dtCuadro = New DataEngine().Filter("vCIRHCuadroTripartito", [oF], Nothing, Nothing, False, False)
            If Not dtCuadro Is Nothing AndAlso dtCuadro.Rows.Count > 0 Then
                Dim sIDOperarioAnte As String = String.Empty

                Dim oDatos As New dataContratosVigentes(data.Año, data.Mes)
                ' The contracts in force are fetched once for every company. Each row then filters
                ' its own view over them.
                Dim dtContratosVigentes As DataTable = ProcessServer.ExecuteTask(Of dataContratosVigentes, DataTable)(AddressOf GetContratosVigentes, oDatos, services)
                ' Select returns the table's own rows, so values written to drCuadro end up in the
                ' returned dtCuadro.
                Dim drArray() As DataRow = dtCuadro.Select(Nothing, "IDEmpresa")
                Dim drCuadro As DataRow
                ' Counters are Double so the percentage division below gives fractional results.
                Dim nOperarios As Double
                Dim nMinusvalido As Double
                Dim nMujeresNoMinus As Double
                Dim nHombresMayores45NoMinus As Double

                Dim dv As DataView
                Dim drVista As DataRowView

                Dim nRow As Integer
                For nRow = 0 To drArray.Length - 1
                    drCuadro = drArray(nRow)

                    nOperarios = 0
                    nMinusvalido = 0
                    nMujeresNoMinus = 0
                    nHombresMayores45NoMinus = 0

                    ' Each company row filters and sorts a view over a fresh copy of the
                    ' contracts, so the shared table's data is not changed by the view.
                    dv = New DataView(dtContratosVigentes.Copy)
                    dv.RowFilter = New StringFilterItem("IDEmpresa", drCuadro("IDEmpresa")).Compose(New AdoFilterComposer)
                    dv.Sort = "IDOperario"
                    sIDOperarioAnte = String.Empty

                    If dv.Count > 0 Then
                        For Each drVista In dv
                            ' The view is sorted by IDOperario, so an operator with several
                            ' contracts is counted once. sIDOperarioAnte is reset for each
                            ' company.
                            If sIDOperarioAnte <> drVista("IDOperario") Then
                                nOperarios += 1

                                If CBool(Nz(drVista("Estadistica"), False)) Then
                                    nMinusvalido += 1

                                ElseIf drVista("Sexo") = enumSexo.Mujer Then
                                    nMujeresNoMinus += 1

                                ElseIf drVista("FechaNacimiento") < DateAdd(DateInterval.Year, -45, New Date(data.Año, data.Mes, 1)) Then
                                    nHombresMayores45NoMinus += 1

                                End If
                                sIDOperarioAnte = CStr(drVista("IDOperario"))

                            End If
                        Next


                    End If

                    drCuadro("NumOperarios") = nOperarios
                    drCuadro("NumMinusvalidos") = nMinusvalido
                    drCuadro("NumMujeresNoMinus") = nMujeresNoMinus
                    drCuadro("NumHombresMayores45NoMinus") = nHombresMayores45NoMinus

                    ' A company with no contracts in force gets 0% instead of a division by zero.
                    If drCuadro("NumOperarios") > 0 Then
                        drCuadro("PorcentajeDesfavorecidos") = (((drCuadro("NumMinusvalidos") + drCuadro("NumMujeresNoMinus") + drCuadro("NumHombresMayores45NoMinus")) / drCuadro("NumOperarios")) * 100)
                    Else
                        drCuadro("PorcentajeDesfavorecidos") = 0
                    End If
                Next nRow

            End If

            Return dtCuadro
        End Function
        <Serializable()> _
     Public Class dataAntiguedad
            Public IDEmpresa As String
            Public FechaDesde As Date
            Public FechaHasta As Date

            Public Sub New(ByVal IDEmpresa As String, ByVal FechaDesde As Date, ByVal FechaHasta As Date)
                Me.IDEmpresa = IDEmpresa
                Me.FechaDesde = FechaDesde
                Me.FechaHasta = FechaHasta
            End Sub
        End Class
        ''' <summary>
        ''' Runs the table function fRHAntiguedad for one company and date range and returns its
        ''' rows as a DataTable.
        ''' </summary>
        <Task()> Public Shared Function GetAntiguedad(ByVal data As dataAntiguedad, ByVal services As BusinessProcesses.ServiceProvider) As DataTable
            Dim sCommand As String
            ' Single quotes in IDEmpresa are doubled so the string literal stays closed. The dates
            ' are inserted as text in the yyyyMMdd HH:mm:ss format.
            sCommand = "select * from fRHAntiguedad('" & Replace(data.IDEmpresa, "'", "''") & "' , '" & data.FechaDesde.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "', '" & data.FechaHasta.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "')"
            ' AdminData.Execute is called in reader mode, and its result is cast to DataTable.
            Return CType(AdminData.Execute(sCommand, ExecuteCommand.ExecuteReader, False), DataTable)

        End Function
        <Serializable()> _
       Public Class dataContratosVigentes
            Public Año As Integer
            Public Mes As Integer

            Public Sub New(ByVal Año As Integer, ByVal Mes As Integer)
                Me.Año = Año
                Me.Mes = Mes
            End Sub
        End Class
        ''' <summary>
        ''' Returns the contracts whose period overlaps the month: a start on or before the last
        ''' day, and either no leave date or a leave on or after the first day. DaysInMonth gives
        ''' the last day, such as 28 for a month that has 28 days. A contract that ends on the 1st
        ''' still counts, and one that starts the day after the month ends does not.
        ''' </summary>
        <Task()> Public Shared Function GetContratosVigentes(ByVal data As dataContratosVigentes, ByVal services As BusinessProcesses.ServiceProvider) As DataTable
            Dim fContrato As Filter
            Dim foContrato As Filter

            Dim ultimoDiaMes As Date = New Date(data.Año, data.Mes, DateTime.DaysInMonth(data.Año, data.Mes))
            Dim primerDiaMes As New Date(data.Año, data.Mes, 1)

            fContrato = New Filter
            foContrato = New Filter(FilterUnionOperator.Or)
            fContrato.Add(New DateFilterItem("FechaInicio", FilterOperator.SmallerThanOrEqual, ultimoDiaMes)) 'contratos que entran en vigor antes de que acabe el mes
            foContrato.Add(New DateFilterItem("FechaBaja", FilterOperator.GreaterThanOrEqual, primerDiaMes)) 'contratos dados de baja despues de empezar el mes
            foContrato.Add(New IsNullFilterItem("FechaBaja", True)) 'contratos que siguen vivos
            fContrato.Add(foContrato)
            Return New DataEngine().Filter("vNegContratos", fContrato, Nothing, Nothing, False, False)
        End Function

#End Region

    End Class
End Namespace
