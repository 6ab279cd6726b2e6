' Records, posts and reverses the rental deposit on the work rows of a project. ADDFianza writes
' the amount and date onto each unposted row and checks that the row has no sales delivery note
' lines. It then checks the accounting period and hands the table to ContabilizacionFianza. For
' each eligible row, ContabilizacionFianza has ADDCobros create a pair of opposite-signed
' collections, runs the posting processes and stores the collection IDs and posted flag on the
' row. DeleteFianza reverses only the first row: it repeats the period and delivery note checks,
' clears the row through DesContabilizacionFianza and deletes its collections through
' BorrarCobros.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.DAL

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class FianzaAlquiler

    ''' <summary>
    ''' Arguments for ADDFianza: the work rows, the amount written to each unposted row, and the
    ''' date stored in FechaOrden and used for the period check.
    ''' </summary>
    <Serializable()> _
    Public Class dataADDFianza
        Public dtTrabajo As DataTable
        Public Fianza As Double
        Public FechaFianza As Date
        Public Sub New(ByVal dtTrabajo As DataTable, ByVal Fianza As Double, ByVal FechaFianza As Date)
            Me.dtTrabajo = dtTrabajo
            Me.Fianza = Fianza
            Me.FechaFianza = FechaFianza
        End Sub
    End Class

    ''' <summary>
    ''' Does nothing when the table is null or empty, or when the amount is zero or negative. Rows
    ''' already flagged FianzaContabilizada keep their values; a null flag counts as not posted. The
    ''' delivery note check runs per updated row, so one row with delivery notes raises an error.
    ''' The period is checked once, with Delete False so the message speaks of entering the deposit.
    ''' </summary>
    <Task()> Public Shared Sub ADDFianza(ByVal data As dataADDFianza, ByVal services As ServiceProvider)
        If Not IsNothing(data.dtTrabajo) AndAlso data.dtTrabajo.Rows.Count > 0 AndAlso data.Fianza > 0 Then
            Dim dr As DataRow

            For Each dr In data.dtTrabajo.Select
                If Not Nz(dr("FianzaContabilizada"), False) Then
                    dr("Fianza") = data.Fianza
                    dr("FechaOrden") = data.FechaFianza
                    ProcessServer.ExecuteTask(Of Integer)(AddressOf ValidaAlbaranVentaLinea, CInt(dr("IDTrabajo")), services)
                End If
            Next
            ProcessServer.ExecuteTask(Of dataValidarPeriodoEjercicio)(AddressOf ValidaPeriodoEjercicio, New dataValidarPeriodoEjercicio(data.FechaFianza, False), services)
            ' ContabilizacionFianza applies its own filter (Fianza above zero and not posted), so
            ' rows skipped above are skipped again there.
            ProcessServer.ExecuteTask(Of DataTable)(AddressOf ContabilizacionFianza, data.dtTrabajo, services)
        End If
    End Sub
    ''' <summary>
    ''' Only the first row is examined and reversed; any further rows are ignored. The row must be
    ''' posted and not compensated. The period is checked against the row's own FechaOrden, then
    ''' delivery notes are checked, and only then is anything changed.
    ''' </summary>
    <Task()> Public Shared Sub DeleteFianza(ByVal dtTrabajo As DataTable, ByVal services As ServiceProvider)
        If Not IsNothing(dtTrabajo) AndAlso dtTrabajo.Rows.Count > 0 Then
            If CBool(dtTrabajo.Rows(0)("FianzaContabilizada")) Then
                If Not dtTrabajo.Rows(0)("FianzaCompensada") Then
                    ProcessServer.ExecuteTask(Of dataValidarPeriodoEjercicio)(AddressOf ValidaPeriodoEjercicio, New dataValidarPeriodoEjercicio(CDate(dtTrabajo.Rows(0)("FechaOrden")), True), services)
                    ProcessServer.ExecuteTask(Of Integer)(AddressOf ValidaAlbaranVentaLinea, CInt(dtTrabajo.Rows(0)("IDTrabajo")), services)

                    ' Both IDs are read before DesContabilizacionFianza runs, because that task
                    ' sets both columns to DBNull; read afterwards they would give 0 and
                    ' BorrarCobros would be skipped.
                    Dim IDCobroContabilizacion As Integer = CInt(Nz(dtTrabajo.Rows(0)("IDCobroContabilizacion"), 0))
                    Dim IDCobroCompensacion As Integer = CInt(Nz(dtTrabajo.Rows(0)("IDCobroCompensacion"), 0))
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf DesContabilizacionFianza, dtTrabajo.Rows(0), services)
                    ' A zero posting ID means no collection was recorded, so nothing is deleted; a
                    ' zero compensation ID is left out of the filter inside BorrarCobros.
                    If IDCobroContabilizacion <> 0 Then
                        ProcessServer.ExecuteTask(Of dataBorrarCobros)(AddressOf BorrarCobros, New dataBorrarCobros(IDCobroContabilizacion, IDCobroCompensacion), services)
                    End If
                Else
                    ApplicationService.GenerateError("La Fianza está Compensada. No se puede descontabilizar.")
                End If
            Else
                ApplicationService.GenerateError("La Fianza no está Contabilizada. Proceso cancelado.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Acts only when IDCobroContabilizacion has a value. It runs the reversal process for that
    ''' collection, sets the amount to 0 and the flag to False, clears the posting date and both
    ''' collection IDs, and saves the row's whole table under the ObraTrabajo entity name.
    ''' </summary>
    <Task()> Public Shared Sub DesContabilizacionFianza(ByVal drTrabajo As DataRow, ByVal services As ServiceProvider)
        If Length(drTrabajo("IDCobroContabilizacion")) > 0 Then
            ProcessServer.ExecuteTask(Of Integer)(AddressOf ContabilizacionFianzaAlquiler.Descontabilizar, CInt(drTrabajo("IDCobroContabilizacion")), services)
            drTrabajo("Fianza") = 0
            drTrabajo("FianzaContabilizada") = False
            drTrabajo("FechaContabilizacion") = DBNull.Value
            drTrabajo("IDCobroContabilizacion") = DBNull.Value
            drTrabajo("IDCobroCompensacion") = DBNull.Value
            drTrabajo.Table.TableName = GetType(ObraTrabajo).Name
            BusinessHelper.UpdateTable(drTrabajo.Table)
        End If
    End Sub
    ''' <summary>
    ''' Pair of collection IDs to delete; the second may be 0.
    ''' </summary>
    <Serializable()> _
    Public Class dataBorrarCobros
        Public IDCobroContabilizacion As Integer
        Public IDCobroCompensacion As Integer
        Public Sub New()
        End Sub
        Public Sub New(ByVal IDCobroContabilizacion As Integer, ByVal IDCobroCompensacion As Integer)
            Me.IDCobroContabilizacion = IDCobroContabilizacion
            Me.IDCobroCompensacion = IDCobroCompensacion
        End Sub
    End Class
    ''' <summary>
    ''' Builds an OR filter on IDCobro. The first ID is always included; the second only when
    ''' positive. For example (101, 102) matches IDCobro 101 or 102, while (101, 0) matches only
    ''' 101. Every matching row is deleted, and an empty result leaves everything untouched.
    ''' </summary>
    <Task()> Public Shared Sub BorrarCobros(ByVal data As dataBorrarCobros, ByVal services As ServiceProvider)
        Dim swFiltro As New Filter(FilterUnionOperator.Or)
        swFiltro.Add(New NumberFilterItem("IDCobro", data.IDCobroContabilizacion))
        If data.IDCobroCompensacion > 0 Then
            swFiltro.Add(New NumberFilterItem("IDCobro", data.IDCobroCompensacion))
        End If
        Dim objCobro As New Cobro
        Dim dtCobro As DataTable = objCobro.Filter(swFiltro)
        If Not IsNothing(dtCobro) AndAlso dtCobro.Rows.Count > 0 Then
            objCobro.Delete(dtCobro)
        End If
    End Sub
    ''' <summary>
    ''' Date to validate; Delete only chooses the wording of the error message.
    ''' </summary>
    <Serializable()> _
    Public Class dataValidarPeriodoEjercicio
        Public Fecha As Date
        Public Delete As Boolean
        Public Sub New()
        End Sub
        Public Sub New(ByVal Fecha As Date, ByVal Delete As Boolean)
            Me.Fecha = Fecha
            Me.Delete = Delete
        End Sub
    End Class
    ''' <summary>
    ''' Takes the default fiscal year for the date from EjercicioContable.Predeterminado and loads
    ''' that year. A closed year raises an error. Otherwise the month is compared with
    ''' UltimoMesCerrado, where null becomes -1 and means no month is closed. With UltimoMesCerrado
    ''' 3, a March date raises an error and an April date passes. If no year row is found, no check
    ''' is made.
    ''' </summary>
    <Task()> Public Shared Sub ValidaPeriodoEjercicio(ByVal data As dataValidarPeriodoEjercicio, ByVal services As ServiceProvider)
        Dim strIDEjercicio As String = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, data.Fecha, services)
        Dim dtEjercicio As DataTable = New EjercicioContable().SelOnPrimaryKey(strIDEjercicio)
        If Not IsNothing(dtEjercicio) AndAlso dtEjercicio.Rows.Count > 0 Then
            If CBool(dtEjercicio.Rows(0)("EjercicioCerrado")) = True Then
                If data.Delete Then
                    ApplicationService.GenerateError("El Ejercicio predeterminado está cerrado. No se puede eliminar la Fianza.")
                Else
                    ApplicationService.GenerateError("El Ejercicio predeterminado está cerrado. No se puede introducir la Fianza.")
                End If
            Else
                Dim mesCerrado As Integer = CInt(Nz(dtEjercicio.Rows(0)("UltimoMesCerrado"), -1))
                If mesCerrado <> -1 Then
                    If data.Fecha.Month <= mesCerrado Then
                        ApplicationService.GenerateError("El periodo correspondiente a la fecha de fianza.")
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any AlbaranVentaLinea row for this work ID raises an error. Both posting and reversal use
    ''' this check.
    ''' </summary>
    <Task()> Public Shared Sub ValidaAlbaranVentaLinea(ByVal IDTrabajo As Integer, ByVal services As ServiceProvider)
        Dim dtSalidas As DataTable = New AlbaranVentaLinea().Filter(New NumberFilterItem("IDTrabajo", IDTrabajo))
        If Not IsNothing(dtSalidas) AndAlso dtSalidas.Rows.Count > 0 Then
            ApplicationService.GenerateError("No se puede contabilizar la Fianza por haberse generado los Albaranes de salida.")
        End If
    End Sub
    ''' <summary>
    ''' Posts every row with a positive Fianza that is not yet posted. hayFianzaContabilizada
    ''' records whether any row was posted, so the work table is saved only in that case.
    ''' </summary>
    <Task()> Public Shared Sub ContabilizacionFianza(ByVal dtTrabajo As DataTable, ByVal services As ServiceProvider)
        Dim hayFianzaContabilizada As Boolean
        Dim dr As DataRow
        Dim DtCobros As DataTable
        Dim IDCobroContabilizacion As Integer
        Dim IDCobroCompensacion As Integer
        Dim _error As Boolean
        For Each dr In dtTrabajo.Select
            ' A null Fianza counts as 0 and a null flag as False, so such rows are skipped or
            ' processed on those values.
            If Not (Nz(dr("Fianza"), 0) > 0 AndAlso Not Nz(dr("FianzaContabilizada"), False)) Then Continue For
            DtCobros = ProcessServer.ExecuteTask(Of DataRow, DataTable)(AddressOf ADDCobros, dr, services)
            If Not IsNothing(DtCobros) AndAlso DtCobros.Rows.Count > 0 Then
                ' The collection with ImpVencimiento above zero becomes the posting collection,
                ' and the one at zero or below becomes the compensation. A deposit of 500 gives
                ' collections of 500 and -500, matching the two rows ADDCobros builds.
                Dim swFiltro As String = New NumberFilterItem("ImpVencimiento", FilterOperator.Positive, 0).Compose(New AdoFilterComposer)
                Dim row() As DataRow = DtCobros.Select(swFiltro)
                If row.Length > 0 Then IDCobroContabilizacion = CInt(row(0)("IDCobro"))
                swFiltro = New NumberFilterItem("ImpVencimiento", FilterOperator.NegativeIncludeZero, 0).Compose(New AdoFilterComposer)
                row = DtCobros.Select(swFiltro)
                If row.Length > 0 Then IDCobroCompensacion = CInt(row(0)("IDCobro"))

                ' The posting process gets the collections, with the row's FechaOrden as the entry
                ' date, and returns journal entries and analytic data.
                Dim pc As New DataPrcContabilizacionFianzaAlq(DtCobros)
                pc.FechaApunte = CDate(dr("FechaOrden"))

                Dim rs As ResultContabilizacion = ProcessServer.RunProcess(GetType(PrcContabilizacionFianzaAlquiler), pc, services)

                Dim tblAsientos As DataTable = rs.Asientos
                Dim msgError As String = String.Empty

                If Not IsNothing(tblAsientos) AndAlso tblAsientos.Rows.Count > 0 Then

                    ' The entries are added through PrcAddApuntesFianzaAlq. Each returned state is
                    ' compared with EST_ERROR; a state meeting the condition sets _error and adds
                    ' its message and a newline to msgError.
                    Dim pap As New DataPrcAddApuntesSituacion(rs.Asientos, rs.Analitica, -1)
                    Dim resultadoAddApuntes As DataResultadoAddApuntes = ProcessServer.RunProcess(GetType(PrcAddApuntesFianzaAlq), pap, services)

                    For Each asientoEstado As DataAsientoEstado In resultadoAddApuntes.Estados.Items().Values
                        If asientoEstado.Estado <> EnumAsientosEstado.EST_ERROR Then
                            _error = True
                            msgError &= ProcessServer.ExecuteTask(Of DataAsientoEstado, String)(AddressOf DataAsientoEstado.GetMensajeError, asientoEstado, services) & Environment.NewLine
                        End If
                    Next

                    ' On success the row stores both collection IDs and the posted flag, and
                    ' FechaContabilizacion is copied from FechaOrden. The collection table is then
                    ' saved again.
                    If Not _error Then
                        dr("IDCobroContabilizacion") = IDCobroContabilizacion
                        dr("IDCobroCompensacion") = IDCobroCompensacion
                        dr("FianzaContabilizada") = True
                        dr("FechaContabilizacion") = dr("FechaOrden")
                        hayFianzaContabilizada = True
                        BusinessHelper.UpdateTable(DtCobros)
                    End If
                Else
                    ' If the posting process produced no entries, the row counts as failed, with
                    ' an empty message.
                    _error = True
                End If

                ' The collections created by ADDCobros are already saved, so on failure they are
                ' deleted before the error is raised with the collected messages.
                If _error Then
                    ProcessServer.ExecuteTask(Of dataBorrarCobros)(AddressOf BorrarCobros, New dataBorrarCobros(IDCobroCompensacion, IDCobroContabilizacion), services)
                    ApplicationService.GenerateError(msgError)
                End If
            End If
        Next
        ' The table is renamed to the ObraTrabajo entity name and saved only when at least one row
        ' was posted.
        dtTrabajo.TableName = GetType(ObraTrabajo).Name
        If hayFianzaContabilizada Then BusinessHelper.UpdateTable(dtTrabajo)
    End Sub
    ''' <summary>
    ''' Builds and saves the two collections for one work row. Returns Nothing when the project is
    ''' not found or no customer is resolved. The management centre's own bank, the customer's
    ''' CCFianza account and the project currency are required; each missing one raises an error.
    ''' </summary>
    <Task()> Public Shared Function ADDCobros(ByVal drTrabajo As DataRow, ByVal services As ServiceProvider) As DataTable
        Dim dtObra As DataTable = New ObraCabecera().SelOnPrimaryKey(drTrabajo("IDObra"))
        If Not dtObra Is Nothing AndAlso dtObra.Rows.Count > 0 Then
            Dim dtCG As DataTable
            Dim CCBanco As String = String.Empty
            dtCG = New CentroGestion().SelOnPrimaryKey(drTrabajo("IDCentroGestion"))
            If Not dtCG Is Nothing AndAlso dtCG.Rows.Count > 0 Then
                CCBanco = dtCG.Rows(0)("IDBancoPropio") & String.Empty
            End If
            If Length(CCBanco) = 0 Then ApplicationService.GenerateError("El Centro de Gestión de la Orden de Servicio no tiene Banco Propio asociado.|Contabilización cancelada.", vbNewLine)

            Dim cpEntity As EntityInfoCache(Of ClienteInfo) = services.GetService(Of EntityInfoCache(Of ClienteInfo))()

            ' The customer comes from the project's IDCliente, read through the entity cache held
            ' by services.
            Dim cliente As ClienteInfo = cpEntity.GetEntity(dtObra.Rows(0)("IDCliente"))


            ' A customer that invoices as a group (GrupoFactura) with a GrupoCliente is replaced
            ' by the group customer. The collections then use that customer's ID, CCFianza and
            ' name.
            If Length(cliente.IDCliente) > 0 Then
                If cliente.GrupoFactura AndAlso Length(cliente.GrupoCliente) > 0 Then
                    cliente = cpEntity.GetEntity(cliente.GrupoCliente)
                End If
            End If


            If Not cliente Is Nothing AndAlso Length(cliente.IDCliente) > 0 Then
                Dim strMoneda As String
                Dim dcobro As DataTable
                Dim DirEntrega As Integer

                If Length(cliente.CCFianza) = 0 Then
                    ApplicationService.GenerateError("Para poder generar la Fianza debe rellenar la C.C.Fianza del Cliente.|Proceso cancelado.", vbNewLine)
                End If
                If Length(dtObra.Rows(0)("IDMoneda")) = 0 Then
                    ApplicationService.GenerateError("La Moneda es un dato obligatorio.")
                End If
                strMoneda = dtObra.Rows(0)("IDMoneda")

                ' The customer's delivery address is looked up, and the first row's IDDireccion is
                ' used; with none found, DirEntrega stays 0 and IdDireccion is not set on the
                ' collections.
                Dim CobroDir As New ClienteDireccion.DataDirecEnvio(cliente.IDCliente, enumcdTipoDireccion.DireccionDeEnvio)
                Dim dtDirEntrega As DataTable = ProcessServer.ExecuteTask(Of ClienteDireccion.DataDirecEnvio, DataTable) _
                                                    (AddressOf ClienteDireccion.ObtenerDireccionEnvio, CobroDir, services)
                If Not dtDirEntrega Is Nothing AndAlso dtDirEntrega.Rows.Count > 0 Then
                    DirEntrega = CInt(Nz(dtDirEntrega.Rows(0)("IDDireccion"), 0))
                End If
                Dim DatosObtenerMoneda As New Moneda.DatosObtenerMoneda

                DatosObtenerMoneda.IDMoneda = strMoneda
                DatosObtenerMoneda.Fecha = drTrabajo("FechaOrden")
                Dim InfoMoneda As MonedaInfo = ProcessServer.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo) _
                                            (AddressOf Moneda.ObtenerMoneda, DatosObtenerMoneda, services)

                ' FianzaA is the amount as entered. Fianza is FianzaA divided by CambioA, and
                ' FianzaB is Fianza times CambioB, both rounded to NDecimalesImporte. With FianzaA
                ' 1000, CambioA 1, CambioB 1.2 and 2 decimals, this gives Fianza 1000 and FianzaB
                ' 1200.
                Dim FianzaA As Double = drTrabajo("Fianza")
                Dim Fianza As Double = xRound(FianzaA / InfoMoneda.CambioA, InfoMoneda.NDecimalesImporte)
                Dim FianzaB As Double = xRound(Fianza * InfoMoneda.CambioB, InfoMoneda.NDecimalesImporte)
                Dim strIDEjercicio As String = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, drTrabajo("FechaOrden"), services)

                dcobro = New Cobro().AddNew()
                Dim signo As Integer = 1
                Dim Param As New Parametro()
                ' Two rows are created, each with a new IDCobro. For i = 0 the row has positive
                ' amounts and type ContabilizacionFianza. For i = 1 signo becomes -1, giving
                ' negated amounts and type CompensacionFianza. ContabilizacionFianza tells the two
                ' rows apart by this sign.
                For i As Integer = 0 To 1
                    Dim drCobro As DataRow = dcobro.NewRow
                    If i = 1 Then signo = -1
                    drCobro("IDCobro") = AdminData.GetAutoNumeric
                    drCobro("ImpVencimiento") = Fianza * signo
                    drCobro("ImpVencimientoA") = FianzaA * signo
                    drCobro("ImpVencimientoB") = FianzaB * signo
                    drCobro("FechaVencimiento") = drTrabajo("FechaOrden")
                    drCobro("IDBancoPropio") = CCBanco
                    drCobro("IDCliente") = cliente.IDCliente
                    drCobro("Obra") = drTrabajo("IDObra")
                    drCobro("IDEjercicio") = strIDEjercicio
                    drCobro("CContable") = cliente.CCFianza
                    drCobro("Titulo") = cliente.DescCliente
                    drCobro("IDMoneda") = strMoneda
                    drCobro("CambioA") = InfoMoneda.CambioA
                    drCobro("CambioB") = InfoMoneda.CambioB
                    drCobro("IDFormaPago") = dtObra.Rows(0)("IDFormaPago")
                    drCobro("IDObra") = dtObra.Rows(0)("IDObra")
                    If DirEntrega > 0 Then
                        drCobro("IdDireccion") = DirEntrega
                    End If
                    If i = 0 Then
                        drCobro("IDTipoCobro") = Param.ContabilizacionFianza
                    End If
                    If i = 1 Then
                        drCobro("IDTipoCobro") = Param.CompensacionFianza
                    End If
                    dcobro.Rows.Add(drCobro)
                Next
                ' The collections are stored in the database before any posting. This is why
                ' ContabilizacionFianza must delete them when posting fails.
                BusinessHelper.UpdateTable(dcobro)
                Return dcobro
            End If
        End If
    End Function
End Class
