' Handles budget header rows and the budgets built from them. New rows get their key, revision 0,
' today's date, the user's management centre and a provisional number from a counter. Field-change
' rules fill exchange rates, client payment data, company and VAT totals, and validation blocks
' state changes once a later revision or a project exists. Revisions and copies read a source
' header and write a new one, then copy each work and its concept lines, then repoint increment
' references and recalculate by stored procedure. The small data classes carry ids between these
' tasks and are changed as each task runs, so the tasks must run in the order shown.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.CRM

Partial Public Class ObraPresupCabecera
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name given to the base class by the constructor. The SQL in
    ''' ObtenerPresupuestosPorEjercicio writes the same table name out literally, so changing this
    ''' constant does not change that query.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraPresupCabecera"

    ''' <summary>
    ''' Every static task that does New ObraPresupCabecera() to filter, select or apply a rule
    ''' relies on this constructor binding the helper to the header entity.
    ''' </summary>
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' The default-value task is added after the base class registers its own add-new tasks, so on
    ''' a new row it runs after them.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    ' Rellena los datos por defecto de una nueva línea
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Order matters here: AsignarContador reads IDCentroGestion, which only
        ' AsignarCentroGestion writes. With the two swapped, the counter lookup would always see
        ' an empty centre and no number would be assigned.
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarCentroGestion, data, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContador, data, services)
    End Sub

    ''' <summary>
    ''' The key comes from AdminData.GetAutoNumeric as soon as the row is created, so the row
    ''' already has its IDPresup before it is saved. RevPresup 0 marks the first revision, and
    ''' RevisionCabecera later numbers revisions upward from the highest existing one.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDPresup") = AdminData.GetAutoNumeric
        data("RevPresup") = 0
        ' FechaPresup is required by ValidarCamposObligatorios and is the date CambioFecha uses to
        ' look up exchange rates, so a new row always has a value for both.
        data("FechaPresup") = Date.Today
        data("Estado") = 0 ' Estado abierto
    End Sub

    <Task()> Public Shared Sub AsignarCentroGestion(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' asignamos centro de gestión
        Dim usuarioCentroGestion As New UsuarioCentroGestion.UsuarioCentroGestionInfo
        ' A fresh info object is passed in and replaced by the result of
        ' ObtenerUsuarioCentroGestion. Only its IDCentroGestion is read here.
        usuarioCentroGestion = ProcessServer.ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf Negocio.UsuarioCentroGestion.ObtenerUsuarioCentroGestion, usuarioCentroGestion, services)
        Dim strCodCentroGestion As String = usuarioCentroGestion.IDCentroGestion
        ' The centre is written only when the user has one. A blank result leaves the column as it
        ' was, and AsignarContador then assigns no number.
        If Length(strCodCentroGestion) > 0 Then data("IDCentroGestion") = strCodCentroGestion
    End Sub

    <Task()> Public Shared Sub AsignarContador(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' With no management centre the whole method does nothing, so NumPresup and IDContador
        ' stay empty on the new row.
        Dim f As Boolean = Length(data("IDCentroGestion")) > 0
        If f Then
            Dim ccClass As New CentroGestion
            ' Reads the centre by its key to get the budget counter configured on it. A missing
            ' centre also leaves the row without a number.
            Dim dt As DataTable = ccClass.SelOnPrimaryKey(data("IDCentroGestion"))
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                Dim strIDContador As String = String.Empty
                ' The counter on the centre takes priority. Only when that column is empty does
                ' the code fall back to the counter marked as default for this entity.
                f = Length(dt.Rows(0)("IDContadorObraPresup")) > 0
                If f Then
                    strIDContador = dt.Rows(0)("IDContadorObraPresup")
                Else
                    ' Si en el centro de gestión no hay contador entramos en el check y buscamos
                    ' el contador que tengamos marcado como predeterminado.
                    Dim dtContador As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDefault, "ObraPresupCabecera", services)
                    If Not IsNothing(dtContador) AndAlso dtContador.Rows.Count > 0 Then
                        ' Concatenating String.Empty turns a DBNull IDContador into an empty
                        ' string, so the length test below treats it as "no counter".
                        strIDContador = dtContador.Rows(0)("IDContador") & String.Empty
                    End If
                End If

                If Len(strIDContador) > 0 Then
                    ' Loads every counter of the entity and then picks one in memory. The id is
                    ' written between quotes in the Select expression, so it is matched as a
                    ' string.
                    Dim dtContadores As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDt, "ObraPresupCabecera", services)
                    Dim drContador() As DataRow = dtContadores.Select("IDContador = '" & strIDContador & "'")
                    If Not IsNothing(drContador) AndAlso drContador.Length > 0 Then
                        ' Example: if the centre has counter C and its row holds ValorProvisional
                        ' 0057, the new budget gets NumPresup 0057 and IDContador C. If C is not
                        ' among the loaded counters, neither column is set.
                        data("NumPresup") = drContador(0)("ValorProvisional")
                        data("IDContador") = drContador(0)("IDContador")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The three delete tasks run in this order. The state check comes first, so an accepted budget
    ''' is rejected before the previous revision is reopened or the stored procedure removes
    ''' anything.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarEstadoPresupuesto)
        deleteProcess.AddTask(Of DataRow)(AddressOf CambiarEstadoRevisionAnterior)
        deleteProcess.AddTask(Of DataRow)(AddressOf BorrarPresupuesto)
    End Sub

    <Task()> Public Shared Sub ComprobarEstadoPresupuesto(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only the accepted state blocks deletion. Pending and rejected budgets can be deleted.
        If data("Estado") = enumopcEstado.EstadoAceptado Then ApplicationService.GenerateError("El Presupuesto no se puede borrar. Ya ha sido aceptado.")
    End Sub
    <Task()> Public Shared Sub CambiarEstadoRevisionAnterior(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Looks for the other revisions with the same NumPresup, sorted by RevPresup descending,
        ' so row 0 is the highest remaining revision. Example: with revisions 0, 1 and 2, deleting
        ' 2 puts 1 back to pending. Deleting 0 puts 2 back to pending instead.
        Dim fil As New Filter
        fil.Add(New StringFilterItem("NumPresup", data("NumPresup")))
        fil.Add(New NumberFilterItem("IDPresup", FilterOperator.NotEqual, data("IDPresup")))
        Dim dt As DataTable = New ObraPresupCabecera().Filter(fil, "RevPresup Desc")
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            dt.Rows(0)("Estado") = enumopcEstado.EstadoPendiente
            UpdateTable(dt)
        End If
    End Sub
    ''' <summary>
    ''' Deletion is done by the stored procedure spBorrarPresupuesto, keyed by IDPresup and run
    ''' without a transaction flag. Setting Deleted on the DeleteProcessContext shared through
    ''' services records for the delete process that the row has already been removed.
    ''' </summary>
    <Task()> Public Shared Sub BorrarPresupuesto(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim strSP As String = "spBorrarPresupuesto"
        Dim blnTransaccion As Boolean = False
        AdminData.ExecuteNonQuery(strSP, blnTransaccion, data("IDPresup"))
        Dim deleteContext As DeleteProcessContext = services.GetService(Of DeleteProcessContext)()
        deleteContext.Deleted = True
    End Sub

    ''' <summary>
    ''' Maps each column to the task that runs when it changes. Date and currency share CambioFecha
    ''' because the exchange rates depend on both. The four economic fields share
    ''' CambioDatosEconomicos because each one changes the VAT base.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim oBrl As New BusinessRules

        oBrl.Add("FechaPresup", AddressOf CambioFecha)
        oBrl.Add("FechaFin", AddressOf CambioFecha)
        oBrl.Add("IDMoneda", AddressOf CambioFecha)

        oBrl.Add("Estado", AddressOf CambioEstado)
        oBrl.Add("IDCliente", AddressOf CambioCliente)
        oBrl.Add("IDEmpresa", AddressOf CambioEmpresa)

        oBrl.Add("IDTipoIva", AddressOf CambioDatosEconomicos)
        oBrl.Add("GastosGenerales", AddressOf CambioDatosEconomicos)
        oBrl.Add("BeneficioIndustrial", AddressOf CambioDatosEconomicos)
        oBrl.Add("CoefBaja", AddressOf CambioDatosEconomicos)

        Return oBrl
    End Function
    <Task()> Public Shared Sub CambioFecha(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The new value is written before anything else, so ValidaFechas and the rate lookup see
        ' it. An empty value is still written, which clears the column and skips the recalculation
        ' below.
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) > 0 Then
            ' Only the two date columns are checked for a valid date. A currency change goes
            ' straight to the rate lookup.
            If data.ColumnName = "FechaPresup" Or data.ColumnName = "FechaFin" Then
                If IsDate(data.Value) Then
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.ValidaFechas, data.Current, services)
                Else
                    ApplicationService.GenerateError("Campo fecha no válido.")
                End If
            End If

            ' Rates need both a currency and FechaPresup. A change to FechaFin therefore still
            ' refreshes CambioA and CambioB, but always for the date in FechaPresup.
            If Length(data.Current("IDMoneda")) > 0 And Length(data.Current("FechaPresup")) > 0 Then
                Dim mon As MonedaInfo
                Dim mm As MonedaCache = services.GetService(Of MonedaCache)
                ' MonedaCache comes from services and returns the currency info valid on
                ' FechaPresup. Its two rates are copied onto the row.
                mon = mm.GetMoneda(CStr(data.Current("IDMoneda")), CDate(data.Current("FechaPresup")))
                data.Current("CambioA") = mon.CambioA
                data.Current("CambioB") = mon.CambioB
            End If
        End If
    End Sub
    <Task()> Public Shared Sub CambioEstado(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Any state other than pending stamps FechaCierre with today, and going back to pending
        ' clears it. This task writes only FechaCierre, and an empty value changes nothing.
        If Length(data.Value) > 0 Then
            If data.Value <> enumopcEstado.EstadoPendiente Then
                data.Current("FechaCierre") = Date.Today
            Else
                data.Current("FechaCierre") = DBNull.Value
            End If
        End If
    End Sub
    <Task()> Public Shared Sub CambioCliente(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            ' Client data comes from the client info cache in services instead of a fresh query.
            ' Payment method, condition, day and currency are copied from it as they stand.
            Dim ClienteCache As EntityInfoCache(Of ClienteInfo) = services.GetService(Of EntityInfoCache(Of ClienteInfo))
            Dim info As ClienteInfo = ClienteCache.GetEntity(data.Value)
            data.Current("IDFormaPago") = info.FormaPago
            data.Current("IDCondicionPago") = info.CondicionPago
            data.Current("IDDiaPago") = info.DiaPago
            data.Current("IDMoneda") = info.Moneda
            ' If the client's VAT type is obsolete, an error is raised with the type in place of
            ' the | marker. Otherwise the type is copied onto the row.
            If ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf TipoIva.ComprobarIVAObsoleto, info.TipoIVA, services) Then
                ApplicationService.GenerateError("El tipo IVA: | está obsoleto. Por favor, revise el tipo de IVA del Cliente antes de continuar.", info.TipoIVA)
            Else
                data.Current("IDTipoIva") = info.TipoIVA
            End If
            ' Runs the IDMoneda rule again through a new instance, so CambioFecha recomputes
            ' CambioA and CambioB for the client's currency. It must come after IDMoneda is
            ' copied. The client's IDEmpresa is then written directly rather than through its
            ' rule, so CambioEmpresa does not run and cannot clear the client again.
            data.Current = New ObraPresupCabecera().ApplyBusinessRule("IDMoneda", data.Current("IDMoneda"), data.Current, data.Context)

            ' Aplicamos el valor de empresa
            data.Current("IDEmpresa") = info.IDEmpresa

            ' ******************************************
            ' Obtenemos la direccion de envio, no la fiscal, ya que si el presup
            ' y en general la obra tiene dir de envio habrá que tirar de ella
            ' ******************************************

            ' BRL Cliente --> Dirección envío
            Dim strCliente As String = CStr(data.Value)
            ' When the client uses group addresses, the shipping address is looked up under the
            ' group client instead of the client itself.
            If info.GrupoDireccion Then strCliente = info.GrupoCliente
            Dim ddPedVta As New ClienteDireccion.DataDirecEnvio(strCliente, enumcdTipoDireccion.cdEnvio)
            Dim dt As DataTable = ProcessServer.ExecuteTask(Of ClienteDireccion.DataDirecEnvio, DataTable)(AddressOf ClienteDireccion.ObtenerDireccionEnvio, ddPedVta, services)

            ' The first shipping address returned is used. If none is found, IDDireccion keeps
            ' whatever the previous client left there.
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                data.Current("IDDireccion") = dt.Rows(0)("IDDireccion")
            End If
        Else
            ' Clearing the client resets every field it had filled. The two rates go to 0 rather
            ' than DBNull.
            data.Current("IDFormaPago") = DBNull.Value
            data.Current("IDCondicionPago") = DBNull.Value
            data.Current("IDDiaPago") = DBNull.Value
            data.Current("IDMoneda") = DBNull.Value
            data.Current("IDTipoIva") = DBNull.Value
            data.Current("CambioA") = 0
            data.Current("CambioB") = 0
            data.Current("IDDireccion") = DBNull.Value
        End If
    End Sub
    <Task()> Public Shared Sub CambioEmpresa(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim fDatos As Boolean = Length(data.Value) > 0
        If fDatos Then
            ' Choosing a company first clears the client, address and payment fields, so nothing
            ' from a client of another company is left on the row.
            data.Current("IDCliente") = DBNull.Value
            ' BRL Limpiamos la Dirección
            data.Current("IDDireccion") = DBNull.Value
            ' BRL Limpiamos las Formas, Condiciones y Dias de pago
            data.Current("IDFormaPago") = DBNull.Value
            data.Current("IDCondicionPago") = DBNull.Value
            data.Current("IDDiaPago") = DBNull.Value

            ' Asks EmpresaCategoria for the value linked to the company under the entity name of
            ' the Cliente type. The string it returns is used as the client id.
            Dim dataParam As New EmpresaCategoria.DataEmpresaCategoria(CStr(data.Value), GetType(Cliente).Name)
            Dim sCliente As String = ProcessServer.ExecuteTask(Of EmpresaCategoria.DataEmpresaCategoria, String)(AddressOf EmpresaCategoria.GetValorEntidad, dataParam, services)
            ' When no client is linked, IDCliente stays DBNull, and the client rule below takes
            ' its clearing branch.
            fDatos = Len(sCliente) > 0
            If fDatos Then
                data.Current("IDCliente") = sCliente
            End If

            ' Empresa
            data.Current("IDEmpresa") = data.Value

            ' Pasamos la lógica de Cliente
            Dim brlObra As New ObraPresupCabecera
            ' Runs the full client rule for the client found. When there is one, CambioCliente
            ' writes that client's own IDEmpresa over the value set just before, and fills
            ' currency, rates, VAT and address.
            data.Current = brlObra.ApplyBusinessRule("IDCliente", data.Current("IDCliente"), data.Current, data.Context)

            ' If neither the client nor anything before supplied a currency, the default currency
            ' from ParametroObra is used. Its rule is applied too, so the rates match.
            If Length(data.Current("IDMoneda")) = 0 Then
                ' BRL Miramos si tenemos definida una moneda predeterminada en la obra
                Dim parametro As ParametroObra = services.GetService(Of ParametroObra)()
                data.Current("IDMoneda") = parametro.MonedaPredeterminada
                ' Pasamos la lógica de moneda
                data.Current = brlObra.ApplyBusinessRule("IDMoneda", data.Current("IDMoneda"), data.Current, data.Context)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A non-empty value is stored and the VAT totals are rebuilt. An empty value is not written at
    ''' all, so the column keeps its previous content and the totals are not recalculated.
    ''' </summary>
    <Task()> Public Shared Sub CambioDatosEconomicos(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current(data.ColumnName) = data.Value
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AplicarIva, data, services)
        End If
    End Sub
    <Task()> Public Shared Sub AplicarIva(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Current("IDTipoIva")) > 0 Then
            ' GetFactorIva gives the factor that multiplies the base directly, so it is a fraction
            ' rather than a percentage. Without an IDTipoIva the task leaves Iva and Total as they
            ' are.
            Dim dIva As Double = ProcessServer.ExecuteTask(Of String, Double)(AddressOf TipoIva.GetFactorIva, CStr(data.Current("IDTipoIva")), services)
            ' General expenses and industrial profit are percentages added to the sale amount
            ' ImpPresupVentaA, and missing values count as 0. Example: 1000 with 10 and 5 gives
            ' 1000 + 100 + 50 = 1150.
            Dim dtot As Object = Nz(data.Current("ImpPresupVentaA"), 0) + _
                ((Nz(data.Current("ImpPresupVentaA"), 0) * Nz(data.Current("GastosGenerales"), 0)) / 100) + _
                ((Nz(data.Current("ImpPresupVentaA"), 0) * Nz(data.Current("BeneficioIndustrial"), 0)) / 100)

            ' CoefBaja is a percentage reduction, and Math.Abs makes its sign irrelevant. Example:
            ' 1150 with CoefBaja -4 or 4 gives 1150 - 46 = 1104.
            Dim dBase As Double = dtot - (dtot * Math.Abs(Nz(data.Current("CoefBaja"), 0))) / 100

            ' With a factor of 0.21, Iva is 1104 × 0.21 = 231.84 and Total is 1335.84.
            ' RedondeoImportesA then rounds the amounts on the row.
            data.Current("Iva") = dBase * dIva
            data.Current("Total") = dBase + data.Current("Iva")

            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
        End If

    End Sub
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Mandatory fields are checked first, then the state-change rules, which apply only to
        ' rows being modified.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCamposObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarEstadoPresupuesto)
    End Sub

    <Task()> Public Shared Sub ValidarCamposObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' FechaPresup is the only field checked here. It is also the date the exchange rates are
        ' read for.
        If Length(data("FechaPresup")) = 0 Then ApplicationService.GenerateError("La Fecha Presup. es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarEstadoPresupuesto(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' New and deleted rows skip both checks. The two sub-tasks test RowState again themselves,
        ' so they are also safe to run on their own.
        If data.RowState = DataRowState.Modified Then
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf ValidarEstadoRechazado, data, services)
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf ValidarEstadoAceptado, data, services)
        End If
    End Sub

    <Task()> Public Shared Sub ValidarEstadoRechazado(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Modified Then
            ' Applies only when the state changes and the stored value was rejected. Example:
            ' revision 1 is rejected and revision 2 exists with the same number, so revision 1
            ' cannot be reopened.
            If data("Estado") <> data("Estado", DataRowVersion.Original) And data("Estado", DataRowVersion.Original) = enumopcEstado.EstadoRechazado Then
                'Tarea C2537
                Dim f As Filter
                Dim dtPresup As DataTable
                f = New Filter
                f.Add(New StringFilterItem("NumPresup", data("NumPresup")))
                ' The filter looks only for the next revision number, RevPresup + 1, not for any
                ' later revision.
                f.Add(New NumberFilterItem("RevPresup", data("RevPresup") + 1))
                ' When a counter is set, the search is limited to that counter, so equal numbers
                ' from different counters are not mixed up.
                If Length(data("IDContador")) > 0 Then f.Add(New StringFilterItem("IDContador", data("IDContador")))

                dtPresup = New ObraPresupCabecera().Filter(f)

                ' Any row found means a revision has been generated from this one, and the change
                ' is refused.
                If dtPresup.Rows.Count > 0 Then
                    ApplicationService.GenerateError("No se puede cambiar el Estado del Presupuesto. Tiene una revisión generada.")
                End If
            End If
        End If
    End Sub

    <Task()> Public Shared Sub ValidarEstadoAceptado(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Modified Then
            ' Applies only when the stored state was accepted and is being changed. The IDPresup
            ' filter built here is used both for the project lookup and for the view query below.
            If data("Estado") <> data("Estado", DataRowVersion.Original) And data("Estado", DataRowVersion.Original) = enumopcEstado.EstadoAceptado Then
                Dim f As Filter
                Dim dtObra As DataTable
                Dim dtObraTrabajoPresup As DataTable
                f = New Filter
                f.Add(New NumberFilterItem("IDPresup", data("IDPresup")))

                ' If any project header refers to this budget, no change away from accepted is
                ' allowed.
                dtObra = New ObraCabecera().Filter(f)

                If dtObra.Rows.Count > 0 Then
                    ApplicationService.GenerateError("No se puede cambiar el Estado del Presupuesto. Tiene un Proyecto generado.")
                Else
                    ' Going back to pending with a linked IDObra is allowed only when no works in
                    ' that project come from this budget. The link is then cleared. Changing to
                    ' another state keeps IDObra as it is.
                    If data("estado") = enumopcEstado.EstadoPendiente AndAlso Length(data("IDObra")) > 0 Then
                        dtObraTrabajoPresup = New DataEngine().Filter("vNegPresupConTrabajosAsociadosAObra", f)
                        If Not IsNothing(dtObraTrabajoPresup) AndAlso dtObraTrabajoPresup.Rows.Count > 0 Then
                            ApplicationService.GenerateError("No se puede cambiar el Estado del Presupuesto. Borre previamente en el proyecto asociado, los trabajos relacionados con este Presupuesto.")
                        Else
                            data("IDObra") = DBNull.Value
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        ' The first task turns the UpdatePackage into a DocumentoPresupuesto, and every later task
        ' receives that document. The tasks before Comunes.UpdateDocument act on the document
        ' before it is written. Sequences, amounts and the opportunity are handled after it is
        ' written.
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of UpdatePackage, DocumentoPresupuesto)(AddressOf ProcesoObraPresup.CrearDocumento)
        updateProcess.AddTask(Of DocumentoPresupuesto)(AddressOf ProcesoObraPresup.AsignarValores)
        updateProcess.AddTask(Of DocumentoPresupuesto)(AddressOf ProcesoObraPresup.ComprobarActualizacionImportes)
        updateProcess.AddTask(Of DocumentoPresupuesto)(AddressOf ProcesoObraPresup.RecalcularMaterialesModCentros)
        updateProcess.AddTask(Of DocumentoPresupuesto)(AddressOf Comunes.UpdateDocument)
        updateProcess.AddTask(Of DocumentoPresupuesto)(AddressOf ProcesoObraPresup.RecalcularSecuencias)
        updateProcess.AddTask(Of DocumentoPresupuesto)(AddressOf ProcesoObraPresup.RecalcularImportes)
        updateProcess.AddTask(Of DocumentoPresupuesto)(AddressOf ProcesoObraPresup.ActualizarOportunidad)
    End Sub

    <Task()> Public Shared Function ObtenerPresupuestosPorEjercicio(ByVal strWhere As String, ByVal services As ServiceProvider) As DataTable
        ' One row per client, company, budget and year, with a column for each month [1] to [12]
        ' holding the sum of ImpQPresupVentaA, and Saldo as the sum of all twelve. Example: a
        ' budget dated in March for 500 gives [3] = 500, every other month 0, and Saldo = 500.
        Dim strFiltro As String = "tbObraPresupCabecera.IDCliente, tbMaestroCliente.DescCliente, tbObraPresupCabecera.IDPresup," & _
                        " tbObraPresupCabecera.IDEmpresa, tbMaestroEmpresa.DescEmpresa," & _
                        " YEAR(tbObraPresupCabecera.FechaPresup) AS Año," & _
                        " SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 1 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END) AS [1]," & _
                        " SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 2 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END) AS [2]," & _
                        " SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 3 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END) AS [3]," & _
                        " SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 4 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END) AS [4]," & _
                        " SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 5 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END) AS [5]," & _
                        " SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 6 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END) AS [6]," & _
                        " SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 7 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END) AS [7]," & _
                        " SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 8 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END) AS [8]," & _
                        " SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 9 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END) AS [9]," & _
                        " SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 10 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END) AS [10]," & _
                        " SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 11 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END) AS [11]," & _
                        " SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 12 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END) AS [12]," & _
                        " SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 1 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END)" & _
                            " + SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 2 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END)" & _
                            " + SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 3 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END)" & _
                            " + SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 4 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END)" & _
                            " + SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 5 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END)" & _
                            " + SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 6 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END)" & _
                            " + SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 7 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END)" & _
                            " + SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 8 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END)" & _
                            " + SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 9 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END)" & _
                            " + SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 10 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END)" & _
                            " + SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 11 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END)" & _
                            " + SUM(CASE month(tbObraPresupCabecera.FechaPresup) WHEN 12 THEN tbObraPresupCabecera.ImpQPresupVentaA ELSE 0 END)" & _
                        " AS Saldo"


        ' Left joins keep budgets with no company or client, and their descriptions come back
        ' null.
        Dim strFrom As String = "tbObraPresupCabecera LEFT OUTER JOIN" & _
                        " tbMaestroEmpresa ON tbObraPresupCabecera.IDEmpresa = tbMaestroEmpresa.IDEmpresa LEFT OUTER JOIN" & _
                        " tbMaestroCliente ON tbObraPresupCabecera.IDCliente = tbMaestroCliente.IDCliente"


        ' The caller's strWhere must be a bare condition, because GROUP BY is appended straight
        ' after it. IDPresup is part of the grouping, so totals are never merged across budgets.
        strWhere &= " GROUP BY tbObraPresupCabecera.IDCliente, tbMaestroCliente.DescCliente," & _
                        " tbObraPresupCabecera.IDEmpresa, tbMaestroEmpresa.DescEmpresa," & _
                        " YEAR(tbObraPresupCabecera.FechaPresup),tbObraPresupCabecera.IDPresup"

        ' DataEngine.Filter receives the from clause, the column list and the where-plus-group-by
        ' string separately, and the function returns its table.
        ObtenerPresupuestosPorEjercicio = New DataEngine().Filter(strFrom, strFiltro, strWhere)
    End Function
    <Task()> Public Shared Sub ActualizarPresupuesto(ByVal IDObra As Integer, ByVal services As ServiceProvider)
        ' Obtenemos el presupuesto asociado a la obra
        Dim dt As DataTable = New ObraPresupCabecera().Filter(New NumberFilterItem("IDObra", IDObra))
        ' A project with no linked budgets leaves the method without doing anything.
        Dim f As Boolean = Not dt Is Nothing AndAlso dt.Rows.Count > 0
        If f Then
            For Each dr As DataRow In dt.Rows
                ' Actualizamos la información del documento
                dr("Estado") = enumopcEstado.EstadoPendiente
                ' The whole table is saved through UpdateTable after each row changes, so the
                ' header update processes run for every budget.
                dr("IDObra") = DBNull.Value
                ' Actualizamos la cabecera básicamente para lanzar el resto de procesos (proceso muy pesado, trabajar con la entidad)
                UpdateTable(dt)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Carries state from ObtenerConceptosNoExistentes to TratarConceptosNoExistentes. The three
    ''' arrays hold line ids (IDLineaMaterial, IDLineaMOD, IDLineaCentro), not material, category or
    ''' centre codes. The dt tables are the lines to convert, the Seleccionados tables are the rows
    ''' to create as new master records, and CrearPredeterminado chooses the path that sends every
    ''' missing concept to the configured default.
    ''' </summary>
    <Serializable()> _
    Public Class datosConceptosNoExistentes
        Public IDPresup As Integer
        Public NumPresup As String
        Public RevPresup As Integer
        Public DescPresup As String
        ''' <summary>
        ''' Declared with an upper bound of -1, so each array starts empty rather than Nothing.
        ''' ComprobarOrigenDatos can still store Nothing in them.
        ''' </summary>
        Public MaterialesNoExistentes(-1) As String
        Public ModNoExistentes(-1) As String
        Public CentrosNoExistentes(-1) As String
        Public dtMateriales As DataTable
        Public dtMod As DataTable
        Public dtCentros As DataTable
        Public dtMaterialesSeleccionados As DataTable
        Public dtModSeleccionados As DataTable
        Public dtCentrosSeleccionados As DataTable
        Public CrearPredeterminado As Boolean
        Public ConvertirDatos As Boolean

    End Class

    ''' <summary>
    ''' Describes one kind of concept line for ComprobarOrigenDatos: the master entity to check
    ''' codes against, the code column and the line id column. The constructor fills all three for
    ''' each enum value. Any other value leaves them Nothing.
    ''' </summary>
    Public Class dataComprobacionDatos
        Public Enum enumOrigen
            Material
            ManoObra
            Cento
        End Enum
        Public dtGrid As DataTable
        Public ClsObj As BusinessHelper
        Public CampoID As String
        Public CampoIDLinea As String
        Public Sub New(ByVal Origen As dataComprobacionDatos.enumOrigen)
            Select Case Origen
                Case enumOrigen.Material
                    Me.ClsObj = New Articulo
                    Me.CampoID = "IDMaterial"
                    Me.CampoIDLinea = "IDLineaMaterial"
                Case enumOrigen.ManoObra
                    Me.ClsObj = New Categoria
                    Me.CampoID = "IDCategoria"
                    Me.CampoIDLinea = "IDLineaMOD"
                Case enumOrigen.Cento
                    Me.ClsObj = New Centro
                    Me.CampoID = "IDCentro"
                    Me.CampoIDLinea = "IDLineaCentro"
            End Select
        End Sub

    End Class
    <Task()> Public Shared Function ObtenerConceptosNoExistentes(ByVal data As datosConceptosNoExistentes, ByVal services As ServiceProvider) As datosConceptosNoExistentes

        Dim dataEng As New Engine.BE.DataEngine
        Dim filtro As New Cyrinex.Expertis.Engine.Filter
        ' The same filter is reused for all three views. TipoIncremento False leaves increment
        ' lines out of the check.
        filtro.Add(New NumberFilterItem("IDPresup", data.IDPresup))
        filtro.Add(New BooleanFilterItem("TipoIncremento", False))
        Dim dataGrid As New ObraPresupCabecera.dataComprobacionDatos(ObraPresupCabecera.dataComprobacionDatos.enumOrigen.Material)
        ' The material lines of the budget are read from the view into the grid field, which is
        ' the only input ComprobarOrigenDatos reads.
        dataGrid.dtGrid = dataEng.Filter("vFrmObraPresupMateriales", filtro)
        ' Stores the line ids of materials whose codes no longer exist in the article master. MOD
        ' and centres follow the same pattern below.
        data.MaterialesNoExistentes = _
            ProcessServer.ExecuteTask(Of ObraPresupCabecera.dataComprobacionDatos, String())(AddressOf ComprobarOrigenDatos, dataGrid, services)

        Dim dataGridMOD As New ObraPresupCabecera.dataComprobacionDatos(ObraPresupCabecera.dataComprobacionDatos.enumOrigen.ManoObra)
        dataGridMOD.dtGrid = dataEng.Filter("vFrmObraPresupMOD", filtro)
        data.ModNoExistentes = _
            ProcessServer.ExecuteTask(Of ObraPresupCabecera.dataComprobacionDatos, String())(AddressOf ComprobarOrigenDatos, dataGridMOD, services)

        Dim dataGridCentros As New ObraPresupCabecera.dataComprobacionDatos(ObraPresupCabecera.dataComprobacionDatos.enumOrigen.Cento)
        dataGridCentros.dtGrid = dataEng.Filter("vFrmObraPresupCentro", filtro)
        data.CentrosNoExistentes = _
            ProcessServer.ExecuteTask(Of ObraPresupCabecera.dataComprobacionDatos, String())(AddressOf ComprobarOrigenDatos, dataGridCentros, services)

        ' AndAlso binds tighter than OrElse, so each null-and-length pair is tested as a unit.
        ' ConvertirDatos is true when at least one of the three lists holds an entry.
        If Not data.MaterialesNoExistentes Is Nothing AndAlso data.MaterialesNoExistentes.Length > 0 OrElse _
                Not data.ModNoExistentes Is Nothing AndAlso data.ModNoExistentes.Length > 0 OrElse _
                    Not data.CentrosNoExistentes Is Nothing AndAlso data.CentrosNoExistentes.Length > 0 Then
            data.ConvertirDatos = True
        Else
            data.ConvertirDatos = False
        End If

        Return data
    End Function
    <Task()> Public Shared Function ComprobarOrigenDatos(ByVal data As ObraPresupCabecera.dataComprobacionDatos, _
                                                ByVal services As ServiceProvider) As String()

        Dim CadenaOrigen() As String
        Dim CadenaLinea() As String
        Dim i As Integer = 0
        Dim cont As Integer = 0

        Dim cla As BusinessHelper
        Dim tb As DataTable
        ' The lines are sorted by the code column. An empty sort prefix is concatenated in front
        ' of the column name.
        For Each dr As DataRow In data.dtGrid.Select("", "" & data.CampoID)
            ' Lines with no code are never reported as missing.
            If Length(dr(data.CampoID)) > 0 Then
                cla = data.ClsObj
                ' A code counts as missing when its master lookup returns no table or no rows.
                tb = cla.SelOnPrimaryKey(dr(data.CampoID))
                If tb Is Nothing OrElse tb.Rows.Count = 0 Then
                    ' The array is grown before the duplicate test, so IndexOf sees the earlier
                    ' codes plus an empty slot. On a duplicate, cont does not advance, and that
                    ' empty slot is reused by the next new code.
                    ReDim Preserve CadenaOrigen(cont)
                    ' Each missing code is reported once, through the first of its lines in the
                    ' sort order. Example: lines L1 and L2 with missing M9 and L3 with missing M5
                    ' give L3 plus one of L1 or L2.
                    If Array.IndexOf(CadenaOrigen, dr(data.CampoID)) = -1 Then
                        CadenaOrigen(cont) = dr(data.CampoID)
                        ReDim Preserve CadenaLinea(i)
                        CadenaLinea(i) = dr(data.CampoIDLinea)
                        i = i + 1
                        cont = cont + 1
                    End If
                End If
            End If
        Next

        ' Returns Nothing when no code is missing, because CadenaLinea is never dimensioned in
        ' that case. The callers test for Nothing before the length.
        Return CadenaLinea

    End Function
    <Task()> Public Shared Function TratarConceptosNoExistentes(ByVal data As datosConceptosNoExistentes, ByVal services As ServiceProvider) As datosConceptosNoExistentes

        ' A transaction is opened before any conversion, so the master records created and the
        ' lines changed by the tasks below share it.
        ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
        'Para cada tipo, llamada a convertir materiales, mod y centros
        If Not data.MaterialesNoExistentes Is Nothing AndAlso data.MaterialesNoExistentes.Length > 0 Then
            ' Each kind is handled only when its list has entries. The three run in a fixed order:
            ' materials, then MOD, then centres.
            ProcessServer.ExecuteTask(Of ObraPresupCabecera.datosConceptosNoExistentes)(AddressOf TratarMateriales, data, services)
        End If
        If Not data.ModNoExistentes Is Nothing AndAlso data.ModNoExistentes.Length > 0 Then
            ProcessServer.ExecuteTask(Of ObraPresupCabecera.datosConceptosNoExistentes)(AddressOf TratarMOD, data, services)
        End If
        If Not data.CentrosNoExistentes Is Nothing AndAlso data.CentrosNoExistentes.Length > 0 Then
            ProcessServer.ExecuteTask(Of ObraPresupCabecera.datosConceptosNoExistentes)(AddressOf TratarCentros, data, services)
        End If

        Return data
    End Function
    <Task()> Public Shared Sub TratarMateriales(ByVal data As datosConceptosNoExistentes, ByVal services As ServiceProvider)
        ' Without CrearPredeterminado, the selected codes are created as new articles and the
        ' remaining lines are converted. With it, every affected line is given the default
        ' article, and the resulting table replaces dtMateriales.
        If Not data.CrearPredeterminado Then
            ProcessServer.ExecuteTask(Of ObraPresupCabecera.datosConceptosNoExistentes)(AddressOf ConvertirMateriales, data, services)
        Else
            data.dtMateriales = ProcessServer.ExecuteTask(Of ObraPresupCabecera.datosConceptosNoExistentes, DataTable)(AddressOf ConvertirMaterialPredeterminado, data, services)
        End If
    End Sub
    <Task()> Public Shared Function ConvertirMaterialPredeterminado(ByVal data As datosConceptosNoExistentes, ByVal services As ServiceProvider) As DataTable
        ' Indexing Length assumes the caller has already checked for Nothing, as
        ' TratarConceptosNoExistentes does.
        Dim fMaterial As Boolean = data.MaterialesNoExistentes.Length > 0
        If fMaterial Then
            Dim parametro As ParametroObra = services.GetService(Of ParametroObra)()
            ' The default article code comes from ParametroObra. Its units are read from row 0 of
            ' the lookup below, so that article must exist.
            Dim strIdArt As String = parametro.BC3MaterialPredeterminado
            Dim olArticulo As New Articulo
            Dim dtArticulo As DataTable = olArticulo.SelOnPrimaryKey(strIdArt)

            Dim filtro As New Cyrinex.Expertis.Engine.Filter
            filtro.Add(New NumberFilterItem("IDPresup", data.IDPresup))
            filtro.Add(New BooleanFilterItem("TipoIncremento", False))
            Dim dataEng As New DataEngine
            Dim dt As DataTable = dataEng.Filter("vFrmObraPresupMateriales", filtro)

            'Para cada artículo convertido, chequear material en dt existente (para que no viéndose al ser
            'material predeterminado, al actualizar devuelta a bbdd falle por duplicidad de clave)
            For Each dr As DataRow In dt.Select
                ' Lines whose material exists are dropped from the table. Only lines with a
                ' missing material are converted, so lines that already point at a real article
                ' cannot end up duplicated once they take the default code.
                Dim dtTemp As DataTable = olArticulo.SelOnPrimaryKey(dr("IDMaterial"))
                If Not dtTemp Is Nothing AndAlso dtTemp.Rows.Count > 0 Then
                    dr.Delete()
                Else
                    ' A converted line takes the default article's code and its purchase, internal
                    ' and sale units.
                    dr("IDMaterial") = strIdArt
                    dr("IDUDCompra") = dtArticulo.Rows(0)("IDUDCompra")
                    dr("IDUDInterna") = dtArticulo.Rows(0)("IDUDInterna")
                    dr("IDUDVenta") = dtArticulo.Rows(0)("IDUDVenta")

                    Dim accesor As IPropertyAccessor
                    accesor = New DataRowPropertyAccessor(dr)
                    Dim brdata As New BusinessRuleData
                    brdata.Current = accesor
                    brdata.Context = New BusinessData
                    ' GetCuentasContables gets the converted row as Current and the row's client
                    ' in the context, so the accounting data matches the new article.
                    brdata.Context("IDCliente") = accesor("IDCliente")
                    ' Tarea T51515
                    ProcessServer.ExecuteTask(Of BusinessRuleData, IPropertyAccessor)(AddressOf ObraMaterial.GetCuentasContables, brdata, services)
                End If
            Next

            ' AcceptChanges removes the deleted rows and marks the edited ones Unchanged. The
            ' returned table therefore holds only converted lines, with no pending row changes.
            dt.AcceptChanges()

            Return dt
        End If
        Return Nothing
    End Function
    <Task()> Public Shared Sub ConvertirMateriales(ByVal data As datosConceptosNoExistentes, ByVal services As ServiceProvider)

        Dim dtPred As DataTable
        Dim olPred As Articulo
        Dim strPred As String
        Dim filtro As Filter

        Dim strSel() As String = {}
        Dim parametro As ParametroObra = services.GetService(Of ParametroObra)()
        strPred = parametro.BC3MaterialPredeterminado
        olPred = New Articulo
        ' The default article row is the template for new articles and the source of units for
        ' converted lines, so it must exist.
        dtPred = olPred.SelOnPrimaryKey(strPred)

        If Not data.dtMaterialesSeleccionados Is Nothing AndAlso data.dtMaterialesSeleccionados.Rows.Count > 0 Then

            ' Creamos nuevos artículos
            Dim dt As DataTable
            dt = olPred.AddNew()
            Dim sTemp As String = String.Empty
            ' Sorting by IDMaterial puts equal codes next to each other, and sTemp skips the
            ' repeats. Example: selected rows M1, M1, M2 create two articles and record the line
            ' ids of the first M1 line and the M2 line.
            For Each dr As DataRow In data.dtMaterialesSeleccionados.Select("", "IDMaterial")
                If sTemp <> dr("IDMaterial") Then
                    Dim drNew As DataRow = dt.NewRow
                    ' The new article copies every value of the default article and then takes the
                    ' code and description of the missing material.
                    drNew.ItemArray = dtPred.Rows(0).ItemArray
                    drNew("IDArticulo") = dr("IDMaterial")
                    drNew("DescArticulo") = dr("DescMaterial") ' 4-12-2006 
                    dt.Rows.Add(drNew)
                    ' strSel starts as an empty array, so UBound is -1 and the first ReDim gives
                    ' it one slot.
                    ReDim Preserve strSel(UBound(strSel) + 1)
                    strSel(UBound(strSel)) = CStr(dr("IDLineaMaterial"))
                    sTemp = dr("IDMaterial")
                End If
            Next

            ' Validate runs before Update, so new articles that fail validation are not saved.
            olPred.Validate(dt)
            olPred.Update(dt)
        End If

        'Seleccionamos los datos a editar
        filtro = New Filter
        ' The IDPresup comes from row 0 of the dtMateriales passed in, so that table must have at
        ' least one row.
        filtro.Add(New NumberFilterItem("IDPresup", data.dtMateriales.Rows(0)("IDPresup")))
        ' strSel is never Nothing here. Its length tells whether any articles were created just
        ' before.
        If Not strSel Is Nothing AndAlso strSel.Length > 0 Then
            ' The material lines are reloaded from the view, so the rows converted below come from
            ' a fresh read of the budget.
            data.dtMateriales = New DataEngine().Filter("vfrmObraPresupMateriales", filtro)

            Dim CadenaLinea(-1) As Object
            'Aqui quitamos los valores existentes de la lista pues si hay duplicados
            'obtenemos 1 fila, por tanto hay que quitarla de la lista que es la que se actualiza.
            For i As Integer = 0 To data.MaterialesNoExistentes.Length - 1
                ' Keeps the missing line ids that were not turned into new articles. Example:
                ' missing {L1 for M1, L3 for M2} with L1 selected leaves {L3}, so only lines with
                ' M2 are converted.
                If Array.IndexOf(strSel, data.MaterialesNoExistentes(i)) = -1 Then
                    ReDim Preserve CadenaLinea(UBound(CadenaLinea) + 1)
                    CadenaLinea(UBound(CadenaLinea)) = data.MaterialesNoExistentes(i)
                End If
            Next
            If Not CadenaLinea Is Nothing AndAlso CadenaLinea.Length > 0 Then
                Dim filtroint As New Filter(FilterUnionOperator.Or)
                ' The line-id list is turned into an ADO expression so it can filter the in-memory
                ' table with DataTable.Select.
                Dim Expresion As String = New InListFilterItem("IDLineaMaterial", CadenaLinea, FilterType.String).Compose(New AdoFilterComposer)

                Dim drTemp() As DataRow = data.dtMateriales.Select(Expresion)
                For Each drtemp2 As DataRow In drTemp
                    ' Each remaining line adds its code to an OR filter, so every line of the
                    ' budget with that code is converted, not only the one reported.
                    filtroint.Add(New StringFilterItem("IDMaterial", drtemp2("IDMaterial")))
                Next
                filtro.Add(filtroint)
            Else
                ' When every missing code became a new article, NoRowsFilterItem ensures no line
                ' is converted.
                filtro.Add(New NoRowsFilterItem)
            End If
        Else
            If data.dtMaterialesSeleccionados Is Nothing OrElse data.dtMaterialesSeleccionados.Rows.Count = 0 Then
                Dim filtroint As New Filter(FilterUnionOperator.Or)

                ' Every row currently in dtMateriales adds its code to the OR filter, and the view
                ' is then read again with that filter.
                For Each dr As DataRow In data.dtMateriales.Select()
                    filtroint.Add(New StringFilterItem("IDMaterial", dr("IDMaterial")))
                Next
                filtro.Add(filtroint)
                data.dtMateriales = New DataEngine().Filter("vfrmObraPresupMateriales", filtro)
            End If
        End If
        'Recorremos los datos 
        Dim strExpresion As String = filtro.Compose(New AdoFilterComposer)
        ' The combined filter is composed into an ADO expression and applied to the table already
        ' in memory, with no new query.
        For Each dr As DataRow In data.dtMateriales.Select(strExpresion)
            If Length(dr("IDMaterial")) > 0 Then
                ' Lines with no code keep it empty, but every matched line still gets the default
                ' article's units and refreshed accounts.
                dr("IDMaterial") = strPred
            End If
            dr("IDUDInterna") = dtPred.Rows(0)("IDUDInterna")
            dr("IDUDCompra") = dtPred.Rows(0)("IDUDCompra")
            dr("IDUDVenta") = dtPred.Rows(0)("IDUDVenta")

            Dim accesor As IPropertyAccessor
            accesor = New DataRowPropertyAccessor(dr)
            Dim brdata As New BusinessRuleData
            brdata.Current = accesor
            brdata.Context = New BusinessData
            brdata.Context("IDCliente") = accesor("IDCliente")
            ' Tarea T51515
            ProcessServer.ExecuteTask(Of BusinessRuleData, IPropertyAccessor)(AddressOf ObraMaterial.GetCuentasContables, brdata, services)

        Next


    End Sub
    <Task()> Public Shared Sub TratarMOD(ByVal data As datosConceptosNoExistentes, ByVal services As ServiceProvider)
        ' Same split as TratarMateriales: create the selected categories and convert the rest, or
        ' convert everything to the default category.
        If Not data.CrearPredeterminado Then
            ProcessServer.ExecuteTask(Of ObraPresupCabecera.datosConceptosNoExistentes)(AddressOf ConvertirMOD, data, services)
        Else
            data.dtMod = ProcessServer.ExecuteTask(Of ObraPresupCabecera.datosConceptosNoExistentes, DataTable)(AddressOf ConvertirModPred, data, services)
        End If
    End Sub
    <Task()> Public Shared Function ConvertirModPred(ByVal data As datosConceptosNoExistentes, ByVal services As ServiceProvider) As DataTable

        ' Assumes the caller has already checked that the list is not Nothing.
        If data.ModNoExistentes.Length > 0 Then
            Dim filtro As Filter
            Dim strMODPred As String
            Dim parametro As ParametroObra = services.GetService(Of ParametroObra)()
            strMODPred = parametro.BC3MODPredeterminado
            filtro = New Filter
            filtro.Add(New NumberFilterItem("IDPresup", data.IDPresup))
            filtro.Add(New BooleanFilterItem("TipoIncremento", False))
            Dim dataEng As New DataEngine
            Dim dt As DataTable = dataEng.Filter("vFrmObraPresupMOD", filtro)

            Dim dtMod As DataTable
            'Para cada categoría convertida, chequear la categoría en dt existente (para que no viéndose al ser
            'categoría predeterminada, al actualizar devuelta a bbdd falle por duplicidad de clave)
            For Each dr As DataRow In dt.Select
                ' Lines whose category exists are dropped. Only lines with a missing category take
                ' the default from ParametroObra, and no other column changes.
                dtMod = New Categoria().SelOnPrimaryKey(dr("IDCategoria"))

                If Not dtMod Is Nothing AndAlso dtMod.Rows.Count > 0 Then
                    dr.Delete()
                Else
                    dr("IDCategoria") = strMODPred
                End If
            Next

            ' After AcceptChanges the table holds only the converted lines, with no pending row
            ' changes.
            dt.AcceptChanges()

            Return dt
        Else
            Return Nothing
        End If


    End Function
    <Task()> Public Shared Sub ConvertirMOD(ByVal data As datosConceptosNoExistentes, ByVal services As ServiceProvider)
        Dim dtPred As DataTable
        Dim olPred As Categoria
        Dim strPred As String
        Dim filtro As Filter
        Dim parametro As ParametroObra = services.GetService(Of ParametroObra)()
        strPred = parametro.BC3MODPredeterminado
        olPred = New Categoria
        ' The default category row is copied into each new category below, so it must exist.
        dtPred = olPred.SelOnPrimaryKey(strPred)

        Dim strAltaMOD() As String = {}
        If Not data.dtModSeleccionados Is Nothing AndAlso data.dtModSeleccionados.Rows.Count > 0 Then
            Dim dtMOD As DataTable = olPred.AddNew()
            Dim sTemp As String = String.Empty
            ' Sorted by IDCategoria so that repeats can be skipped with sTemp. Each distinct
            ' selected category is created once.
            For Each dr As DataRow In data.dtModSeleccionados.Select("", "IDCategoria")
                If sTemp <> dr("IDCategoria") Then
                    Dim drNew As DataRow = dtMOD.NewRow
                    ' The new category inherits every value of the default category and then takes
                    ' the code and description of the missing one.
                    drNew.ItemArray = dtPred.Rows(0).ItemArray
                    drNew("IDCategoria") = dr("IDCategoria")
                    drNew("DescCategoria") = dr("DescCategoria") ' 4-12-2006 
                    dtMOD.Rows.Add(drNew)
                    ReDim Preserve strAltaMOD(UBound(strAltaMOD) + 1)
                    strAltaMOD(UBound(strAltaMOD)) = CStr(dr("IDLineaMOD"))
                    sTemp = dr("IDCategoria")
                End If
            Next

            olPred.Validate(dtMOD)
            olPred.Update(dtMOD)
        End If
        filtro = New Filter
        ' Unlike the material case, this filter also keeps only non-increment lines. The IDPresup
        ' comes from row 0 of dtMod, which therefore cannot be empty.
        filtro.Add(New NumberFilterItem("IDPresup", data.dtMod.Rows(0)("IDPresup")))
        filtro.Add(New BooleanFilterItem("TipoIncremento", False))

        If Not strAltaMOD Is Nothing AndAlso strAltaMOD.Length > 0 Then
            Dim Cadena(-1) As Object

            data.dtMod = New DataEngine().Filter("vFrmObraPresupMOD", filtro)

            'Tarea T118
            'Aqui quitamos los valores existentes de la lista pues si hay duplicados
            'obtenemos 1 fila, por tanto hay que quitarla de la lista que es la que se actualiza.
            For x As Integer = 0 To data.ModNoExistentes.Length - 1
                ' Removes the line ids whose category was just created, so their lines keep the
                ' new real category.
                If Array.IndexOf(strAltaMOD, data.ModNoExistentes(x)) = -1 Then
                    ReDim Preserve Cadena(UBound(Cadena) + 1)
                    Cadena(UBound(Cadena)) = data.ModNoExistentes(x)
                End If
            Next

            If Not Cadena Is Nothing AndAlso Cadena.Length > 0 Then
                Dim filtroint As New Cyrinex.Expertis.Engine.Filter(Cyrinex.Expertis.Engine.FilterUnionOperator.Or)

                ' The remaining line ids select their rows in memory, and their categories feed an
                ' OR filter on IDCategoria.
                Dim Expresion As String = New InListFilterItem("IDLineaMOD", Cadena, FilterType.String).Compose(New AdoFilterComposer)
                Dim dr() As DataRow = data.dtMod.Select(Expresion)
                For Each dr1 As DataRow In dr
                    filtroint.Add(New StringFilterItem("IDCategoria", dr1("IDCategoria")))
                Next
                filtro.Add(filtroint)
            Else
                ' Nothing is converted when every missing category was created.
                filtro.Add(New NoRowsFilterItem)
            End If
        Else
            If data.dtModSeleccionados Is Nothing OrElse data.dtModSeleccionados.Rows.Count = 0 Then
                Dim filtroint As New Cyrinex.Expertis.Engine.Filter(Cyrinex.Expertis.Engine.FilterUnionOperator.Or)
                ' With nothing selected, every category in dtMod joins the OR filter and the view
                ' is read again with it.
                For Each dr1 As DataRow In data.dtMod.Select
                    filtroint.Add(New StringFilterItem("IDCategoria", dr1("IDCategoria")))
                Next
                filtro.Add(filtroint)
                data.dtMod = New Engine.BE.DataEngine().Filter("vFrmObraPresupMOD", filtro)
            End If
        End If
        Dim strWhere As String = filtro.Compose(New AdoFilterComposer)

        ' Rows matching the composed expression get the default category. Rows with an empty
        ' category are left unchanged.
        For Each dr As DataRow In data.dtMod.Select(strWhere)
            If Length(dr("IDCategoria")) > 0 Then
                dr("IDCategoria") = strPred
            End If
        Next
    End Sub
    <Task()> Public Shared Sub TratarCentros(ByVal data As datosConceptosNoExistentes, ByVal services As ServiceProvider)
        ' Same split as TratarMateriales, applied to centre lines.
        If Not data.CrearPredeterminado Then
            ProcessServer.ExecuteTask(Of ObraPresupCabecera.datosConceptosNoExistentes)(AddressOf ConvertirCentros, data, services)
        Else
            data.dtCentros = ProcessServer.ExecuteTask(Of ObraPresupCabecera.datosConceptosNoExistentes, DataTable)(AddressOf ConvertirCentrosPred, data, services)
        End If
    End Sub
    <Task()> Public Shared Function ConvertirCentrosPred(ByVal data As datosConceptosNoExistentes, ByVal services As ServiceProvider) As DataTable
        ' Assumes the caller has already checked that the list is not Nothing.
        If data.CentrosNoExistentes.Length > 0 Then
            Dim filtro As Filter
            Dim strCENTPred As String
            Dim parametro As ParametroObra = services.GetService(Of ParametroObra)()
            strCENTPred = parametro.BC3CentroPredeterminado
            filtro = New Filter
            filtro.Add(New NumberFilterItem("IDPresup", data.IDPresup))
            filtro.Add(New BooleanFilterItem("TipoIncremento", False))
            Dim dataEng As New DataEngine
            Dim dt As DataTable = dataEng.Filter("vFrmObraPresupCentro", filtro)

            Dim dtCentro As DataTable
            'Para cada centro convertido, chequear el centro en dt existente (para que no viéndose al ser
            'centro predeterminado, al actualizar devuelta a bbdd falle por duplicidad de clave)
            For Each dr As DataRow In dt.Select
                ' Lines whose centre exists are dropped. The rest take the default centre from
                ' ParametroObra, and only the centre column changes.
                dtCentro = New Centro().SelOnPrimaryKey(dr("IDCentro"))

                If Not dtCentro Is Nothing AndAlso dtCentro.Rows.Count > 0 Then
                    dr.Delete()
                Else
                    dr("IDCentro") = strCENTPred
                End If
            Next

            ' After AcceptChanges the returned table holds only the converted lines, with no
            ' pending row changes.
            dt.AcceptChanges()

            Return dt
        Else
            Return Nothing
        End If


    End Function
    <Task()> Public Shared Sub ConvertirCentros(ByVal data As datosConceptosNoExistentes, ByVal services As ServiceProvider)

        Dim strAltaCentro() As String = {}
        Dim dtPred As DataTable
        Dim olPred As Centro
        Dim strPred As String
        Dim filtro As Filter
        Dim parametro As ParametroObra = services.GetService(Of ParametroObra)()
        strPred = parametro.BC3CentroPredeterminado

        olPred = New Centro
        ' The default centre row is the template copied into each new centre, so it must exist.
        dtPred = olPred.SelOnPrimaryKey(strPred)

        If Not data.dtCentrosSeleccionados Is Nothing AndAlso data.dtCentrosSeleccionados.Rows.Count > 0 Then

            Dim dtcentro As DataTable = olPred.AddNew()
            Dim sTemp As String = String.Empty
            ' Sorted by IDCentro so that each distinct selected centre is created once.
            For Each dr As DataRow In data.dtCentrosSeleccionados.Select("", "IDCentro")
                If sTemp <> dr("IDCentro") Then
                    Dim drNew As DataRow = dtcentro.NewRow
                    drNew.ItemArray = dtPred.Rows(0).ItemArray
                    drNew("IDCentro") = dr("IDCentro")
                    drNew("DescCentro") = dr("DescCentro") ' 4-12-2006 
                    ' The new centre copies the default centre but starts with every execution,
                    ' preparation and labour rate at 0.
                    drNew("TasaEjecucionA") = 0
                    drNew("TasaEjecucionB") = 0
                    drNew("TasaPreparacionA") = 0
                    drNew("TasaPreparacionB") = 0
                    drNew("TasaManoObraA") = 0
                    drNew("TasaManoObraB") = 0
                    dtcentro.Rows.Add(drNew)
                    ReDim Preserve strAltaCentro(UBound(strAltaCentro) + 1)
                    strAltaCentro(UBound(strAltaCentro)) = CStr(dr("IDLineaCentro"))
                    sTemp = dr("IDCentro")
                End If
            Next

            olPred.Validate(dtcentro)
            olPred.Update(dtcentro)
        End If

        filtro = New Filter
        ' The IDPresup comes from row 0 of dtCentros, which therefore cannot be empty. Only
        ' non-increment lines are considered.
        filtro.Add(New NumberFilterItem("IDPresup", data.dtCentros.Rows(0)("IDPresup")))
        filtro.Add(New BooleanFilterItem("TipoIncremento", False))
        If Not strAltaCentro Is Nothing AndAlso strAltaCentro.Length > 0 Then
            data.dtCentros = New DataEngine().Filter("vFrmObraPresupCentro", filtro)

            Dim CadenaCentros(-1) As String

            'Aqui quitamos los valores existentes de la lista pues si hay duplicados
            'obtenemos 1 fila, por tanto hay que quitarla de la lista que es la que se actualiza.
            For x As Integer = 0 To data.CentrosNoExistentes.Length - 1
                ' Removes the line ids whose centre was just created, so their lines keep the new
                ' real centre.
                If Array.IndexOf(strAltaCentro, data.CentrosNoExistentes(x)) = -1 Then
                    ReDim Preserve CadenaCentros(UBound(CadenaCentros) + 1)
                    CadenaCentros(UBound(CadenaCentros)) = data.CentrosNoExistentes(x)
                End If
            Next

            If Not CadenaCentros Is Nothing AndAlso CadenaCentros.Length > 0 Then
                Dim filtroint As New Cyrinex.Expertis.Engine.Filter(Cyrinex.Expertis.Engine.FilterUnionOperator.Or)
                ' The line-id list selects rows in memory, and their centre codes feed an OR
                ' filter on IDCentro.
                Dim Expresion As String = New InListFilterItem("IDLineaCentro", CadenaCentros).Compose(New AdoFilterComposer)
                Dim dr() As DataRow = data.dtCentros.Select(Expresion)
                For Each dr1 As DataRow In dr
                    filtroint.Add(New StringFilterItem("IDCentro", dr1("IDCentro")))
                Next
                filtro.Add(filtroint)
            Else
                ' Nothing is converted when every missing centre was created.
                filtro.Add(New NoRowsFilterItem)
            End If

        Else
            If data.dtCentrosSeleccionados Is Nothing OrElse data.dtCentrosSeleccionados.Rows.Count = 0 Then
                Dim filtroint As New Cyrinex.Expertis.Engine.Filter(Cyrinex.Expertis.Engine.FilterUnionOperator.Or)
                ' With nothing selected, every centre in dtCentros joins the OR filter and the
                ' view is read again with it.
                For Each dr1 As DataRow In data.dtCentros.Select
                    filtroint.Add(New StringFilterItem("IDCentro", dr1("IDCentro")))
                Next
                filtro.Add(filtroint)
                data.dtCentros = New Engine.BE.DataEngine().Filter("vFrmObraPresupCentro", filtro)
            End If
        End If
        Dim strWhere As String = filtro.Compose(New AdoFilterComposer)
        ' Rows matching the composed expression get the default centre. Rows with an empty centre
        ' are left unchanged.
        For Each dr As DataRow In data.dtCentros.Select(strWhere)
            If Length(dr("IDCentro")) > 0 Then
                dr("IDCentro") = strPred
            End If
        Next

    End Sub

    <Task()> Public Shared Function NuevaRevision(ByVal IDPresup As Integer, ByVal services As ServiceProvider) As DataTable
        ' The header copy comes first because every later step needs the new IDPresup, which is
        ' taken from row 0 of the table it returns.
        Dim dt As DataTable = ProcessServer.ExecuteTask(Of Integer, DataTable)(AddressOf RevisionCabecera, IDPresup, services)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' datosRevision pairs the source budget with the new one. RevisionTrabajoPresup also
            ' stores the current work pair in it while it loops.
            Dim dr As New datosRevision(IDPresup, dt.Rows(0)("IDPresup"))
            ProcessServer.ExecuteTask(Of datosRevision)(AddressOf RevisionTrabajoPresup, dr, services)
            ProcessServer.ExecuteTask(Of datosRevision)(AddressOf RevisionPresupCaracteristica, dr, services)
            ' Opportunities are moved to the new revision only when the source header has a
            ' company.
            If Length(dt.Rows(0)("IDEmpresa")) > 0 Then
                dr.IDEmpresa = dt.Rows(0)("IDEmpresa")
                ProcessServer.ExecuteTask(Of datosRevision)(AddressOf RevisionEmpresaOportunidad, dr, services)
            End If
        End If

        Return dt
    End Function

    ''' <summary>
    ''' Shared state for the revision tasks. IDTrabajoPresup and IDTrabajoNew are overwritten for
    ''' each work, and the per-line copy tasks read whichever pair is current.
    ''' </summary>
    <Serializable()> _
    Public Class datosRevision
        Public IDPresup As Integer
        Public IDPresupNew As Integer
        Public IDTrabajoPresup As Integer
        Public IDTrabajoNew As Integer

        Public IDEmpresa As String
        Friend TrabajosCopiados As String = String.Empty

        Sub New(ByVal IDPresup As Integer, ByVal IDPresupNew As Integer)
            Me.IDPresup = IDPresup
            Me.IDPresupNew = IDPresupNew
        End Sub
    End Class
    <Task()> Public Shared Function RevisionCabecera(ByVal IDPresup As Integer, ByVal services As ServiceProvider) As DataTable
        Dim cab As New ObraPresupCabecera
        ' drOrigen is the revision being copied. dtTemp below lists every revision with the same
        ' number, highest first.
        Dim drOrigen As DataRow = cab.GetItemRow(IDPresup)
        Dim dt As DataTable = cab.AddNew()
        Dim drRev As DataRow = dt.NewRow
        'Efectuamos la copia
        Dim dtTemp As DataTable = cab.Filter(New StringFilterItem("NumPresup", drOrigen("NumPresup")), "RevPresup Desc")
        Dim iRev As Integer = 0
        If Not dtTemp Is Nothing AndAlso dtTemp.Rows.Count > 0 Then
            ' The new revision number is one above the highest existing revision, not above the
            ' one being copied. Example: copying revision 0 while revision 1 exists gives revision
            ' 2.
            iRev = dtTemp.Rows(0)("RevPresup") + 1
        End If
        ' The columns are read from dtTemp's schema and the values from drOrigen. Both belong to
        ' the header entity, so the names match.
        For Each dc As DataColumn In dtTemp.Columns
            If dc.ColumnName <> "IDPresup" And dc.ColumnName <> "NumPresup" And _
                dc.ColumnName <> "Estado" And _
                dc.ColumnName <> "FechaCierre" And _
                dc.ColumnName <> "IDObra" Then
                drRev(dc.ColumnName) = drOrigen(dc.ColumnName)
            End If
        Next
        dt.Rows.Add(drRev)

        ' A new key is drawn. The number is copied back only when a revision number was found, so
        ' all revisions share NumPresup.
        dt.Rows(0)("IDPresup") = AdminData.GetAutoNumeric
        If iRev > 0 Then dt.Rows(0)("NumPresup") = drOrigen("NumPresup")

        dt.Rows(0)("RevPresup") = iRev
        dt.Rows(0)("FechaPresup") = Date.Today
        ' The copy starts pending with today's date. Once it is saved, row 0 of dtTemp is marked
        ' rejected unless it was accepted, and then saved. That row is the highest revision before
        ' the copy, which need not be the one copied.
        dt.Rows(0)("Estado") = enumopcEstado.EstadoPendiente
        'Actualizamos Los Datos
        UpdateTable(dt)
        'Si el estado del presupuesto principal es diferente de Aceptado, se actualiza a Rechazado
        If dtTemp.Rows(0)("Estado") <> enumopcEstado.EstadoAceptado Then dtTemp.Rows(0)("Estado") = enumopcEstado.EstadoRechazado
        UpdateTable(dtTemp)

        Return dt
    End Function

    <Task()> Public Shared Sub RevisionTrabajoPresup(ByVal data As datosRevision, ByVal services As ServiceProvider)
        Dim cla As New ObraTrabajoPresup
        Dim dt As DataTable = cla.Filter(New NumberFilterItem("IDPresup", data.IDPresup))
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Dim incr() As dataIncrementos = {}
            For Each dr As DataRow In dt.Select
                ' Each work gets a new id before its stored procedure runs. The procedure copies
                ' the work into the new budget under that id.
                Dim IDTrabajoTemp As Integer = AdminData.GetAutoNumeric
                AdminData.ExecuteNonQuery("sp_CopiaTrabajoPresup", False, data.IDPresupNew, dr("IDTrabajoPresup"), IDTrabajoTemp)
                'Establecemos el id del trabajo original y del nuevo
                data.IDTrabajoNew = IDTrabajoTemp
                ' Stores the current pair so that the six line-copy tasks below copy this work's
                ' lines and attach them to the new work.
                data.IDTrabajoPresup = dr("IDTrabajoPresup")

                ' Increment works are recorded with the new budget, the new work id and the old
                ' work id. This lets lines that point at the old increment work be repointed
                ' later.
                If dr("TipoLinea") = enumTipoLineaTrabajo.Incremento Then
                    ReDim Preserve incr(UBound(incr) + 1)
                    incr(UBound(incr)) = New dataIncrementos(data.IDPresupNew, data.IDTrabajoNew, dr("IDTrabajoPresup"))
                End If

                ' Revisión de la relación de datos con presupuesto
                ProcessServer.ExecuteTask(Of datosRevision)(AddressOf RevisionPresupMaterial, data, services)
                ' Material lines are copied first, then MOD, centre, expense, miscellaneous and
                ' measurement lines, all for the current work pair.
                ProcessServer.ExecuteTask(Of datosRevision)(AddressOf RevisionPresupMOD, data, services)
                ProcessServer.ExecuteTask(Of datosRevision)(AddressOf RevisionPresupCentro, data, services)
                ProcessServer.ExecuteTask(Of datosRevision)(AddressOf RevisionPresupGastos, data, services)
                ProcessServer.ExecuteTask(Of datosRevision)(AddressOf RevisionPresupVarios, data, services)
                ProcessServer.ExecuteTask(Of datosRevision)(AddressOf RevisionPresupMediciones, data, services)


            Next

            'Una vez que se tengan todos los incrementos, se mandan actualizar
            ProcessServer.ExecuteTask(Of dataIncrementos())(AddressOf ActualizarIncrementos, incr, services)
            ' The remapping runs only after every work has been copied, because a line may point
            ' at an increment work copied later in the loop. Each new work is recalculated by
            ' stored procedure once all the copies are done.
            ProcessServer.ExecuteTask(Of datosRevision)(AddressOf ActualizaTrabajoPresup, data, services)
        End If
    End Sub
    ' Recalculo del trabajo para el presupuesto copiado
    <Task()> Public Shared Sub ActualizaTrabajoPresup(ByVal data As datosRevision, ByVal services As ServiceProvider)
        ' Every work of the new budget is recalculated one at a time, in IDTrabajoPresup order, by
        ' sp_ActualizaTrabajoPresup.
        Dim cla As New Engine.BE.DataEngine
        Dim dt As DataTable = cla.Filter("tbObraTrabajoPresup", New NumberFilterItem("IDPresup", data.IDPresupNew), "IDTrabajoPresup")
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Select
                AdminData.ExecuteNonQuery("sp_ActualizaTrabajoPresup", False, dr("IDTrabajoPresup"))
            Next
        End If
    End Sub

    <Task()> Public Shared Sub RevisionPresupMaterial(ByVal data As datosRevision, ByVal services As ServiceProvider)

        Dim cla As New ObraPresupMaterial
        Dim fil As New Filter
        Dim dt As DataTable
        fil.Add(New NumberFilterItem("IDPresup", data.IDPresup))
        fil.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajoPresup))
        ' Selects the material lines of the source budget that belong to the current source work.
        dt = cla.Filter(fil)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Select
                ' The stored procedure receives the new budget, the source line, the new work and
                ' a freshly drawn id for the copied line.
                AdminData.ExecuteNonQuery("sp_CopiaPresupMaterial", False, data.IDPresupNew, dr("IDLineaMaterial"), data.IDTrabajoNew, AdminData.GetAutoNumeric)
            Next
        End If

    End Sub
    <Task()> Public Shared Sub RevisionPresupMOD(ByVal data As datosRevision, ByVal services As ServiceProvider)

        Dim cla As New ObraPresupMOD
        Dim fil As New Filter
        Dim dt As DataTable
        fil.Add(New NumberFilterItem("IDPresup", data.IDPresup))
        fil.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajoPresup))
        dt = cla.Filter(fil)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Select
                ' Same copy pattern for labour lines. Each copy gets its own new line id.
                AdminData.ExecuteNonQuery("sp_CopiaPresupMOD", False, data.IDPresupNew, dr("IDLineaMOD"), data.IDTrabajoNew, AdminData.GetAutoNumeric)
            Next
        End If

    End Sub
    <Task()> Public Shared Sub RevisionPresupCentro(ByVal data As datosRevision, ByVal services As ServiceProvider)

        Dim cla As New ObraPresupCentro
        Dim fil As New Filter
        Dim dt As DataTable
        fil.Add(New NumberFilterItem("IDPresup", data.IDPresup))
        fil.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajoPresup))
        dt = cla.Filter(fil)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Select
                ' Same copy pattern for centre lines, attached to the current new work.
                AdminData.ExecuteNonQuery("sp_CopiaPresupCentro", False, data.IDPresupNew, dr("IDLineaCentro"), data.IDTrabajoNew, AdminData.GetAutoNumeric)
            Next
        End If

    End Sub
    <Task()> Public Shared Sub RevisionPresupGastos(ByVal data As datosRevision, ByVal services As ServiceProvider)
        Dim cla As New ObraPresupGasto
        Dim fil As New Filter
        Dim dt As DataTable
        fil.Add(New NumberFilterItem("IDPresup", data.IDPresup))
        fil.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajoPresup))
        dt = cla.Filter(fil)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Select
                ' Expense lines are copied by their IDLineaGasto with a fresh id for each copy.
                AdminData.ExecuteNonQuery("sp_CopiaPresupGasto", False, data.IDPresupNew, dr("IDLineaGasto"), data.IDTrabajoNew, AdminData.GetAutoNumeric)
            Next
        End If

    End Sub
    <Task()> Public Shared Sub RevisionPresupVarios(ByVal data As datosRevision, ByVal services As ServiceProvider)
        Dim cla As New ObraPresupVarios
        Dim fil As New Filter
        Dim dt As DataTable
        fil.Add(New NumberFilterItem("IDPresup", data.IDPresup))
        fil.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajoPresup))
        dt = cla.Filter(fil)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Select
                ' Miscellaneous lines are copied by their IDLineaVarios with a fresh id for each
                ' copy.
                AdminData.ExecuteNonQuery("sp_CopiaPresupVarios", False, data.IDPresupNew, dr("IDLineaVarios"), data.IDTrabajoNew, AdminData.GetAutoNumeric)
            Next
        End If
    End Sub
    <Task()> Public Shared Sub RevisionPresupMediciones(ByVal data As datosRevision, ByVal services As ServiceProvider)
        Dim cla As New Obra.ObraPresupMedicion
        Dim fil As New Filter
        fil.Add(New NumberFilterItem("IDPresup", data.IDPresup))
        fil.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajoPresup))

        ' Measurements are copied in memory rather than by stored procedure, using the current
        ' work pair.
        Dim dt As DataTable = cla.Filter(fil)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dtControl As DataTable = cla.AddNew()
            For Each dr As DataRow In dt.Rows
                Dim drNew As DataRow = dtControl.NewRow
                'Valores
                For Each dc As DataColumn In dr.Table.Columns
                    ' Every column except the budget and measurement ids is copied as it stands.
                    ' The work id is then replaced with the new work.
                    If dc.ColumnName <> "IDPresup" And dc.ColumnName <> "IDMedicion" Then
                        drNew(dc.ColumnName) = dr(dc.ColumnName)
                    End If
                Next
                drNew("IDMedicion") = AdminData.GetAutoNumeric
                drNew("IDPresup") = data.IDPresupNew
                drNew("IDTrabajoPresup") = data.IDTrabajoNew
                dtControl.Rows.Add(drNew)
            Next
            ' All copied measurements of the work are saved with one UpdateTable call.
            UpdateTable(dtControl)
        End If
    End Sub
    <Task()> Public Shared Sub RevisionPresupCaracteristica(ByVal data As datosRevision, ByVal services As ServiceProvider)
        Dim cla As New ObraPresupCaracteristica
        ' Characteristics belong to the budget rather than to a work, so they are copied once per
        ' revision.
        Dim dt As DataTable = cla.Filter(New NumberFilterItem("IDPresup", data.IDPresup))
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dtControl As DataTable = cla.AddNew()
            For Each dr As DataRow In dt.Rows
                Dim drNew As DataRow = dtControl.NewRow
                'Valores
                For Each dc As DataColumn In dr.Table.Columns
                    If dc.ColumnName <> "IDPresup" And dc.ColumnName <> "IDCaracteristica" Then
                        drNew(dc.ColumnName) = dr(dc.ColumnName)
                    End If
                Next
                ' Each copied characteristic gets a new id and the new budget id. Every other
                ' column keeps the source value.
                drNew("IDCaracteristica") = AdminData.GetAutoNumeric
                drNew("IDPresup") = data.IDPresupNew
                dtControl.Rows.Add(drNew)
            Next
            UpdateTable(dtControl)
        End If
    End Sub

    <Task()> Public Shared Sub RevisionEmpresaOportunidad(ByVal data As datosRevision, ByVal services As ServiceProvider)
        'Tarea CRM-41
        Dim fil As New Filter
        ' Only opportunities of the header's company that point at the source budget are moved.
        fil.Add(New StringFilterItem("IDEmpresa", data.IDEmpresa))
        fil.Add(New NumberFilterItem("IDPresup", data.IDPresup))

        Dim bsOportunidad As New Business.CRM.EmpresaOportunidad
        Dim dt As DataTable = bsOportunidad.Filter(fil)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                ' The opportunity keeps its own row and is repointed to the new revision. The old
                ' revision loses the link.
                dr("IDPresup") = data.IDPresupNew
            Next
            UpdateTable(dt)
        End If
    End Sub

    <Task()> Public Shared Function CopiarPresupuesto(ByVal data As dataCopia, ByVal services As ServiceProvider) As ResultadoCopia
        Dim resul As New ResultadoCopia
        ' -1 is returned when no header was created or found, and NumPresup is then left unset.
        resul.IDPresup = -1

        Dim dt As DataTable = Nothing
        ' GenerarCabecera copies the source header into a new budget. Otherwise the copy goes into
        ' the existing budget IDDestino.
        If data.GenerarCabecera Then
            dt = ProcessServer.ExecuteTask(Of dataCopia, DataTable)(AddressOf CopiarCabecera, data, services)
        Else
            Dim cla As New ObraPresupCabecera
            dt = cla.SelOnPrimaryKey(data.IDDestino)
        End If

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            ' IDDestino is overwritten with the id actually found or created, so later tasks use
            ' the new key.
            data.IDDestino = dt.Rows(0)("IDPresup")

            ' CopiarTrabajo collects increment records in data.Incrementos. The line below
            ' repoints them only after every work has been copied.
            ProcessServer.ExecuteTask(Of dataCopia)(AddressOf CopiarTrabajo, data, services)
            'Se actualizan los incrementos existentes
            ProcessServer.ExecuteTask(Of dataIncrementos())(AddressOf ActualizarIncrementos, data.Incrementos, services)
            'Copiamos las características
            If data.ConfiguracionCopia.CopiarCaracteristicas Then
                ProcessServer.ExecuteTask(Of dataCopia)(AddressOf CopiarCaracteristica, data, services)
            End If
            ' Recalculates the whole destination budget. CopiarTrabajo also recalculates on its
            ' own when data.Recalcular is set.
            ProcessServer.ExecuteTask(Of Integer)(AddressOf RecalcularPresupuesto, data.IDDestino, services)
            ' When copying into an existing budget, the work sequence is renumbered so the added
            ' works fit among the existing ones.
            If Not data.GenerarCabecera Then
                Dim dataRec As New GeneralObras.datosRecalcularSecuencia(data.IDDestino, GeneralObras.TipoSecuencia.PresupTrabajo)
                ProcessServer.ExecuteTask(Of GeneralObras.datosRecalcularSecuencia)(AddressOf GeneralObras.RecalcularSecuencia, dataRec, services)
            End If

            ' The id and number are read from the header table, which for a new header is the
            ' table returned by Update.
            resul.IDPresup = dt.Rows(0)("IDPresup")
            resul.NumPresup = dt.Rows(0)("NumPresup")
        End If

        Return resul
    End Function

    <Task()> Public Shared Function CopiarCabecera(ByVal data As dataCopia, ByVal services As ServiceProvider) As DataTable
        Dim cla As New ObraPresupCabecera
        Dim dtOrigen As DataTable = cla.SelOnPrimaryKey(data.IDOrigen)
        Dim dt As DataTable = cla.AddNew
        Dim drNew As DataRow = dt.NewRow
        'Efectuamos la copia
        For Each dc As DataColumn In dtOrigen.Columns
            ' Keys, state, project link, counter and the header amounts are not copied. The
            ' amounts are rebuilt by the recalculation that runs after the works are copied.
            If dc.ColumnName <> "IDPresup" And dc.ColumnName <> "NumPresup" And _
                dc.ColumnName <> "Estado" And _
                dc.ColumnName <> "IDObra" And _
                dc.ColumnName <> "ImpPresupA" And _
                dc.ColumnName <> "MargenPresupTrabajo" And _
                dc.ColumnName <> "ImpPresupVentaA" And _
                dc.ColumnName <> "ImpQPresupA" And dc.ColumnName <> "ImpQPresupVentaA" And _
                dc.ColumnName <> "IDContador" Then
                drNew(dc.ColumnName) = dtOrigen.Rows(0)(dc.ColumnName)
            End If

        Next
        ' The new header gets a fresh key and always starts pending.
        drNew("IDPresup") = AdminData.GetAutoNumeric

        drNew("Estado") = enumopcEstado.EstadoPendiente ' Estado abierto
        ' With no target number given, the number comes from a counter: the one configured for the
        ' copy, or the entity's default through LoadDefaultCounterValue. When a counter id is
        ' given, NumPresup itself is not set here.
        If Len(data.ConfiguracionCopia.NDestino) = 0 Then
            If Len(data.ConfiguracionCopia.IDContador) > 0 Then
                drNew("IDContador") = data.ConfiguracionCopia.IDContador
            Else
                Dim dataCounter As New Contador.DatosDefaultCounterValue(drNew, GetType(ObraPresupCabecera).Name, "NumPresup")
                ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, dataCounter, services)
            End If
        Else
            ' A target number given in the configuration is used as it stands and bypasses the
            ' counters.
            drNew("NumPresup") = data.ConfiguracionCopia.NDestino
        End If

        ' A copy always starts at revision 0, unlike RevisionCabecera.
        drNew("RevPresup") = 0

        dt.Rows.Add(drNew)
        ' The table returned by Update is what CopiarPresupuesto reads the new id and number from.
        Return cla.Update(dt)
    End Function

    <Task()> Public Shared Sub CopiarTrabajo(ByVal data As dataCopia, ByVal services As ServiceProvider)
        Dim fil As New Filter
        Dim dt As DataTable
        fil.Add(New NumberFilterItem("IDPresup", data.IDOrigen))

        ' At the top level, IDTrabajoOrigen 0 copies every work of the source budget. A recursive
        ' call sets it to copy one child work.
        If data.IDTrabajoOrigen > 0 Then
            fil.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajoOrigen))
        End If
        Dim ClsObj As New ObraTrabajoPresup
        ' Works are read in Nivel order.
        dt = ClsObj.Filter(fil, "Nivel")
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                'Si el trabajo ya ha sido copiado, obviamos todo el proceso
                'Control de trabajos copiados
                If InStr(1, data.TrabajosCopiados, "*" & dr("IDTrabajoPresup") & "*", CompareMethod.Text) = 0 Then
                    'Actualizamos la cadena de trabajos copiados
                    If Length(data.TrabajosCopiados) > 0 Then data.TrabajosCopiados &= ","
                    ' TrabajosCopiados records copied works as *id* entries joined by commas, so a
                    ' work reached twice, for example once as a top-level row and again as a
                    ' child, is copied once. The asterisks stop 1 from matching 12. Example: after
                    ' works 12 and 15 the string is *12*,*15*.
                    data.TrabajosCopiados &= "*" & dr("IDTrabajoPresup") & "*"
                    ' Copiamos el trabajo origen al destino
                    Dim dtNew As DataTable
                    ' Without CopiarTrabajos no new work is created. The concepts are added to the
                    ' existing destination work IDTrabajoDestino.
                    If data.ConfiguracionCopia.CopiarTrabajos Then
                        dtNew = ClsObj.AddNew
                        Dim drNew As DataRow = dtNew.NewRow
                        'Actualizamos el nuevo registro con los datos del trabajo
                        'actual y los datos modificados
                        For Each dr2 As DataColumn In dr.Table.Columns
                            ' Keys, the parent link, the copy link, and the work amounts and
                            ' margins are left out, so the copied work starts without them.
                            If dr2.ColumnName <> "IDTrabajoPresup" And dr2.ColumnName <> "IDPresup" And _
                                dr2.ColumnName <> "IDTrabajoPresupPadre" And _
                                dr2.ColumnName <> "ImpPresupMatA" And _
                                dr2.ColumnName <> "ImpPresupMatVentaA" And _
                                dr2.ColumnName <> "ImpPresupModA" And _
                                dr2.ColumnName <> "ImpPresupModVentaA" And _
                                dr2.ColumnName <> "ImpPresupCentrosA" And _
                                dr2.ColumnName <> "ImpPresupCentrosVentaA" And _
                                dr2.ColumnName <> "ImpPresupGastosA" And _
                                dr2.ColumnName <> "ImpPresupGastosVentaA" And _
                                dr2.ColumnName <> "ImpPresupVariosA" And _
                                dr2.ColumnName <> "ImpPresupVariosVentaA" And _
                                dr2.ColumnName <> "ImpPresupTrabajoA" And _
                                dr2.ColumnName <> "ImpPresupTrabajoVentaA" And _
                                dr2.ColumnName <> "MargenPresupMat" And _
                                dr2.ColumnName <> "MargenPresupMod" And _
                                dr2.ColumnName <> "MargenPresupCentros" And _
                                dr2.ColumnName <> "MargenPresupGastos" And _
                                dr2.ColumnName <> "MargenPresupVarios" And _
                                dr2.ColumnName <> "MargenPresupTrabajo" And _
                                dr2.ColumnName <> "ImpPresupQTrabajoA" And _
                                dr2.ColumnName <> "ImpPresupQTrabajoVentaA" And _
                                dr2.ColumnName <> "ImpPresupQMatA" And dr2.ColumnName <> "ImpPresupQMatVentaA" And _
                                dr2.ColumnName <> "ImpPresupQModA" And dr2.ColumnName <> "ImpPresupQModVentaA" And _
                                dr2.ColumnName <> "ImpPresupQCentrosA" And dr2.ColumnName <> "ImpPresupQCentrosVentaA" And _
                                dr2.ColumnName <> "ImpPresupQGastosA" And dr2.ColumnName <> "ImpPresupQGastosVentaA" And _
                                dr2.ColumnName <> "ImpPresupQVariosA" And dr2.ColumnName <> "ImpPresupQVariosVentaA" And _
                                dr2.ColumnName <> "IDObraTrabajoPresupCopia" Then
                                drNew(dr2.ColumnName) = dr(dr2.ColumnName)
                            End If
                        Next
                        ' The new work gets a fresh key and joins the destination budget. When the
                        ' copy runs inside a parent, it becomes a child of that parent's copy.
                        drNew("IDTrabajoPresup") = AdminData.GetAutoNumeric
                        drNew("IDPresup") = data.IDDestino
                        If data.IDTrabajoDestino > 0 Then drNew("IDTrabajoPresupPadre") = data.IDTrabajoDestino
                        drNew("Estado") = enumotEstado.EstadoPendiente
                        ' Works flagged NoAcumular take the source work-level amounts. For other
                        ' works these columns stay unset.
                        If drNew("NoAcumular") Then
                            drNew("ImpPresupTrabajoA") = dr("ImpPresupTrabajoA")
                            drNew("ImpPresupTrabajoVentaA") = dr("ImpPresupTrabajoVentaA")
                            drNew("ImpPresupQTrabajoA") = dr("ImpPresupQTrabajoA")
                            drNew("ImpPresupQTrabajoVentaA") = dr("ImpPresupQTrabajoVentaA")
                            drNew("ImpPresupQTrabajoConceptoA") = dr("ImpPresupQTrabajoConceptoA")
                            drNew("ImpPresupQTrabajoVentaConceptoA") = dr("ImpPresupQTrabajoVentaConceptoA")
                            drNew("ImpPresupTrabajoConceptoA") = dr("ImpPresupTrabajoConceptoA")
                            drNew("ImpPresupTrabajoVentaConceptoA") = dr("ImpPresupTrabajoVentaConceptoA")
                        End If
                        dtNew.Rows.Add(drNew)
                        ' Each work is saved straight away, so its new id exists before its
                        ' concepts and children are copied.
                        UpdateTable(dtNew)
                        'Si es incremento, guardamos los datos para actualizarlo
                        If dr("TipoLinea") = enumTipoLineaTrabajo.Incremento Then
                            ' Increment works are recorded with the new budget, the new work and
                            ' the source work, for the later repointing of lines that refer to
                            ' them.
                            ReDim Preserve data.Incrementos(UBound(data.Incrementos) + 1)
                            data.Incrementos(UBound(data.Incrementos)) = New dataIncrementos(drNew("IDPresup"), drNew("IDTrabajoPresup"), dr("IDTrabajoPresup"))
                        End If
                    Else
                        ' Por no haber generado cabecera general, usamos la tabla pasada
                        ' en vez de crear una nueva
                        dtNew = ClsObj.SelOnPrimaryKey(data.IDTrabajoDestino)
                    End If
                    ' The concept copies receive the destination budget, the source work and the
                    ' destination work, either the new one or the existing one.
                    Dim dataConcepto As New dataCopiaConcepto(data.IDDestino, dr("IDTrabajoPresup"), dtNew.Rows(0)("IDTrabajoPresup"), data.CopiarPorcentajes)

                    ' Cargamos los conceptos del trabajo copiado. Si no hemos de 
                    ' copiarlos, el sistema omitirá la copia.
                    If data.ConfiguracionCopia.CopiarMateriales Then
                        ProcessServer.ExecuteTask(Of dataCopiaConcepto)(AddressOf CopiarMateriales, dataConcepto, services)
                    End If

                    If data.ConfiguracionCopia.CopiarMod Then
                        ProcessServer.ExecuteTask(Of dataCopiaConcepto)(AddressOf CopiarMod, dataConcepto, services)
                    End If

                    If data.ConfiguracionCopia.CopiarCentros Then
                        ProcessServer.ExecuteTask(Of dataCopiaConcepto)(AddressOf CopiarCentro, dataConcepto, services)
                    End If

                    If data.ConfiguracionCopia.CopiarGastos Then
                        ProcessServer.ExecuteTask(Of dataCopiaConcepto)(AddressOf CopiarGasto, dataConcepto, services)
                    End If

                    If data.ConfiguracionCopia.CopiarVarios Then
                        ProcessServer.ExecuteTask(Of dataCopiaConcepto)(AddressOf CopiarVarios, dataConcepto, services)
                    End If

                    If data.ConfiguracionCopia.CopiarMediciones Then
                        ProcessServer.ExecuteTask(Of dataCopiaConcepto)(AddressOf CopiarMediciones, dataConcepto, services)
                    End If

                    'Copiamos los trabajos hijos así como sus materiales, mod etc
                    If data.ConfiguracionCopia.CopiarSubTrabajos Then
                        ' fil is cleared and reused for the children query. The outer loop is not
                        ' affected, because its rows are already loaded in dt.
                        fil.Clear()
                        fil.Add(New NumberFilterItem("IDPresup", data.IDOrigen))
                        fil.Add(New NumberFilterItem("IDTrabajoPresupPadre", dr("IDTrabajoPresup")))
                        ' Direct children of the current source work, in IDTrabajoPresup order.
                        ' Each one is copied by a recursive call under the new work.
                        Dim dtTrab As DataTable = ClsObj.Filter(fil, "IDTrabajoPresup")
                        If Not dtTrab Is Nothing AndAlso dtTrab.Rows.Count > 0 Then
                            For Each dr3 As DataRow In dtTrab.Rows
                                'Establecemos el id del trabajo origen
                                data.IDTrabajoOrigen = dr3("IDTrabajoPresup")
                                'Establecemos el id del presupuesto destino
                                data.IDTrabajoDestino = dtNew.Rows(0)("IDTrabajoPresup")
                                ' The recursion shares data, so TrabajosCopiados and Incrementos
                                ' keep growing across every level.
                                ProcessServer.ExecuteTask(Of dataCopia)(AddressOf CopiarTrabajo, data, services)
                            Next
                        End If
                        ' Both ids are reset so that they do not leak into the next top-level
                        ' work. Later iterations read rows already loaded and do not filter by
                        ' them.
                        data.IDTrabajoOrigen = 0
                        data.IDTrabajoDestino = 0
                    End If
                End If
            Next
        End If

        ' When Recalcular is set, the destination budget is recalculated at the end of every call,
        ' recursive calls included.
        If data.Recalcular Then
            ProcessServer.ExecuteTask(Of Integer)(AddressOf RecalcularPresupuesto, data.IDDestino, services)
        End If
    End Sub
    ' Actualiza los conceptos donde hay que actualizar los elementos
    ' relacionados con el trabajo origen que ha sido cargado para obtener
    ' el nuevo identificador del trabajo destino, y así poder actualizar los
    ' conceptos que estaban relacionados con él.
    <Task()> Public Shared Sub ActualizarIncrementos(ByVal data() As dataIncrementos, ByVal services As ServiceProvider)
        ' Each increment record is applied to material, labour and centre lines, the only line
        ' kinds repointed here. An empty array does nothing.
        For Each inc As dataIncrementos In data
            ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ActualizarIncrementosMateriales, inc, services)
            ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ActualizarIncrementosMod, inc, services)
            ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ActualizarIncrementosCentros, inc, services)
        Next
    End Sub
    <Task()> Public Shared Sub ActualizarIncrementosMateriales(ByVal data As dataIncrementos, ByVal services As ServiceProvider)
        Dim cla As New ObraPresupMaterial
        Dim fil As New Filter
        Dim dt As DataTable
        fil.Add(New NumberFilterItem("IDPresup", data.IDDestino))
        ' Finds the material lines of the destination budget that still point at the source
        ' increment work.
        fil.Add(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajoIncrementoOrigen))
        dt = cla.Filter(fil)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

            For Each dr As DataRow In dt.Rows
                ' Repoints them to the copied increment work and saves the table once.
                dr("IDTrabajoIncremento") = data.IDTrabajoIncrementoDestino
            Next
            UpdateTable(dt)
        End If
    End Sub
    <Task()> Public Shared Sub ActualizarIncrementosMod(ByVal data As dataIncrementos, ByVal services As ServiceProvider)
        Dim cla As New ObraPresupMOD
        Dim fil As New Filter
        Dim dt As DataTable
        fil.Add(New NumberFilterItem("IDPresup", data.IDDestino))
        ' Same repointing for labour lines of the destination budget.
        fil.Add(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajoIncrementoOrigen))
        dt = cla.Filter(fil)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

            For Each dr As DataRow In dt.Rows
                dr("IDTrabajoIncremento") = data.IDTrabajoIncrementoDestino
            Next
            UpdateTable(dt)
        End If
    End Sub
    <Task()> Public Shared Sub ActualizarIncrementosCentros(ByVal data As dataIncrementos, ByVal services As ServiceProvider)
        Dim cla As New ObraPresupCentro
        Dim fil As New Filter
        Dim dt As DataTable
        fil.Add(New NumberFilterItem("IDPresup", data.IDDestino))
        ' Same repointing for centre lines of the destination budget.
        fil.Add(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajoIncrementoOrigen))
        dt = cla.Filter(fil)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

            For Each dr As DataRow In dt.Rows
                dr("IDTrabajoIncremento") = data.IDTrabajoIncrementoDestino
            Next
            UpdateTable(dt)
        End If
    End Sub

    <Task()> Public Shared Sub CopiarCaracteristica(ByVal data As dataCopia, ByVal services As ServiceProvider)
        Dim cla As New ObraPresupCaracteristica
        ' Characteristics of the source budget are read with a plain FilterItem on IDPresup.
        Dim dt As DataTable = cla.Filter(New FilterItem("IDPresup", data.IDOrigen))
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dtControl As DataTable = cla.AddNew()
            For Each dr As DataRow In dt.Rows
                Dim drNew As DataRow = dtControl.NewRow
                For Each dc As DataColumn In dr.Table.Columns
                    If dc.ColumnName <> "IDPresup" And dc.ColumnName <> "IDCaracteristica" Then
                        drNew(dc.ColumnName) = dr(dc.ColumnName)
                    End If
                Next
                drNew("IDPresup") = data.IDDestino
                ' Each copy gets a new id and the destination budget id. Every other column keeps
                ' the source value.
                drNew("IDCaracteristica") = AdminData.GetAutoNumeric
                dtControl.Rows.Add(drNew)
            Next
            UpdateTable(dtControl)
        End If
    End Sub

    <Task()> Public Shared Sub RecalcularPresupuesto(ByVal IDPresup As Integer, ByVal services As ServiceProvider)
        ' Recalculates the whole budget through spRecalcularPresupuesto.
        Dim data As New ObraPresupCabecera.datosRecalculoPresupuesto(IDPresup, "spRecalcularPresupuesto")
        ProcessServer.ExecuteTask(Of ObraPresupCabecera.datosRecalculoPresupuesto)(AddressOf RecalculoPresupuesto, data, services)
    End Sub
    <Task()> Public Shared Sub RecalcularPresupuestoCabecera(ByVal IDPresup As Integer, ByVal services As ServiceProvider)
        ' Same wrapper with spRecalcularPresupuestoCabecera, which takes the same two arguments.
        Dim data As New ObraPresupCabecera.datosRecalculoPresupuesto(IDPresup, "spRecalcularPresupuestoCabecera")
        ProcessServer.ExecuteTask(Of ObraPresupCabecera.datosRecalculoPresupuesto)(AddressOf RecalculoPresupuesto, data, services)
    End Sub

    ''' <summary>
    ''' Pairs a budget id with the name of the stored procedure that RecalculoPresupuesto runs for
    ''' it.
    ''' </summary>
    <Serializable()> Public Class datosRecalculoPresupuesto
        Public IDPresup As Integer
        Public NombreProcedimiento As String
        Sub New(ByVal IDPresup As Integer, ByVal NombreProcedimiento As String)
            Me.IDPresup = IDPresup
            Me.NombreProcedimiento = NombreProcedimiento
        End Sub
    End Class
    <Task()> Public Shared Sub RecalculoPresupuesto(ByVal data As ObraPresupCabecera.datosRecalculoPresupuesto, ByVal services As ServiceProvider)
        ' Ids of 0 or below, such as the -1 CopiarPresupuesto uses when nothing was copied, run no
        ' procedure.
        If data.IDPresup > 0 Then
            Dim olMoneda As MonedaInfo
            Dim mm As MonedaCache = services.GetService(Of MonedaCache)
            olMoneda = mm.MonedaA
            ' The procedure receives the budget id and the number of amount decimals of currency A
            ' from MonedaCache, so amounts are rounded to that currency's precision.
            AdminData.ExecuteNonQuery(data.NombreProcedimiento, False, data.IDPresup, olMoneda.NDecimalesImporte)
        End If
    End Sub

End Class
