' Maintains work orders stored in tbMntoOT. New rows get default dates, state, priority and
' currency. Field edits go through column-keyed business rules that look up related tables, fill
' dependent columns and raise errors. Rows are checked before saving, and ordered task lists
' handle saving and deleting. Shared tasks build work orders in bulk from preventive plans or from
' a return delivery note, close and print them, and run three stored-procedure queries. Option
' Compare Text makes every string comparison here case-insensitive, including ColumnName tests and
' the "SO" state check in ImprimirOT.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Mnto.ProcesoOT
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

''' <summary>
''' Business helper for the work-order entity; each Register override calls the base registration
''' first and then appends its own tasks, so the added tasks always run after the inherited ones.
''' </summary>
Public Class MntoOT
    Inherits Engine.BE.BusinessHelper
    Implements Negocio.IControlOT

    ''' <summary>
    ''' Entity name handed to the base constructor; Filter, SelOnPrimaryKey, AddNew and Update on
    ''' instances of this class act on this table.
    ''' </summary>
    Private Const cnEntidad As String = "tbMntoOT"

    Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' Default values are set as a task of the add-new process, so they are applied to every
        ' row this helper creates through that process.
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignDefaultValues)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub AsignDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' IDOT comes from the engine's auto-numeric source; the human-readable NROT is filled by
        ' the next call from the default counter registered for entity name "MntoOT" and field
        ' NROT.
        data("IDOT") = AdminData.GetAutoNumeric()
        ' Esto se ha hecho para que funcione con un contador de OT por defecto, en lugar de ir a recuperarlo cada vez
        Dim CounterData As New Contador.DatosDefaultCounterValue(data, GetType(MntoOT).Name, "NROT", Nothing)
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, CounterData, services)


        ' Request and execution dates both start as today; the two time columns store Now as a
        ' short time string rather than a DateTime.
        data("FechaSolicitud") = Today.Date
        data("HoraSolicitud") = Now.ToShortTimeString
        data("FechaRealizacion") = Today.Date
        data("HoraRealizacion") = Now.ToShortTimeString
        data("Impresa") = False
        ' NumeroRevision is stored as the text "0", not a number.
        data("NumeroRevision") = CStr(0)
        data("FechaRevision") = Today.Date
        data("CosteParada") = 0
        ' Default currency is the one returned by Moneda.MonedaA, called with Nothing as its date
        ' argument; only its ID is kept.
        data("IDMoneda") = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing, services).ID
        ' State and priority defaults come from the application parameters, read through a fresh
        ' Parametro instance for each value.
        data("IDEstadoOT") = New Parametro().EstadoOT
        data("IDPrioridad") = New Parametro().PrioridadOT
        data("Facturable") = False
    End Sub

    ''' <summary>
    ''' Maps each watched column to its handler; IDActivo, IDCliente and IDObra share one handler,
    ''' which branches on data.ColumnName to tell which of them changed.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim br As New Cyrinex.Expertis.Engine.BE.BusinessRules

        br.Add("IDMoneda", AddressOf CambioMoneda)
        br.Add("IDTrabajo", AddressOf CambioTrabajo)
        br.Add("IDActivo", AddressOf CambioActivoClienteObra)
        br.Add("IDCliente", AddressOf CambioActivoClienteObra)
        br.Add("IDObra", AddressOf CambioActivoClienteObra)
        br.Add("IDPreventivo", AddressOf CambioPreventivo)
        br.Add("IDActivoComponente", AddressOf CambioActivoComp)
        br.Add("Facturable", AddressOf CambioFacturable)
        br.Add("CodigoParteExterno", AddressOf CambioCodigoParteExterno)
        br.Add("IDEstadoOT", AddressOf CambioEstadoOT)
        br.Add("FechaCierre", AddressOf CambioFechaCierre)
        br.Add("IDPuntoAveria", AddressOf CambioPuntoAveria)
        br.Add("CosteParada", AddressOf CambioCosteParada)
        Return br
    End Function

    <TaskAttribute()> _
    Public Shared Sub CambioMoneda(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Each rule first copies the incoming value into data.Current so that the lookups below
        ' see the new value rather than the old one.
        data.Current(data.ColumnName) = data.Value
        ' CambioA is reset before the lookup, so an empty currency or a currency with no rate
        ' leaves the exchange rate at 0 instead of the previous currency's rate.
        data.Current("CambioA") = 0
        If Length(data.Current("IDMoneda")) > 0 Then
            Dim DatosOT As MonedaInfo
            Dim FechaOT As Date = Today.Date
            ' The rate is taken at the request date; with FechaSolicitud empty it falls back to
            ' today, so the same currency can yield different rates on different request dates.
            If Length(data.Current("FechaSolicitud")) > 0 Then FechaOT = CDate(data.Current("FechaSolicitud"))
            Dim DatosMoneda As New Moneda.DatosObtenerMoneda
            DatosMoneda.IDMoneda = CStr(data.Current("IDMoneda"))
            DatosMoneda.Fecha = FechaOT
            DatosOT = ProcessServer.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, DatosMoneda, services)
            If Not DatosOT Is Nothing Then data.Current("CambioA") = DatosOT.CambioA
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub CambioTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        If Length(data.Current("IDTrabajo")) > 0 Then
            Dim Dt As DataTable
            Dim o As BusinessHelper
            o = CreateBusinessObject(AdminData.GetEntityInfo("ObraTrabajo"))
            ' Only the first matching ObraTrabajo row is used; if a job appears under several
            ' projects, the others are ignored.
            Dt = o.Filter(New FilterItem("IDTrabajo", FilterOperator.Equal, data.Current("IDTrabajo"), FilterType.Numeric))
            If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                If data.Current.ContainsKey("IDObra") Then
                    data.Current("IDObra") = Dt.Rows(0)("IDObra")
                End If
            Else
                ' A job id with no ObraTrabajo row is reported as nonexistent; IDTrabajo keeps the
                ' entered value.
                ApplicationService.GenerateError("El Trabajo introducido no existe.")
            End If
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub CambioActivoClienteObra(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        If data.ColumnName = "IDCliente" Then
            If Length(data.Current("IDCliente")) > 0 Then
                Dim DtCli As DataTable
                ' The customer is read by primary key; on success the stored key and its payment
                ' day, payment method and payment terms replace the row's values, each only if
                ' that column is present in Current.
                DtCli = (New Cliente).SelOnPrimaryKey(data.Current("IDCliente"))
                If Not DtCli Is Nothing AndAlso DtCli.Rows.Count > 0 Then
                    If data.Current.ContainsKey("IDCliente") Then data.Current("IDCliente") = DtCli.Rows(0)("IDCliente")
                    If data.Current.ContainsKey("IDDiaPago") Then data.Current("IDDiaPago") = DtCli.Rows(0)("IDDiaPago")
                    If data.Current.ContainsKey("IDFormaPago") Then data.Current("IDFormaPago") = DtCli.Rows(0)("IDFormaPago")
                    If data.Current.ContainsKey("IDCondicionPago") Then data.Current("IDCondicionPago") = DtCli.Rows(0)("IDCondicionPago")
                Else
                    ApplicationService.GenerateError("El Cliente introducido no existe.")
                End If
            End If
        ElseIf data.ColumnName = "IDActivo" Then
            'Validamos que el Preventivo sea correcto para el Activo
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ValidarPreventivoActivo, data, services)
            'Validamos que el Articulo sea un compontente del Activo
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ValidarActivoEstructura, data, services)
        End If

        ' This block runs whichever of the three columns changed, so editing the customer or
        ' project also reloads CosteParada from the asset.
        If data.Current.ContainsKey("IDActivo") AndAlso Length(data.Current("IDActivo")) > 0 Then
            Dim DtAct As DataTable
            DtAct = (New Activo).Filter(New FilterItem("IDActivo", FilterOperator.Equal, data.Current("IDActivo")))
            If Not DtAct Is Nothing AndAlso DtAct.Rows.Count > 0 Then
                If data.Current.ContainsKey("CosteParada") Then data.Current("CosteParada") = DtAct.Rows(0)("CosteParada")
                ' The deposit-note lookup runs only when the general parameters enable rental
                ' management; otherwise customer, project and job are never derived from the
                ' asset.
                If services.GetService(Of ParametroGeneral)().AplicacionGestionAlquiler Then
                    ' Caso de Aplicación de Gestión de Alquiler
                    Dim strTipoAlbaran As String
                    Dim DtContratos As DataTable
                    strTipoAlbaran = New Parametro().TipoAlbaranDeDeposito
                    'Obtenemos el Albarán de Depósito del Activo seleccionado
                    Dim Fil As New Filter
                    Fil.Add("IDTipoAlbaran", FilterOperator.Equal, strTipoAlbaran, FilterType.Text)
                    ' The asset id is matched against the Lote column of delivery notes whose type
                    ' equals the deposit delivery type parameter.
                    Fil.Add("Lote", FilterOperator.Equal, data.Current("IDActivo"), FilterType.Text)
                    ' Only the column that changed narrows the search. For example, changing
                    ' IDObra to 15 adds IDObra = 15 to the type and Lote conditions, while
                    ' changing IDActivo searches by type and Lote only.
                    Select Case data.ColumnName
                        Case "IDCliente"
                            If Length(data.Current("IDCliente")) > 0 Then Fil.Add("IDCliente", FilterOperator.Equal, data.Current("IDCliente"), FilterType.Text)
                        Case "IDObra"
                            If Length(data.Current("IDObra")) > 0 Then Fil.Add("IDObra", FilterOperator.Equal, data.Current("IDObra"), FilterType.Numeric)
                    End Select
                    ' The contract lookup needs IDObra, IDCliente and IDTrabajo all present in
                    ' Current; if any is missing, none of them is touched here.
                    If data.Current.ContainsKey("IDObra") AndAlso data.Current.ContainsKey("IDCliente") AndAlso data.Current.ContainsKey("IDTrabajo") Then
                        Dim EntidadSelect As String
                        Dim OrdenSelect As String
                        ' A customer or project change uses the view that also carries the
                        ' customer, sorted by FechaAlbaran so the first row is the earliest note;
                        ' an asset change uses the other view with no explicit sort.
                        If data.ColumnName = "IDCliente" OrElse data.ColumnName = "IDObra" Then
                            EntidadSelect = "vFrmMntoOTActivoObraCliente"
                            OrdenSelect = "FechaAlbaran"
                        Else
                            EntidadSelect = "vFrmMntoOTActivoObra"
                            OrdenSelect = Nothing
                        End If
                        DtContratos = (New DataEngine).Filter(EntidadSelect, Fil, Nothing, OrdenSelect, False, False)
                        If Not IsNothing(DtContratos) AndAlso DtContratos.Rows.Count > 0 Then
                            If data.Current.ContainsKey("IDObra") Then data.Current("IDObra") = DtContratos.Rows(0)("IDObra")
                            If data.Current.ContainsKey("IDCliente") Then data.Current("IDCliente") = DtContratos.Rows(0)("IDCliente")
                            If data.Current.ContainsKey("IDTrabajo") Then data.Current("IDTrabajo") = DtContratos.Rows(0)("IDTrabajo")
                        Else
                            ' With no matching note, project, customer and job are all cleared;
                            ' only a project change raises the error, while asset or customer
                            ' changes clear them silently.
                            If data.Current.ContainsKey("IDObra") Then data.Current("IDObra") = DBNull.Value
                            If data.Current.ContainsKey("IDCliente") Then data.Current("IDCliente") = DBNull.Value
                            If data.Current.ContainsKey("IDTrabajo") Then data.Current("IDTrabajo") = DBNull.Value
                            If data.ColumnName = "IDObra" Then ApplicationService.GenerateError("Esta máquina no ha estado nunca en esta obra, por lo que no se le puede imputar la OT a la misma.")
                        End If
                    End If
                End If
            End If
        End If
        'Viendo a la obra obtenemos la direccion y la poblacion y provincia
        If Length(data.Current("IDObra")) > 0 Then
            Dim obh As BusinessHelper
            obh = CreateBusinessObject(AdminData.GetEntityInfo("ObraCabecera"))
            Dim dot As DataTable = obh.Filter(New FilterItem("IDObra", FilterOperator.Equal, data.Current("IDObra"), FilterType.Numeric))
            If Not dot Is Nothing AndAlso dot.Rows.Count > 0 Then
                'SI es una nueva obra en manto OT. direccion, poblacion y provincia
                If data.Current.ContainsKey("IDCliente") Then data.Current("IDCliente") = dot.Rows(0)("IDCliente") & String.Empty
                If data.Current.ContainsKey("IDCondicionPago") Then data.Current("IDCondicionPago") = dot.Rows(0)("IDCondicionPago") & String.Empty
                If data.Current.ContainsKey("IDDiaPago") Then data.Current("IDDiaPago") = dot.Rows(0)("IDDiaPago") & String.Empty
                If data.Current.ContainsKey("IDFormaPago") Then data.Current("IDFormaPago") = dot.Rows(0)("IDFormaPago") & String.Empty


                ' The address comes from the vFrmDireccionObras view for the project; if the view
                ' has no row, the three address columns are set to DBNull rather than left stale.
                Dim doitn As DataTable = New DataEngine().Filter("vFrmDireccionObras", New FilterItem("IDObra", FilterOperator.Equal, data.Current("IDObra"), FilterType.Numeric), Nothing, Nothing, False, False)
                If Not doitn Is Nothing AndAlso doitn.Rows.Count > 0 Then
                    If data.Current.ContainsKey("Direccion") Then data.Current("Direccion") = doitn.Rows(0)("Direccion")
                    If data.Current.ContainsKey("Poblacion") Then data.Current("Poblacion") = doitn.Rows(0)("Poblacion")
                    If data.Current.ContainsKey("Provincia") Then data.Current("Provincia") = doitn.Rows(0)("Provincia")
                Else
                    If data.Current.ContainsKey("Direccion") Then data.Current("Direccion") = DBNull.Value
                    If data.Current.ContainsKey("Poblacion") Then data.Current("Poblacion") = DBNull.Value
                    If data.Current.ContainsKey("Provincia") Then data.Current("Provincia") = DBNull.Value
                End If
            Else
                ' A project id that is not in ObraCabecera raises an error and leaves the address
                ' columns untouched.
                ApplicationService.GenerateError("La Obra introducida no existe.")
            End If
        Else
            If data.Current.ContainsKey("Direccion") Then data.Current("Direccion") = DBNull.Value
            If data.Current.ContainsKey("Poblacion") Then data.Current("Poblacion") = DBNull.Value
            If data.Current.ContainsKey("Provincia") Then data.Current("Provincia") = DBNull.Value
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub CambioPreventivo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        ' Changing the preventive reuses the same validation the asset rule runs, which also fills
        ' the preventive and route descriptions and the route order and coefficient.
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ValidarPreventivoActivo, data, services)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub CambioActivoComp(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        ' A component change checks the asset/component pair in ActivoEstructura; the check is
        ' skipped when either id is empty.
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ValidarActivoEstructura, data, services)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub CambioFacturable(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        ' Only turning Facturable on is checked; turning it off never raises an error.
        ' ValidarDatos repeats the same check at save time.
        If data.Current.ContainsKey("Facturable") AndAlso Nz(data.Current("Facturable"), False) Then
            ' The customer is required only if the IDCliente column is present in Current; without
            ' that column the flag is accepted.
            If data.Current.ContainsKey("IDCliente") AndAlso Length(data.Current("IDCliente")) = 0 Then
                ApplicationService.GenerateError("No se puede marcar la Orden de Trabajo como Facturable. Debe rellenar el Cliente para poder realizar el cambio.")
            End If
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub CambioCodigoParteExterno(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' OTdeCampo follows whether an external report code exists; for example "P-12" sets it to
        ' True and an empty value sets it to False.
        If data.Current.ContainsKey("OTdeCampo") Then data.Current("OTdeCampo") = Length(data.Value) > 0
    End Sub

    <TaskAttribute()> _
    Public Shared Sub CambioEstadoOT(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        If Length(data.Current("IDEstadoOT")) > 0 Then
            Dim Dt As DataTable
            Dt = (New MntoOTEstado).Filter(New FilterItem("IDEstadoOT", FilterOperator.Equal, data.Current("IDEstadoOT")))
            ' A state code not found in MntoOTEstado leaves FechaCierre unchanged; only an empty
            ' state raises an error.
            If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                If Nz(Dt.Rows(0).Item("Cierre"), False) Then
                    data.Current("FechaCierre") = Today.Date
                Else
                    data.Current("FechaCierre") = DBNull.Value
                End If
            End If
        Else
            ApplicationService.GenerateError("Debe indicar un Estado para la OT.")
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub CambioFechaCierre(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        If Length(data.Current("IDEstadoOT")) > 0 Then
            Dim Dt As DataTable
            Dt = (New MntoOTEstado).SelOnPrimaryKey(data.Current("IDEstadoOT"))
            If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                If Not Nz(Dt.Rows(0).Item("Cierre"), False) Then
                    Dt.Rows.Clear()
                    ' The first MntoOTEstado row with Cierre True is used; if several states close
                    ' an order, which one wins depends on the order the Filter returns them.
                    Dt = (New MntoOTEstado).Filter(New BooleanFilterItem("Cierre", True))
                    If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                        data.Current("IDEstadoOT") = Dt.Rows(0)("IDEstadoOT")
                    End If
                End If
            End If
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub CambioPuntoAveria(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        'Valida que el Punto de Averia introducido pertenezca a el activo
        If data.Current.ContainsKey("IDPuntoAveria") AndAlso Length(data.Current("IDPuntoAveria")) > 0 Then
            Dim DtActPAver As DataTable
            Dim Fil As Filter
            Dim Fil2 As Filter

            Dim strActivo As String
            If Length(data.Current("IDActivo")) > 0 Then
                strActivo = data.Current("IDActivo")
            ElseIf Length(data.Current("IDActivoComponente")) > 0 Then
                strActivo = data.Current("IDActivoComponente")
            End If

            Fil = New Filter
            Fil.Add(New StringFilterItem("IDActivo", strActivo))
            Fil2 = New Filter
            Fil2.Add(New StringFilterItem("IDPuntoAveria", data.Current("IDPuntoAveria")))
            ' All failure points of the asset are fetched through
            ' MntoPuntoAveria.ObtenerPuntosAveriaDelActivo; the entered point is then searched for
            ' in memory.
            DtActPAver = ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf MntoPuntoAveria.ObtenerPuntosAveriaDelActivo, Fil, services)

            ' If the asset has no failure points at all, no error is raised and any point is
            ' accepted.
            If Not DtActPAver Is Nothing AndAlso DtActPAver.Rows.Count > 0 Then
                ' Fil2 is turned into an ADO row-filter expression and applied through a DataView
                ' over current rows; an empty view means the point is not in the asset's list.
                Dim dv As New DataView(DtActPAver, Fil2.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                If dv Is Nothing OrElse dv.Count = 0 Then
                    ApplicationService.GenerateError("El Punto Avería introducido no pertenece al Activo indicado.")
                End If
            End If
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub CambioCosteParada(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value


        If Length(data.Current("CambioA")) > 0 AndAlso Length(data.Current("CosteParada")) > 0 Then
            ' The product is passed to xRound with NDecimalesImporte of the currency from
            ' Moneda.MonedaA; for example, a cost of 250 at a rate of 0.85 gives 212.5 before that
            ' rounding.
            data.Current("CosteParadaA") = xRound(data.Current("CosteParada") * data.Current("CambioA"), ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing, services).NDecimalesImporte)
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarPreventivoActivo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        'Validacion del Preventivo
        If data.Current.ContainsKey("IDPreventivo") AndAlso Length(data.Current("IDPreventivo")) > 0 Then
            Dim DtPrev As DataTable
            Dim DtTipo As DataTable
            Dim DtPAct As DataTable
            Dim fil As Filter

            DtPrev = (New PreventivoCabecera).Filter(New FilterItem("IDPreventivo", FilterOperator.Equal, data.Current("IDPreventivo"), FilterType.Text))
            If Not DtPrev Is Nothing AndAlso DtPrev.Rows.Count > 0 Then
                If data.Current.ContainsKey("DescPreventivo") Then data.Current("DescPreventivo") = DtPrev.Rows(0)("DescPreventivo")
                If data.Current.ContainsKey("IDRutaOT") Then
                    ' The route comes from the preventive header; its description is looked up in
                    ' MntoOTRuta, and an empty route clears DescRutaOT.
                    data.Current("IDRutaOT") = DtPrev.Rows(0)("IDRutaOT")
                    If Length(data.Current("IDRutaOT")) > 0 Then
                        DtTipo = New MntoOTRuta().Filter(New StringFilterItem("IDRutaOT", data.Current("IDRutaOT")))
                        If Not IsNothing(DtTipo) AndAlso DtTipo.Rows.Count > 0 Then
                            data.Current("DescRutaOT") = DtTipo.Rows(0)("DescRutaOT")
                        End If
                    Else
                        data.Current("DescRutaOT") = DBNull.Value
                    End If
                End If
            Else
                ' The asset check below still runs after this error, so a missing preventive and a
                ' missing link can both be reported.
                ApplicationService.GenerateError("El Preventivo no existe.")
            End If

            'Validacion del Activo-Preventivo
            If data.Current.ContainsKey("IDActivo") AndAlso Length(data.Current("IDActivo")) > 0 Then
                fil = New Filter
                fil.Add("IDActivo", FilterOperator.Equal, data.Current("IDActivo"), FilterType.Text)
                fil.Add("IDPreventivo", FilterOperator.Equal, data.Current("IDPreventivo"), FilterType.Text)

                ' PreventivoActivo must hold a row for the asset and preventive pair; OrdenRuta
                ' and Coeficiente are taken from its first row.
                DtPAct = (New PreventivoActivo).Filter(fil)
                If Not DtPAct Is Nothing AndAlso DtPAct.Rows.Count > 0 Then
                    If data.Current.ContainsKey("OrdenRuta") Then data.Current("OrdenRuta") = DtPAct.Rows(0)("OrdenRuta")
                    If data.Current.ContainsKey("Coeficiente") Then data.Current("Coeficiente") = DtPAct.Rows(0)("Coeficiente")
                Else
                    ApplicationService.GenerateError("El Activo no está asociado a este Preventivo.")
                End If
            Else
                ' A preventive without an asset is reported as a missing asset rather than being
                ' accepted.
                ApplicationService.GenerateError("Debe introducir un valor para el campo Activo.")
            End If
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarActivoEstructura(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        'Validamos que solo vayan Activos Hijos
        If data.Current.ContainsKey("IDActivo") AndAlso Length(data.Current("IDActivo")) > 0 AndAlso _
            data.Current.ContainsKey("IDActivoComponente") AndAlso Length(data.Current("IDActivoComponente")) > 0 Then

            Dim DtAsociacion As DataTable
            Dim fil As New Filter
            fil.Add("IDActivo", FilterOperator.Equal, data.Current("IDActivo"), FilterType.Text)
            fil.Add("IDActivoComponente", FilterOperator.Equal, data.Current("IDActivoComponente"), FilterType.Text)
            ' The component must appear together with the asset in one ActivoEstructura row; any
            ' such row is enough.
            DtAsociacion = (New ActivoEstructura).Filter(fil)
            If DtAsociacion Is Nothing OrElse DtAsociacion.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Activo Componente introducido no existe para este Activo.")
            End If
        End If
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Row-level checks are added after the base validation tasks and run on the whole DataRow,
        ' regardless of which fields were edited.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDActivo")) = 0 Then ApplicationService.GenerateError("El Activo es Obligatorio.")
        If Length(data("IDTipoOT")) = 0 Then ApplicationService.GenerateError("El Tipo de OT es Obligatorio.")
        If CBool(data("Facturable")) AndAlso (Length(data("IDCliente")) = 0) Then ApplicationService.GenerateError("No se puede marcar la Orden de Trabajo como Facturable. Debe rellenar el Cliente para poder realizar el cambio.")
    End Sub

    ''' <summary>
    ''' The order of these tasks matters. CrearDocumento turns the update package into a DocumentoOT
    ''' that every later task receives. The transaction starts before keys and counter numbers are
    ''' assigned, and Comunes.UpdateDocument writes the document only after that. Material,
    ''' contractor, line-control and stock tasks run only after the document is written and marked
    ''' as updated.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of UpdatePackage, DocumentoOT)(AddressOf CrearDocumento)
        updateProcess.AddTask(Of DocumentoOT)(AddressOf Comunes.BeginTransaction)
        updateProcess.AddTask(Of DocumentoOT)(AddressOf AsignarClavesPrimarias)
        updateProcess.AddTask(Of DocumentoOT)(AddressOf AsignarContador)
        updateProcess.AddTask(Of DocumentoOT)(AddressOf AsignarMedidaContador)
        updateProcess.AddTask(Of DocumentoOT)(AddressOf ActualizarPreventivoActivo)
        updateProcess.AddTask(Of DocumentoOT)(AddressOf AsignarValoresGenerales)
        updateProcess.AddTask(Of DocumentoOT)(AddressOf Comunes.UpdateDocument)
        updateProcess.AddTask(Of DocumentoOT)(AddressOf Comunes.MarcarComoActualizado)
        updateProcess.AddTask(Of DocumentoOT)(AddressOf GenerarMateriales)
        updateProcess.AddTask(Of DocumentoOT)(AddressOf GenerarContratas)
        updateProcess.AddTask(Of DocumentoOT)(AddressOf ProcesosOTControlLinea)
        updateProcess.AddTask(Of DocumentoOT)(AddressOf DetalleActualizacionStocks)

    End Sub

    ''' <summary>
    ''' Deletion is bracketed by two preventive tasks: the last-intervention data tied to this order
    ''' is removed before the row is deleted, and the update task for the same preventive and asset
    ''' runs after the row is gone.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf EliminarUltimaIntervencion)
        deleteProcess.AddTask(Of DataRow)(AddressOf Comunes.DeleteEntityRow)
        deleteProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoEliminado)
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarUltimaIntervencion)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub EliminarUltimaIntervencion(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The lower-case "idpreventivo" still finds the IDPreventivo column, because DataRow
        ' lookup by name falls back to a case-insensitive match.
        If Length(data("idpreventivo")) > 0 AndAlso Length(data("IDActivo")) > 0 Then
            Dim dta As New PreventivoActivo
            Dim Dt As DataTable
            Dim DtParam As New DatosEliminarFechaUltInter
            DtParam.IDOT = data("IDOT")
            DtParam.NROT = data("NROT")
            DtParam.IDPreventivo = data("IDPreventivo")
            DtParam.IDActivo = data("IDActivo")
            Dt = ProcessServer.ExecuteTask(Of DatosEliminarFechaUltInter, DataTable)(AddressOf EliminarFechaUltIntervencion, DtParam, services)
            ' The table returned by EliminarFechaUltIntervencion is saved through
            ' PreventivoActivo; a Nothing result means nothing is saved.
            If Not Dt Is Nothing Then dta.Update(Dt)
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ActualizarUltimaIntervencion(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Receives only the preventive and the asset, since the order row has already been deleted
        ' when this task runs.
        If Length(data("idpreventivo")) > 0 AndAlso Length(data("IDActivo")) > 0 Then
            Dim dta As New PreventivoActivo
            Dim Dt As DataTable
            Dim DtParam As New DatosActFechaUltInter
            DtParam.IDPreventivo = data("IDPreventivo")
            DtParam.IDActivo = data("IDActivo")
            Dt = ProcessServer.ExecuteTask(Of DatosActFechaUltInter, DataTable)(AddressOf ActualizarFechaUltIntervencion, DtParam, services)
            If Not Dt Is Nothing Then dta.Update(Dt)
        End If
    End Sub

    ' Clase de Parámetros para la función:
    ' MntoOT.OTsCabeceraDesdeRetornos
    <Serializable()> _
    Public Class DatosOTSCabDesdeRetornos
        Public IDCliente As String
        Public IDObra As Integer
        Public IDActivo As String
        Public FechaSolicitada As DateTime
        Public HoraSolicitada As DateTime
        Public IDTrabajo As Integer
        Public IDEstadoOT As String
        Public IDTipoOT As String
        Public IDMoneda As String
        Public CambioA As Double
        Public CambioB As Double
        Public IDFormaPago As String
        Public IDCondicionPago As String
        Public IDDiaPago As String
        Public IDAlbaranRetorno As Integer
        Public IDLineaAlbaranRetorno As Integer
        Public Sub New()

        End Sub

        Public Sub New(ByVal IDCliente As String)
            Me.IDCliente = IDCliente
        End Sub

    End Class

    ''' <summary>
    ''' Builds and saves one work order from the first row of DtOT, resolving currency, exchange
    ''' rates and payment terms from the project, then the customer, then the defaults; an empty or
    ''' Nothing table does nothing.
    ''' </summary>
    Public Sub GenerarNuevaOTDEsdeRetornos(ByVal DtOT As DataTable, ByVal services As ServiceProvider)
        Dim h As New Parametro
        Dim DtPar As DataTable
        Dim IDEstadoOT, IDMonedaPred, strHora As String
        Dim IDTipoOT As String
        Dim LngCambioA, LngCambioB As Double
        'Parámetros

        IDEstadoOT = h.EstadoOT
        IDMonedaPred = h.MonedaPred
        strHora = h.HoraPred

        ' The work-order type is the first MntoOTTipo row with Tipo 0; if none exists, IDTipoOT
        ' stays Nothing.
        DtPar = (New MntoOTTipo).Filter(New FilterItem("Tipo", FilterOperator.Equal, 0, FilterType.Numeric))

        If Not DtPar Is Nothing AndAlso DtPar.Rows.Count > 0 Then
            'Coje solo el primer tipo de ot (que es el predeterminado)
            IDTipoOT = DtPar.Rows(0)("IDTipoOT")
        End If

        If Not DtOT Is Nothing AndAlso DtOT.Rows.Count > 0 Then
            Dim dr As DataRow
            dr = DtOT.Rows(0)
            Dim DtBusq As DataTable
            Dim IDMonedaCliente As String
            Dim IDFormaPagoCliente As String
            Dim IDCondicionPagoCliente As String
            Dim IDDiaPagoCliente As String
            Dim IDMoneda As String
            Dim IDFormaPago As String
            Dim IDCondicionPago As String
            Dim IDDiaPago As String
            ' Customer values are kept in separate variables so they are used only where the
            ' project provides none.
            If Length(dr("IDCliente")) > 0 Then
                DtBusq = (New Cliente).SelOnPrimaryKey(dr("IDCliente"))
                If Not DtBusq Is Nothing AndAlso DtBusq.Rows.Count > 0 Then
                    IDMonedaCliente = DtBusq.Rows(0)("IDMoneda") & String.Empty
                    IDFormaPagoCliente = DtBusq.Rows(0)("IDFormaPago") & String.Empty
                    IDCondicionPagoCliente = DtBusq.Rows(0)("IDCondicionPago") & String.Empty
                    IDDiaPagoCliente = DtBusq.Rows(0)("IDDiaPago") & String.Empty
                End If
            End If
            ' A project id of 0 is treated the same as an empty one.
            If Length(dr("IDObra")) > 0 AndAlso dr("IDObra") <> 0 Then
                Dim obh As BusinessHelper = CreateBusinessObject("ObraCabecera")
                Dim dot As DataTable = obh.SelOnPrimaryKey(dr("IDObra"))
                If Not dot Is Nothing AndAlso dot.Rows.Count > 0 Then
                    IDMoneda = dot.Rows(0)("IDMoneda") & String.Empty
                    IDFormaPago = dot.Rows(0)("IDFormaPago") & String.Empty
                    IDCondicionPago = dot.Rows(0)("IDCondicionPago") & String.Empty
                    IDDiaPago = dot.Rows(0)("IDDiaPago") & String.Empty
                End If
            End If

            'Si el cliente u obra ha cambiado su moneda por defecto los incorporamos
            If Length(IDMoneda) = 0 AndAlso Length(IDMonedaCliente) > 0 Then
                IDMoneda = IDMonedaCliente
            ElseIf Length(IDMoneda) = 0 AndAlso Length(IDMonedaCliente) = 0 Then
                IDMoneda = IDMonedaPred
            End If

            ' Payment method, terms and day each fall back to the customer's value separately, so
            ' the project can supply some and the customer the rest.
            If Length(IDFormaPago) = 0 Then IDFormaPago = IDFormaPagoCliente
            If Length(IDCondicionPago) = 0 Then IDCondicionPago = IDCondicionPagoCliente
            If Length(IDDiaPago) = 0 Then IDDiaPago = IDDiaPagoCliente


            Dim DtMoneda As MonedaInfo
            Dim DatosMoneda As New Moneda.DatosObtenerMoneda
            DatosMoneda.IDMoneda = IDMoneda
            ' Rates are taken at the row's request date, or today when it is null; if no currency
            ' info is returned, both rates stay 0.
            DatosMoneda.Fecha = Nz(dr("FechaSolicitud"), Today.Date)
            DtMoneda = ProcessServer.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, DatosMoneda, services)
            If Not DtMoneda Is Nothing Then
                LngCambioA = Nz(DtMoneda.CambioA, 0)
                LngCambioB = Nz(DtMoneda.CambioB, 0)
            End If

            Dim Obj As New DatosOTSCabDesdeRetornos
            Obj.IDCliente = dr("IDCliente") & String.Empty
            Obj.IDObra = Nz(dr("IDObra"), 0)
            Obj.IDActivo = dr("IDActivo") & String.Empty
            Obj.FechaSolicitada = Nz(dr("FechaSolicitud"), Today.Date)
            Obj.HoraSolicitada = Nz(dr("HoraSolicitud"), Now)
            Obj.IDTrabajo = Nz(dr("IDTrabajo"), 0)
            Obj.IDEstadoOT = IDEstadoOT
            Obj.IDTipoOT = IDTipoOT
            Obj.IDMoneda = IDMoneda
            Obj.CambioA = LngCambioA
            Obj.CambioB = LngCambioB
            Obj.IDFormaPago = IDFormaPago
            Obj.IDCondicionPago = IDCondicionPago
            Obj.IDDiaPago = IDDiaPago
            Obj.IDAlbaranRetorno = Nz(dr("IDAlbaranRetorno"), 0)
            Obj.IDLineaAlbaranRetorno = Nz(dr("IDLineaAlbaranRetorno"), 0)
            ' The header is built by the shared task and then saved through this instance's
            ' Update, outside the update task list registered above.
            Dim dt As DataTable = ProcessServer.ExecuteTask(Of DatosOTSCabDesdeRetornos, DataTable)(AddressOf OTsCabeceraDesdeRetornos, Obj, services)
            Update(dt)
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Function OTsCabeceraDesdeRetornos(ByVal data As DatosOTSCabDesdeRetornos, _
                                                    ByVal services As ServiceProvider) As DataTable


        'Esta tarea se deberia generar en lugar del del cliente: MntoAveria
        Dim h As New MntoOT
        Dim dt As DataTable

        dt = h.AddNewForm

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

            dt.Rows(0)("DescOT") = "REVISION DE RETORNO DE LA MAQUINA"
            dt.Rows(0)("IDEstadoOT") = data.IDEstadoOT
            dt.Rows(0)("FechaSolicitud") = data.FechaSolicitada
            dt.Rows(0)("HoraSolicitud") = data.HoraSolicitada
            dt.Rows(0)("IDActivo") = data.IDActivo


            Dim actH As New Activo
            Dim actDt As DataTable

            ' CosteParada is copied from the asset when the asset exists; an unknown asset keeps
            ' the row's default stop cost.
            actDt = actH.SelOnPrimaryKey(data.IDActivo)

            If Not actDt Is Nothing AndAlso actDt.Rows.Count > 0 Then
                dt.Rows(0)("CosteParada") = actDt.Rows(0)("CosteParada")
            End If

            dt.Rows(0)("IDTipoOT") = data.IDTipoOT
            dt.Rows(0)("IDPrioridad") = 3
            dt.Rows(0)("IDMoneda") = data.IDMoneda
            dt.Rows(0)("CambioA") = data.CambioA
            dt.Rows(0)("CambioB") = data.CambioB
            dt.Rows(0)("IDCliente") = data.IDCliente
            ' A project or job id of 0 is not written, leaving the column as AddNewForm produced
            ' it.
            If data.IDObra > 0 Then dt.Rows(0)("IDObra") = data.IDObra
            If data.IDTrabajo > 0 Then dt.Rows(0)("IDTrabajo") = data.IDTrabajo
            If Length(data.IDFormaPago) > 0 Then dt.Rows(0)("IDFormaPago") = data.IDFormaPago
            If Length(data.IDCondicionPago) > 0 Then dt.Rows(0)("IDCondicionPago") = data.IDCondicionPago
            If Length(data.IDDiaPago) > 0 Then dt.Rows(0)("IDDiaPago") = data.IDDiaPago
            If data.IDAlbaranRetorno > 0 Then dt.Rows(0)("IDAlbaranRetorno") = data.IDAlbaranRetorno
            If data.IDLineaAlbaranRetorno > 0 Then dt.Rows(0)("IDLineaAlbaranRetorno") = data.IDLineaAlbaranRetorno


        End If
        Return dt
    End Function

    ' Clase de Parámetros para la función:
    ' MntoOT.GenerarNuevaOT
    <Serializable()> _
    Public Class DatosGenerarNuevaOT
        Public Dt As DataTable
        Public IDContador As String
        Public IDObra As Integer
        Public IDTrabajo As Integer
        Public IDCliente As String
        Public Facturable As Boolean
    End Class

    <TaskAttribute()> _
    Public Shared Function GenerarNuevaOT(ByVal data As DatosGenerarNuevaOT, _
                                          ByVal services As ServiceProvider) As NuevaOTUpdateInfo
        If Not data.Dt Is Nothing Then
            Dim h As New Parametro
            Dim hMo As New MntoOT
            Dim IDEstadoOT, IDMoneda, strHora As String
            Dim IDTipoOT As String
            Dim LngCambioA, LngCambioB As Double
            Dim dtAPrev As DataTable
            Dim dtCounter As DataTable
            'Parámetros

            IDEstadoOT = h.EstadoOT
            IDMoneda = h.MonedaPred
            strHora = h.HoraPred
            'Obtenemos el Cambio 
            Dim DatosMoneda As New Moneda.DatosObtenerMoneda
            DatosMoneda.IDMoneda = IDMoneda
            ' One exchange rate is fetched with the default currency at the first row's request
            ' date and shared by every generated order.
            DatosMoneda.Fecha = data.Dt.Rows(0)("FechaSolicitud")

            Dim DtMoneda As MonedaInfo = ProcessServer.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, DatosMoneda, services)
            LngCambioA = DtMoneda.CambioA
            LngCambioB = DtMoneda.CambioB
            Dim Dt As DataTable
            Dim dta2 As New MntoOTTipo
            ' The type is the first MntoOTTipo row of kind PREVENTIVAS.
            Dt = dta2.Filter(New FilterItem("Tipo", FilterOperator.Equal, enumtoTipoOT.PREVENTIVAS))

            If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                'Coje solo el primer tipo de ot (que es el predeterminado)
                IDTipoOT = Dt.Rows(0)("IDTipoOT")
            End If

            'Para leer los preventivos sobre los que se han generado las OT
            'Formo un strIn para obtener los preventivos de los datos generados
            'en lugar de contenidos en el datatable
            Dim inPreventivos(data.Dt.Rows.Count - 1)
            Dim i As Integer = 0
            Dim dr As DataRow
            For Each dr In data.Dt.Select()
                inPreventivos(i) = dr("IDOTPreventivo")
                i += 1
            Next
            Dim DtAct As DataTable
            Dim MntoOTGenPrev As New MntoOTGeneraPreventivo
            DtAct = MntoOTGenPrev.Filter(New InListFilterItem("IDOTPreventivo", inPreventivos, FilterType.Numeric))
            Dim dtOTM As DataTable
            Dim dtOTMC As DataTable
            Dim dtCtronOT As DataTable
            Dim LinMant As New MntoOTPrevLinea
            ' The material and contractor accumulators are both created by MntoOTPrevLinea.AddNew,
            ' so they share that schema.
            dtOTM = LinMant.AddNew
            dtOTMC = LinMant.AddNew

            dtCtronOT = LinMant.AddNew
            Dim dtOT As DataTable
            ' Each new order row is added to this one table, which is saved once after the loop.
            dtOT = hMo.AddNew
            For Each dr In data.Dt.Select
                Dim strIn As String
                ' A number is drawn from the chosen counter for every order and passed as IDNOT,
                ' so OTsCabecera uses it as NROT instead of drawing its own.
                strIn = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data.IDContador, services)
                'Generamos la OT
                'Defaults de la OT
                Dim Aux As New DatosOTSCabecera
                If data.IDObra <> 0 Then Aux.IDObra = data.IDObra
                If data.IDTrabajo <> 0 Then Aux.IDTrabajo = data.IDTrabajo
                If Length(data.IDCliente) > 0 Then Aux.IDCliente = data.IDCliente
                Aux.Facturable = data.Facturable

                Aux.IDPreventivo = dr("IDPreventivo")
                Aux.IDActivo = dr("IDActivo")
                Aux.IDContador = data.IDContador
                Aux.FechaSolicitada = dr("FechaSolicitud")
                Aux.FechaRealizacion = dr("FechaRealizacion")
                Aux.IDEstadoOT = IDEstadoOT
                Aux.IDTipoOT = IDTipoOT
                Aux.IDMoneda = IDMoneda
                Aux.CambioA = LngCambioA
                Aux.CambioB = LngCambioB
                Aux.IDPrioridad = dr("IDPrioridad")
                Aux.IDNOT = strIn
                Aux.MedidaContador = dr("MedidaActual") & String.Empty
                Aux.DtOT = dtOT
                ' OTsCabecera replaces Aux.DtCounter only when it draws a counter value itself;
                ' otherwise the field still points to the accumulated table.
                Aux.DtCounter = dtCounter
                Aux.DescPreventivo = dr("DescPreventivo")
                Dim drOT As DataRow = ProcessServer.ExecuteTask(Of DatosOTSCabecera, DataRow)(AddressOf OTsCabecera, Aux, services)
                dtOT.Rows.Add(drOT)

                ' A counter table different from the accumulator is merged into it, and the first
                ' one found supplies the schema through Clone.
                If Not Aux.DtCounter Is Nothing AndAlso Not Aux.DtCounter Is dtCounter Then
                    If dtCounter Is Nothing Then dtCounter = Aux.DtCounter.Clone
                    Dim rwCounter As DataRow
                    For Each rwCounter In Aux.DtCounter.Select
                        dtCounter.ImportRow(rwCounter)
                    Next
                End If

                Dim datosmaterial As New ProcesoOT.DatosGeneraMatPrevOT
                datosmaterial.IDOT = drOT("IDOT")
                datosmaterial.IDPreventivo = dr("IDPreventivo")
                datosmaterial.IDActivo = dr("IDActivo")
                datosmaterial.IDMoneda = IDMoneda
                ' Each order gets a fresh empty table for its materials, so the rows generated for
                ' one order can be copied into the shared accumulator.
                datosmaterial.DtOTM = LinMant.AddNew
                'Generamos el material previsto en base al preventivo
                ProcessServer.ExecuteTask(Of ProcesoOT.DatosGeneraMatPrevOT)(AddressOf ProcesoOT.GeneraMaterialesPrevistosOT, datosmaterial, services)
                For Each drTmp As DataRow In datosmaterial.DtOTM.Select
                    ' ImportRow keeps each row's state, so rows added by the generator stay Added
                    ' and are inserted when dtOTM is saved.
                    dtOTM.ImportRow(drTmp)
                Next

                Dim Tempos As New ProcesoOT.DatosGenerarContPrevOT
                Tempos.IDOT = drOT("IDOT")
                Tempos.IDPreventivo = dr("IDPreventivo")
                Tempos.IDHora = strHora
                Tempos.DtOTMC = LinMant.AddNew
                Tempos.IDActivo = dr("IDActivo")
                'Generamos la contrata en base al preventivo
                ProcessServer.ExecuteTask(Of ProcesoOT.DatosGenerarContPrevOT)(AddressOf ProcesoOT.GeneraContrataPrevistosOT, Tempos, services)
                For Each drTmp As DataRow In Tempos.DtOTMC.Select
                    dtOTMC.ImportRow(drTmp)
                Next

                'Y para terminar, actualizamos el OTPreventivo con la OT generada
                Dim datospreventivo As New DatosActuaOTGenPrev
                ' The same DtAct table is passed on every iteration and changed in place; the
                ' returned table is that same instance, so dtAPrev ends up holding every marked
                ' row.
                datospreventivo.Dt = DtAct
                datospreventivo.IDOTPreventivo = dr("IDOTPreventivo")

                datospreventivo.IDOT = drOT("IDOT")
                datospreventivo.StrIN = strIn
                dtAPrev = ProcessServer.ExecuteTask(Of DatosActuaOTGenPrev, DataTable)(AddressOf ActualizarOTGeneraPreventivo, datospreventivo, services)
            Next
            ' All tables are saved only after the loop: orders first, then materials, contractors,
            ' counter rows and the generation rows.
            BusinessHelper.UpdateTable(dtOT)
            BusinessHelper.UpdateTable(dtOTM)
            BusinessHelper.UpdateTable(dtOTMC)
            Dim dta5 As New Contador
            dta5.Update(dtCounter)
            MntoOTGenPrev.Update(dtAPrev)
            'PROCESO DE DOCUMENTO
            Dim drdoc As DataRow
            ' The line-control process runs on a DocumentoOT built from each new IDOT, after the
            ' orders are saved.
            For Each drdoc In dtOT.Select
                Dim doc As DocumentoOT = New DocumentoOT(drdoc("IDOT"))
                ProcessServer.ExecuteTask(Of DocumentoOT)(AddressOf ProcesoOT.ProcesosOTControlLinea, doc, services)
            Next
            Dim dr1 As DataRow
            Dim resultado As New NuevaOTUpdateInfo
            resultado.IDOT = New String() {}
            resultado.OTsGeneradas = New String() {}
            For Each dr1 In dtOT.Select
                ' Each ReDim Preserve grows the array by one. Starting from an empty array, UBound
                ' is -1, so the first pass gives an upper bound of 0 and writes index 0.
                ReDim Preserve resultado.IDOT(UBound(resultado.IDOT) + 1)
                resultado.IDOT(UBound(resultado.IDOT)) = dr1("IDOT")
                ReDim Preserve resultado.OTsGeneradas(UBound(resultado.OTsGeneradas) + 1)
                resultado.OTsGeneradas(UBound(resultado.OTsGeneradas)) = dr1("NROT")
            Next
            Return resultado
        Else

        End If
    End Function

    ''' <summary>
    ''' Input to OTsCabecera. DtOT supplies the schema for the new row, IDNOT is the order number to
    ''' use (empty means draw one), and DtCounter receives the counter table when a number is drawn.
    ''' </summary>
    <Serializable()> _
    Public Class DatosOTSCabecera
        Public IDPreventivo As String
        Public DescPreventivo As String
        Public IDActivo As String
        Public IDContador As String
        Public FechaSolicitada As DateTime
        Public FechaRealizacion As DateTime
        Public IDEstadoOT As String
        Public IDTipoOT As String
        Public IDMoneda As String
        Public CambioA As Double
        Public CambioB As Double
        Public IDPrioridad As Integer
        Public IDNOT As String
        Public DtCounter As DataTable
        Public DtOT As DataTable
        Public MedidaContador As String
        Public IDObra As Integer
        Public IDTrabajo As Integer
        Public IDCliente As String
        Public Facturable As Boolean
    End Class

    <TaskAttribute()> _
    Public Shared Function OTsCabecera(ByVal data As DatosOTSCabecera, _
                                       ByVal services As ServiceProvider) As DataRow
        'Esta tarea se deberia generar en lugar del del cliente: MntoAveria
        Dim dr As DataRow = data.DtOT.NewRow
        Dim NumOT As Contador.CounterTx
        dr("IDOT") = AdminData.GetAutoNumeric
        ' When no number is supplied, Contador.CounterValueTx supplies both the value and the
        ' counter table. The table is stored back into the same DatosOTSCabecera instance, which
        ' is how the caller's Aux sees it.
        If data.IDNOT = String.Empty Then
            NumOT = ProcessServer.ExecuteTask(Of String, Contador.CounterTx)(AddressOf Contador.CounterValueTx, data.IDContador, services)
            dr("NROT") = NumOT.strCounterValue
            data.DtCounter = NumOT.DtCounter
        Else
            dr("NROT") = data.IDNOT
        End If

        dr("IDContador") = data.IDContador
        dr("DescOT") = data.DescPreventivo
        dr("IDEstadoOT") = data.IDEstadoOT
        dr("FechaSolicitud") = data.FechaSolicitada
        dr("FechaRealizacion") = data.FechaRealizacion

        dr("IDActivo") = data.IDActivo

        Dim dtBus As DataTable
        Dim actH As New Activo
        dtBus = actH.SelOnPrimaryKey(data.IDActivo)
        If Not dtBus Is Nothing AndAlso dtBus.Rows.Count > 0 Then
            dr("CosteParada") = dtBus.Rows(0)("CosteParada")
        End If
        'Solo necesitamos el coste de parada
        dr("IDTipoOT") = data.IDTipoOT
        dr("IDPreventivo") = data.IDPreventivo
        dr("IDPrioridad") = data.IDPrioridad
        dr("IDMoneda") = data.IDMoneda
        dr("CambioA") = data.CambioA
        dr("CambioB") = data.CambioB

        ' An empty meter reading is stored as DBNull rather than as an empty string.
        If Length(data.MedidaContador) = 0 Then
            dr("MedidaContador") = DBNull.Value
        Else
            dr("MedidaContador") = data.MedidaContador
        End If
        dr("IDObra") = data.IDObra
        dr("IDTrabajo") = data.IDTrabajo
        dr("IDCliente") = data.IDCliente
        dr("Facturable") = data.Facturable
        Return dr
    End Function

    <Serializable()> _
    Public Class DatosConsultaGastosPeriodoAgrupada
        Public IDOT As Integer
        Public IDEstadoOT As String
        Public IDTipoOT As String
        Public Tipo As Integer
        Public IDActivo As String
        Public IDActivoComp As String
        Public IDCentroCoste As String
        Public IDClaseActivo As String
        Public IDZona As String
        Public IDRutaOT As String
        Public IDContador As String
        Public FControlDesde As String
        Public FControlHasta As String
        Public IDPreventivo As String
        Public FSolicitudDesde As String
        Public FSolicitudHasta As String
        Public FPlanifDesde As String
        Public FPlanifHasta As String
        Public FCierreDesde As String
        Public FCierreHasta As String
    End Class

    <TaskAttribute()> _
    Public Shared Function ConsultaGastosPeriodoAgrupada(ByVal data As DatosConsultaGastosPeriodoAgrupada, ByVal services As ServiceProvider) As DataTable
        Dim strSelect As String
        Dim blnSelectAsterisco As Boolean
        Dim resultado As DataTable

        strSelect = "spOTGastosPeriodoAgrupada"
        blnSelectAsterisco = False
        resultado = AdminData.Execute(strSelect, blnSelectAsterisco, _
            data.IDOT, data.IDEstadoOT, data.IDTipoOT, _
            data.Tipo, data.IDActivo, data.IDActivoComp, data.IDCentroCoste, data.IDClaseActivo, data.IDZona, data.IDRutaOT, data.IDContador, data.FControlDesde, data.FControlHasta, data.IDPreventivo, _
            data.FSolicitudDesde, data.FSolicitudHasta, data.FPlanifDesde, data.FPlanifHasta, data.FCierreDesde, data.FCierreHasta)

        Return resultado
    End Function

    <Serializable()> _
    Public Class DatosConsultaGastosPeriodoAgrupActivo
        Public IDOT As Integer
        Public IDEstadoOT As String
        Public IDTipoOT As String
        Public Tipo As Integer
        Public IDActivo As String
        Public IDActivoComp As String
        Public IDCentroCoste As String
        Public IDClaseActivo As String
        Public IDZona As String
        Public IDRutaOT As String
        Public IDContador As String
        Public FControlDesde As String
        Public FControlHasta As String
        Public IDPreventivo As String
        Public FSolicitudDesde As String
        Public FSolicitudHasta As String
        Public FPlanifDesde As String
        Public FPlanifhasta As String
        Public FCierreDesde As String
        Public FCierreHasta As String
    End Class

    <TaskAttribute()> _
    Public Shared Function ConsultaGastosPeriodoAgrupadaActivo(ByVal data As DatosConsultaGastosPeriodoAgrupActivo, ByVal services As ServiceProvider) As DataTable
        Dim strSelect As String
        Dim blnSelectAsterisco As Boolean
        Dim resultado As DataTable

        strSelect = "spOTGastosPeriodoAgrupadaActivo"
        blnSelectAsterisco = False
        resultado = AdminData.Execute(strSelect, blnSelectAsterisco, _
            data.IDOT, data.IDEstadoOT, data.IDTipoOT, _
            data.Tipo, data.IDActivo, data.IDActivoComp, data.IDCentroCoste, data.IDClaseActivo, data.IDZona, data.IDRutaOT, data.IDContador, data.FControlDesde, data.FControlHasta, _
            data.IDPreventivo, data.FSolicitudDesde, data.FSolicitudHasta, data.FPlanifDesde, data.FPlanifhasta, data.FCierreDesde, data.FCierreHasta)

        Return resultado
    End Function

    <Serializable()> _
    Public Class DatosConsultaDCA
        Public Activo As String
        Public Defecto As String
        Public Causa As String
        Public Accion As String
        Public SolicitudDesde As Date
        Public SolicitudHasta As Date
        Public PlanificacionDesde As Date
        Public PlanificacionHasta As Date
        Public CierreDesde As Date
        Public CierreHasta As Date
        Public InicioDesde As Date
        Public InicioHasta As Date
    End Class

    <TaskAttribute()> _
    Public Shared Function ConsultaDCA(ByVal data As DatosConsultaDCA, ByVal services As ServiceProvider) As DataTable
        Dim strSelect As String
        Dim blnSelectAsterisco As Boolean
        Dim resultado As DataTable
        strSelect = "sp_ConsultaDCA"
        blnSelectAsterisco = False
        ' The Inicio range is passed right after Accion, before the Solicitud range, even though
        ' it is declared last in DatosConsultaDCA.
        resultado = AdminData.Execute(strSelect, blnSelectAsterisco, data.Activo, data.Defecto, data.Causa, _
            data.Accion, data.InicioDesde, data.InicioHasta, data.SolicitudDesde, _
            data.SolicitudHasta, data.PlanificacionDesde, data.PlanificacionHasta, data.CierreDesde, data.CierreHasta)

        Return resultado
    End Function

    <Serializable()> _
    Public Class DatosCerrarOT
        Public Dt As DataTable
        Public FechaCierre As Date
    End Class

    <TaskAttribute()> _
    Public Shared Sub CerrarOT(ByVal data As DatosCerrarOT, ByVal services As ServiceProvider)
        Dim StrEstado As String
        Dim MntoOT As New MntoOT
        Dim dt As DataTable
        Dim dtEstado As DataTable
        ' The first state flagged as closing is used; if none exists, orders keep their state but
        ' still receive the close date and time.
        dtEstado = (New MntoOTEstado).Filter(New FilterItem("Cierre", FilterOperator.Equal, enumLogico.Logicotrue))
        If Not dtEstado Is Nothing AndAlso dtEstado.Rows.Count > 0 Then
            StrEstado = dtEstado.Rows(0)("IDEstadoOT")
        End If
        Dim drOT As DataRow
        For Each drOT In data.Dt.Select
            Dim fil As New Filter
            fil.Add("IDOT", FilterOperator.Equal, drOT("IDOT"))
            dt = MntoOT.Filter(fil)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Select
                    If Length(StrEstado) > 0 Then dr("IDEstadoOT") = StrEstado
                    dr("FechaCierre") = data.FechaCierre
                    ' HoraCierre receives the full current DateTime.
                    dr("HoraCierre") = Now

                    'GESTION de la FechaUltInter del Activo con Preventivo
                    If Length(dr("IDPreventivo")) > 0 AndAlso Length(dr("IDActivo")) > 0 Then
                        Dim DtPreventivoActivo As DataTable
                        Dim objDesglose As New ProcesoOT.DatosInsertFechaUltInter
                        objDesglose.IDOT = dr("IDOT")
                        objDesglose.NROT = dr("NROT")
                        objDesglose.IDPreventivo = dr("IDPreventivo")
                        objDesglose.IDActivo = dr("IDActivo")
                        objDesglose.FechaCierre = dr("FechaCierre")

                        ' ProcesoOT.InsertarFechaUltIntervencion gets the order's number and the
                        ' close date just set, and the returned PreventivoActivo table is saved
                        ' before this order itself is updated.
                        DtPreventivoActivo = ProcessServer.ExecuteTask(Of ProcesoOT.DatosInsertFechaUltInter, DataTable)(AddressOf ProcesoOT.InsertarFechaUltIntervencion, objDesglose, services)
                        If Not DtPreventivoActivo Is Nothing Then
                            Dim PreventivoActivo As New PreventivoActivo
                            PreventivoActivo.Update(DtPreventivoActivo)
                        End If
                    End If
                    'FIN FechaUltInter
                Next
                MntoOT.Update(dt)
            End If
        Next
    End Sub

    '-----------------ACTUALIZAR OT GENERA PREVENTIVO
    <Serializable()> _
    Public Class DatosActuaOTGenPrev
        Public Dt As DataTable
        Public IDOTPreventivo As Integer
        Public IDOT As Integer
        Public StrIN As String
    End Class

    <TaskAttribute()> _
    Public Shared Function ActualizarOTGeneraPreventivo(ByVal data As DatosActuaOTGenPrev, ByVal services As ServiceProvider) As DataTable
        If Not data.Dt Is Nothing Then
            Dim dr As DataRow
            For Each dr In data.Dt.Select
                If dr("IDOTPreventivo") = data.IDOTPreventivo Then
                    dr("IDOT") = data.IDOT
                    dr("NROT") = data.StrIN
                    dr("OTGenerada") = True
                End If
            Next
        End If
        Return data.Dt

    End Function

    <TaskAttribute()> _
    Public Shared Sub ImprimirOT(ByVal Dt As DataTable, ByVal services As ServiceProvider)
        Dim dr As DataRow
        For Each dr In Dt.Select
            If dr("IDEstadoOT") = "SO" Then dr("IDEstadoOT") = "LA"

            dr("Impresa") = True
        Next
        BusinessHelper.UpdateTable(Dt)
    End Sub
End Class
