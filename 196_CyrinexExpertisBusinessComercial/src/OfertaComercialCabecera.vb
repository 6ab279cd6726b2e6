' Manages commercial offer headers. It fills defaults for new offers and runs an ordered update
' pipeline over a DocumentoOfertaComercial, which wraps the header with its concept and detail
' tables. It also registers validation, delete checks and field-level business rules. The update
' tasks share that one document object: early tasks fill the counter, management centre, state and
' dates that ValidarDocumento then requires, and later tasks normalise detail lines and roll their
' amounts up into the header. Separate entry points copy an offer as a new offer or a new
' revision, build economic breakdowns and follow-up queries from sales and purchase views, push
' offer data to the client, create an offer for a CRM company and generate a project from its
' article lines. Option Compare Text makes every string =/<> comparison in the file
' case-insensitive, including those done on row values.
Option Compare Text

Imports System.reflection
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.Linq
Imports System.Linq
Imports System.Collections.Generic
Imports System.Data.DataRowExtensions
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine.DAL

Partial Public Class OfertaComercialCabecera
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    ''' <summary>
    ''' Entity name handed to the BusinessHelper base constructor; every OfertaComercialCabecera
    ''' instance created in this class for SelOnPrimaryKey, Filter, GetItemRow, AddNewForm or Update
    ''' is bound to it.
    ''' </summary>
    Private Const cnEntidad As String = "tbOfertaComercialCabecera"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
    ''' <summary>
    ''' New-row tasks run after the base class's own tasks, defaults first and then the default
    ''' counter. A fresh header therefore already has its key, dates, state, currency and counter
    ''' before any field rule or save touches it.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarContadorPredeterminado)
    End Sub

    ''' <summary>
    ''' Fills every default a new header needs. It takes the management centre from the current
    ''' user's centre info, sets today for both dates, sets Prospecto as the state with revision 0,
    ''' and uses the session user. The offer type is set only if a default is configured. Currency A
    ''' and its two rates come from the MonedaCache service. Later update tasks only repair values
    ''' that are still empty or invalid, so whatever is set here normally survives the first save.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oUsuarioCentroGestionInfo As New UsuarioCentroGestion.UsuarioCentroGestionInfo
        oUsuarioCentroGestionInfo = ProcessServer.ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, _
                                 UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, oUsuarioCentroGestionInfo, services)

        Dim oCacheMonedas As MonedaCache
        Dim oCacheMonedaA As MonedaInfo

        Dim IDCentroGestion As String = oUsuarioCentroGestionInfo.IDCentroGestion


        ' The key is drawn when the row is created, not when it is saved. DuplicarCabecera
        ' excludes IDOfertaComercial from the copy, so a copied header keeps the new key it got
        ' here instead of inheriting the source's.
        data("IDOfertaComercial") = AdminData.GetAutoNumeric
        data("IDCentroGestion") = IDCentroGestion
        data("FechaOferta") = Date.Today
        data("FechaEstado") = Date.Today
        ' Every new offer starts as a prospect at revision 0. DuplicarCabecera does not copy
        ' RevOferta or IDEstadoOferta, so copies start from these values too until NuevaVersion
        ' raises the revision.
        data("IDEstadoOferta") = enumEstadoOfertaComercial.Prospecto
        data("RevOferta") = 0
        data("IDUsuario") = AdminData.GetSessionInfo.UserID

        'Establecemos el tipo de oferta predeterminada
        Dim oParametro As New Business.General.Parametro
        Dim TipoOferta As String = oParametro.TipoOfertaComercialPredeterminado
        ' The type is written only when a default is configured. Otherwise IDTipoOferta stays
        ' empty, and ValidarDocumento rejects the save until a type is chosen.
        If Length(TipoOferta) > 0 Then
            data("IDTipoOferta") = TipoOferta
        End If

        ' Currency A becomes the offer currency, and its CambioA/CambioB are copied so the
        ' header's rates match IDMoneda from the start. The CambioMoneda rule refreshes them later
        ' when the currency or offer date is changed.
        oCacheMonedas = services.GetService(Of MonedaCache)
        oCacheMonedaA = oCacheMonedas.MonedaA
        data("IDMoneda") = oCacheMonedaA.ID
        data("CambioA") = oCacheMonedaA.CambioA
        data("CambioB") = oCacheMonedaA.CambioB

    End Sub

    ''' <summary>
    ''' Asks the counter module for the default counter of this entity's NumOferta field and lets it
    ''' fill the given row. Callers (AsignarContador and Duplicar) then read IDContador from that
    ''' same row to draw the actual number. It runs at add-new time and again on save for inserted
    ''' rows that still have no counter.
    ''' </summary>
    <Task()> Public Shared Sub AsignarContadorPredeterminado(ByVal data As DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        Dim oDatosCounter As New Contador.DatosDefaultCounterValue
        oDatosCounter.row = data
        oDatosCounter.EntityName = GetType(OfertaComercialCabecera).Name
        oDatosCounter.FieldName = "NumOferta"
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, oDatosCounter, services)
    End Sub

#Region "Update"

    ''' <summary>
    ''' CrearDocumento turns the incoming UpdatePackage into the DocumentoOfertaComercial that every
    ''' later task receives, so it has to stay the first registered task after the base ones.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of UpdatePackage, DocumentoOfertaComercial)(AddressOf CrearDocumento)
        updateProcess.AddTask(Of DocumentoOfertaComercial)(AddressOf AsignarContador)
        updateProcess.AddTask(Of DocumentoOfertaComercial)(AddressOf AsignarCentroGestion)
        updateProcess.AddTask(Of DocumentoOfertaComercial)(AddressOf AsignarEstadoOferta)
        updateProcess.AddTask(Of DocumentoOfertaComercial)(AddressOf AsignarFechas)
        updateProcess.AddTask(Of DocumentoOfertaComercial)(AddressOf ValidarDocumento)
        ' Update tasks run in the order registered. Defaults and state are filled before
        ' ValidarDocumento. Line flags are set before the line-origin passes, which may reset
        ' them. Totals are summed after every line has been normalised, the opportunity is synced
        ' while the header still shows what changed, and the document is saved last.
        updateProcess.AddTask(Of DocumentoOfertaComercial)(AddressOf ActualizarPropiedades)
        updateProcess.AddTask(Of DocumentoOfertaComercial)(AddressOf ActualizarCambioMoneda)
        updateProcess.AddTask(Of DocumentoOfertaComercial)(AddressOf ActualizarLineasTipo)
        updateProcess.AddTask(Of DocumentoOfertaComercial)(AddressOf ActualizarLineasTarifa)
        updateProcess.AddTask(Of DocumentoOfertaComercial)(AddressOf ActualizarLineasPresupuesto)
        updateProcess.AddTask(Of DocumentoOfertaComercial)(AddressOf ActualizarLineasPresupuestoArticulo)
        updateProcess.AddTask(Of DocumentoOfertaComercial)(AddressOf ActualizarImporteDetalle)
        updateProcess.AddTask(Of DocumentoOfertaComercial)(AddressOf ActualizarOportunidad)
        updateProcess.AddTask(Of DocumentoOfertaComercial)(AddressOf Comunes.UpdateDocument)
    End Sub

    ''' <summary>
    ''' Wraps the update package in the offer document. The following tasks read and modify its
    ''' HeaderRow, dtDetalle and dtConcepto in place, and Comunes.UpdateDocument saves it at the
    ''' end.
    ''' </summary>
    <Task()> Public Shared Function CrearDocumento(ByVal data As Engine.BE.UpdatePackage, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider) As DocumentoOfertaComercial

        Return New DocumentoOfertaComercial(data)

    End Function

    ''' <summary>
    ''' Numbers only rows being inserted, so an offer keeps its NumOferta on every later edit. A
    ''' counter already chosen on the row wins; without one, the default counter is loaded first,
    ''' and if there is still none the save fails with an error.
    ''' </summary>
    <Task()> Public Shared Sub AsignarContador(ByVal Doc As DocumentoOfertaComercial, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        If Doc.HeaderRow.RowState = DataRowState.Added Then
            If Length(Doc.HeaderRow("IdContador")) = 0 Then
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, Doc.HeaderRow, services)
            End If
            If Length(Doc.HeaderRow("IdContador")) > 0 Then
                ' NumOferta is drawn from the counter's next value here, before ValidarDocumento
                ' runs, using the IDContador now present on the row.
                Doc.HeaderRow("NumOferta") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Business.General.contador.CounterValueID, CType(Doc.HeaderRow("IDContador"), String), services)
            Else
                ApplicationService.GenerateError("No se ha configurado contador predeterminado para la oferta.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills a missing management centre from the centre assigned to the offer's own IDUsuario, so
    ''' a header saved without one can still pass the mandatory check in ValidarDocumento. An
    ''' existing centre is never overwritten, even if it belongs to another user.
    ''' </summary>
    <Task()> Public Shared Sub AsignarCentroGestion(ByVal Doc As DocumentoOfertaComercial, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        Dim oUsuarioCentroGestionInfo As UsuarioCentroGestion.UsuarioCentroGestionInfo

        If Length(Doc.HeaderRow("IDCentroGestion")) = 0 Then
            oUsuarioCentroGestionInfo = New UsuarioCentroGestion.UsuarioCentroGestionInfo
            oUsuarioCentroGestionInfo.gIDUsuario = Doc.HeaderRow("IDUsuario")
            oUsuarioCentroGestionInfo = ProcessServer.ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, _
                             UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, oUsuarioCentroGestionInfo, services)
            Doc.HeaderRow("IDCentroGestion") = oUsuarioCentroGestionInfo.IDCentroGestion
        End If

    End Sub


    ''' <summary>
    ''' Normalises the state and supplies a default description before validation.
    ''' </summary>
    <Task()> Public Shared Sub AsignarEstadoOferta(ByVal Doc As DocumentoOfertaComercial, ByVal services As ServiceProvider)
        ' A missing or non-numeric state is reset to Prospecto. Any other state needs a client or
        ' a company. Example: a prospect with neither IDCliente nor IDEmpresa saves, but moving
        ' the same offer to any later state raises the error.
        If Not IsNumeric(Doc.HeaderRow("IDEstadoOferta")) Then
            Doc.HeaderRow("IDEstadoOferta") = enumEstadoOfertaComercial.Prospecto
        ElseIf Doc.HeaderRow("IDEstadoOferta") <> enumEstadoOfertaComercial.Prospecto Then
            If Length(Doc.HeaderRow("IDCliente")) = 0 And Length(Doc.HeaderRow("IDEmpresa")) = 0 Then
                ApplicationService.GenerateError("Cliente y Empresa no pueden estar vacíos a la vez.")
            End If
        End If


        'Si esta vacia la Descripcion de la Oferta
        If Length(Doc.HeaderRow("DescOfertaComercial")) = 0 Then

            'Asignamos la descripcion del estado, si lo hubiera
            If Length(Doc.HeaderRow("IDEstadoOferta")) > 0 Then
                ' When no description was typed, the state's DescEstado becomes the offer
                ' description, which lets ValidarDocumento's mandatory description check pass for
                ' fresh prospects. If the state row has an empty DescEstado, the description stays
                ' empty and the save fails there.
                Dim oEstado As New OfertaComercialEstado
                Dim drEstado As DataRow
                drEstado = oEstado.GetItemRow(Doc.HeaderRow("IDEstadoOferta"))
                If Length(drEstado("DescEstado")) > 0 Then
                    Doc.HeaderRow("DescOfertaComercial") = drEstado("DescEstado")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only invalid or empty dates are replaced with today. Dates already set are kept, so this
    ''' task never moves FechaOferta or FechaEstado on an existing offer.
    ''' </summary>
    <Task()> Public Shared Sub AsignarFechas(ByVal Doc As DocumentoOfertaComercial, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        If Not IsDate(Doc.HeaderRow("FechaOferta")) Then Doc.HeaderRow("FechaOferta") = Today
        If Not IsDate(Doc.HeaderRow("FechaEstado")) Then Doc.HeaderRow("FechaEstado") = Today
    End Sub

    ''' <summary>
    ''' Runs after the Asignar* tasks have filled their defaults, so these checks fail only for
    ''' values those tasks could not supply: revision, centre, currency, user, description, type or
    ''' valid dates. The checks are evaluated in this order, and the first failing one determines
    ''' the message.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDocumento(ByVal Doc As DocumentoOfertaComercial, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        If Not IsNumeric(Doc.HeaderRow("RevOferta")) Then
            ApplicationService.GenerateError("El Nº de Revisión es obligatorio")
        End If

        If Length(Doc.HeaderRow("IDCentroGestion")) = 0 Then
            ApplicationService.GenerateError("El Centro de Gestión es obligatorio")
        End If

        If Length(Doc.HeaderRow("IDMoneda")) = 0 Then
            ApplicationService.GenerateError("La Moneda es un dato obligatorio.")
        End If

        ' IDUsuario is a Guid column, so both DBNull and Guid.Empty count as no user.
        If Doc.HeaderRow.IsNull("IDUsuario") OrElse AreEquals(Doc.HeaderRow("IDUsuario"), Guid.Empty) Then
            ApplicationService.GenerateError("El Usuario es un dato obligatorio")
        End If

        If Length(Doc.HeaderRow("DescOfertaComercial")) = 0 Then
            ApplicationService.GenerateError("La descripción es un dato obligatorio.")
        End If

        If Length(Doc.HeaderRow("IDTipoOferta")) = 0 Then
            ApplicationService.GenerateError("El Tipo es obligatorio.")
        End If

        If Not IsDate(Doc.HeaderRow("FechaOferta")) Then
            ApplicationService.GenerateError("La Fecha de Oferta es obligatoria")
        End If

        If Not IsDate(Doc.HeaderRow("FechaEstado")) Then
            ApplicationService.GenerateError("La Fecha de Estado no es válida")
        End If

        ' The validity dates go together: one without the other is rejected. When both are set,
        ' the start may equal the end but not follow it; a start one day after the end fails, and
        ' both empty passes.
        If IsDate(Doc.HeaderRow("FechaInicioOferta")) And Not IsDate(Doc.HeaderRow("FechaFinOferta")) Then
            ApplicationService.GenerateError("La fecha final de vigencia es obligatoria")
        Else
            If Not IsDate(Doc.HeaderRow("FechaInicioOferta")) And IsDate(Doc.HeaderRow("FechaFinOferta")) Then
                ApplicationService.GenerateError("La fecha de inicio de la vigencia es obligatoria")
            Else
                If IsDate(Doc.HeaderRow("FechaInicioOferta")) And IsDate(Doc.HeaderRow("FechaFinOferta")) Then
                    If Doc.HeaderRow("FechaInicioOferta") > Doc.HeaderRow("FechaFinOferta") Then
                        ApplicationService.GenerateError("La Fecha Fin no puede ser anterior a la Fecha Inicio.")
                    End If
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Copies the offer type's permissions onto the detail lines. This happens only for new headers
    ''' or when the type changed, so lines keep their flags on other edits.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPropiedades(ByVal Doc As DocumentoOfertaComercial, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        ' The Added test comes first, and AndAlso guards the Original read, because an inserted
        ' row has no Original version and reading it would throw. With Option Compare Text, a type
        ' change that differs only in letter case does not count as a change.
        If Doc.HeaderRow.RowState = DataRowState.Added Or (Doc.HeaderRow.RowState = DataRowState.Modified AndAlso Doc.HeaderRow("IDTipoOferta") <> Doc.HeaderRow("IDTipoOferta", DataRowVersion.Original)) Then
            ' The type's properties are fetched once per save and applied to every qualifying
            ' line.
            Dim oDataFTipoOferta As New Datos.DataFTipoOferta(Doc.HeaderRow("IDOfertaComercial"), Doc.HeaderRow("IDTipoOferta"))
            Dim oPropiedadesTipoOferta As PropiedadesTipoOferta = ProcessServer.ExecuteTask(Of Datos.DataFTipoOferta, _
                                                 PropiedadesTipoOferta)(AddressOf Datos.fTipoOferta, oDataFTipoOferta, services)

            Dim drDetalle As DataRow
            For Each drDetalle In Doc.dtDetalle.Rows
                ' Type or tariff lines get only the ActualizarCliente flag. Article lines without
                ' a budget (next block) also get both launch flags. A line that matches both
                ' blocks ends with the values of the second block, and the later line passes may
                ' reset its launch flags again.
                If Length(drDetalle("IDTipo")) > 0 Or Length(drDetalle("IDTarifa")) > 0 Then
                    'Si la linea es de tipo o de tarifa, asignamos si permite actualizar el cliente.
                    drDetalle("ActualizarCliente") = oPropiedadesTipoOferta.PermiteActualizarCliente
                End If

                If Length(drDetalle("IDArticulo")) > 0 And Length(drDetalle("IDPresupuesto")) = 0 Then
                    drDetalle("ActualizarCliente") = oPropiedadesTipoOferta.PermiteActualizarCliente
                    drDetalle("LanzarCompra") = oPropiedadesTipoOferta.PermiteLanzarCompra
                    drDetalle("LanzarVenta") = oPropiedadesTipoOferta.PermiteLanzarVenta
                    'Si no tiene UD establecemos la predeterminada
                    If Length(drDetalle("IDUdVenta")) = 0 Then
                        Dim oParametro As ParametroGeneral = services.GetService(Of ParametroGeneral)()
                        Dim UdPredeterminada As String = oParametro.UDMedidaPredeterminada
                        If Len(UdPredeterminada) > 0 Then drDetalle("IDUdVenta") = UdPredeterminada
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Re-prices the detail lines when the header currency or offer date changes on an existing
    ''' offer.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarCambioMoneda(ByVal Doc As DocumentoOfertaComercial, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        ' Only edited headers qualify, because only they carry Original values. A change of either
        ' the currency or the offer date, which can change the applicable rate, triggers the
        ' recalculation.
        If Doc.HeaderRow.RowState = DataRowState.Modified Then
            If Doc.HeaderRow("IDMoneda") <> Doc.HeaderRow("IDMoneda", DataRowVersion.Original) OrElse _
            Doc.HeaderRow("FechaOferta") <> Doc.HeaderRow("FechaOferta", DataRowVersion.Original) Then

                'Datos que se van a enviar
                Dim contextProperties As New BusinessData()
                contextProperties("IDMoneda") = Doc.HeaderRow("IDMoneda")
                contextProperties("CambioA") = Doc.HeaderRow("CambioA")
                contextProperties("CambioB") = Doc.HeaderRow("CambioB")
                contextProperties("FechaOferta") = Doc.HeaderRow("FechaOferta")

                'Instanciamos el detalle de la oferta para aplicar las reglas del negocio
                Dim oDetalle As New OfertaComercialDetalle

                'Por cada linea asignamos los datos
                Dim row As DataRow
                Dim propPrecio As IPropertyAccessor
                Dim drCambio As DataCambioMoneda
                Dim origen As OfertaComercialDetalle.OrigenDetalle
                For Each row In Doc.dtDetalle.Rows
                    ' Each line is first converted from the original to the new currency. Its
                    ' origin then decides whether the Precio rule is re-run: lines of any origin
                    ' other than the four listed keep only the converted values.
                    drCambio = New DataCambioMoneda(New DataRowPropertyAccessor(row), Doc.HeaderRow("IDMoneda", DataRowVersion.Original), Doc.HeaderRow("IDMoneda"), Doc.HeaderRow("FechaOferta"))
                    ProcessServer.ExecuteTask(Of DataCambioMoneda)(AddressOf NegocioGeneral.CambioMoneda, drCambio, services)
                    propPrecio = New DataRowPropertyAccessor(row)
                    origen = ProcessServer.ExecuteTask(Of IPropertyAccessor, OfertaComercialDetalle.OrigenDetalle)(AddressOf OfertaComercialDetalle.DeterminarOrigenDetalle, propPrecio, services)
                    Select Case origen
                        Case OfertaComercialDetalle.OrigenDetalle.Descuentos, OfertaComercialDetalle.OrigenDetalle.Tarifas, OfertaComercialDetalle.OrigenDetalle.Presupuestos, OfertaComercialDetalle.OrigenDetalle.Articulos
                            oDetalle.ApplyBusinessRule("Precio", row("Precio"), row, contextProperties)
                    End Select
                Next

            End If
        End If

    End Sub

    ''' <summary>
    ''' Turns lines with IDTipo set into pure type lines: tariff, budget and article references are
    ''' cleared, and neither purchase nor sale may be launched from them. Because this pass runs
    ''' first, a line carrying both IDTipo and IDTarifa loses its tariff here and is no longer
    ''' picked up by ActualizarLineasTarifa.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarLineasTipo(ByVal Doc As DocumentoOfertaComercial, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        ' Selects the rows whose IDTipo is not null; the filter is composed as an ADO expression
        ' for DataTable.Select.
        Dim Where As String = New IsNullFilterItem("IDTipo", False).Compose(New AdoFilterComposer)
        Dim drDocDetalle As DataRow
        For Each drDocDetalle In Doc.dtDetalle.Select(Where)
            drDocDetalle("IDTarifa") = DBNull.Value
            drDocDetalle("OrdenTarifa") = DBNull.Value
            drDocDetalle("IDPresupuesto") = DBNull.Value
            drDocDetalle("IDArticulo") = DBNull.Value
            drDocDetalle("LanzarCompra") = False
            drDocDetalle("LanzarVenta") = False
        Next

    End Sub

    ''' <summary>
    ''' Tariff lines drop type, family, budget and article references, reset their three discounts
    ''' to 0 and cannot launch purchases or sales.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarLineasTarifa(ByVal Doc As DocumentoOfertaComercial, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        Dim Where As String = New IsNullFilterItem("IDTarifa", False).Compose(New AdoFilterComposer)
        Dim drDocDetalle As DataRow
        For Each drDocDetalle In Doc.dtDetalle.Select(Where)
            drDocDetalle("IDTipo") = DBNull.Value
            drDocDetalle("IDFamilia") = DBNull.Value
            drDocDetalle("IDPresupuesto") = DBNull.Value
            drDocDetalle("IDArticulo") = DBNull.Value
            drDocDetalle("Dto1") = 0
            drDocDetalle("Dto2") = 0
            drDocDetalle("Dto3") = 0
            drDocDetalle("LanzarCompra") = False
            drDocDetalle("LanzarVenta") = False
            ' Every remaining tariff line must carry a positive OrdenTarifa; 0, negative or
            ' non-numeric values raise an error. Type lines never reach this check, because the
            ' previous pass already cleared their IDTarifa.
            If Not IsNumeric(drDocDetalle("OrdenTarifa")) OrElse drDocDetalle("OrdenTarifa") <= 0 Then
                ApplicationService.GenerateError("El orden de la tarifa no es válido.")
            End If
        Next

    End Sub

    ''' <summary>
    ''' Budget lines drop type, family and tariff data but keep IDArticulo, so a budget line already
    ''' linked to an article stays linked. ActualizarCliente later refuses to push an offer whose
    ''' budget lines still have no article.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarLineasPresupuesto(ByVal Doc As DocumentoOfertaComercial, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        Dim Where As String = New IsNullFilterItem("IDPresupuesto", False).Compose(New AdoFilterComposer)
        Dim drDocDetalle As DataRow
        For Each drDocDetalle In Doc.dtDetalle.Select(Where)
            drDocDetalle("IDTipo") = DBNull.Value
            drDocDetalle("IDFamilia") = DBNull.Value
            drDocDetalle("IDTarifa") = DBNull.Value
            drDocDetalle("OrdenTarifa") = DBNull.Value
        Next

    End Sub

    ''' <summary>
    ''' Selects article lines without a budget (IDArticulo set, IDPresupuesto null). These are the
    ''' same lines ActualizarPropiedades gave the launch flags to. Each must have a positive
    ''' UDValoracion.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarLineasPresupuestoArticulo(ByVal Doc As DocumentoOfertaComercial, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        Dim Where As String
        Dim filtro As New Filter
        filtro.Add(New IsNullFilterItem("IDArticulo", False))
        filtro.Add(New IsNullFilterItem("IDPresupuesto", True))
        Where = filtro.Compose(New AdoFilterComposer)

        Dim drDocDetalle As DataRow
        For Each drDocDetalle In Doc.dtDetalle.Select(Where)
            drDocDetalle("IDTipo") = DBNull.Value
            drDocDetalle("IDFamilia") = DBNull.Value
            drDocDetalle("IDTarifa") = DBNull.Value
            drDocDetalle("OrdenTarifa") = DBNull.Value
            If Nz(drDocDetalle("UDValoracion"), 0) <= 0 Then
                ApplicationService.GenerateError("La unidad de valoración no es válida.")
            End If

        Next

    End Sub

    ''' <summary>
    ''' Rolls line amounts up into concepts and the header, in the offer currency and in the A and B
    ''' currencies, then derives the margins. It runs after all line passes, so the sums use
    ''' normalised lines.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarImporteDetalle(ByVal Doc As DocumentoOfertaComercial, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        'margen en variables
        Dim ImporteOfertaVenta As Double = 0
        Dim ImporteCoste As Double = 0
        Dim ImporteOfertaVentaA As Double = 0
        Dim ImporteCosteA As Double = 0
        Dim ImporteOfertaVentaB As Double = 0
        Dim ImporteCosteB As Double = 0


        Dim dtDetalle As DataTable = Doc.dtConcepto
        Dim drConcepto As DataRow, drDetalle As DataView
        'Si hay registros en la colección de conceptos
        If dtDetalle.Rows.Count > 0 Then
            Dim folinea As DataRowView
            Dim detalle As DataTable = Doc.dtDetalle
            For Each drConcepto In dtDetalle.Rows

                'Actualizo el detalle de la oferta
                If drConcepto("Acumular") Then
                    'importe y margen de la facturacion
                    drConcepto("ImpOfertaVenta") = 0
                    drConcepto("ImpCosteOferta") = 0
                    drConcepto("ImpOfertaVentaA") = 0
                    drConcepto("ImpCosteOfertaA") = 0
                    drConcepto("ImpOfertaVentaB") = 0
                    drConcepto("ImpCosteOfertaB") = 0

                    drConcepto("MargenOfertaTrabajo") = 0
                    drDetalle = New DataView(detalle)
                    ' A new DataView per concept selects its lines by IDConcepto; the detail
                    ' table's DefaultView is left untouched.
                    drDetalle.RowFilter = New StringFilterItem("IDConcepto", drConcepto("IDConcepto")).Compose(New AdoFilterComposer)

                    If drDetalle.Count > 0 Then
                        For Each folinea In drDetalle
                            If drConcepto("Acumular") Then
                                drConcepto("ImpOfertaVenta") += Nz(folinea.Row("ImpOfertaVenta"), 0)
                                drConcepto("ImpCosteOferta") += Nz(folinea.Row("ImpCosteOferta"), 0)
                                drConcepto("ImpOfertaVentaA") += Nz(folinea.Row("ImpOfertaVentaA"), 0)
                                drConcepto("ImpCosteOfertaA") += Nz(folinea.Row("ImpCosteOfertaA"), 0)
                                drConcepto("ImpOfertaVentaB") += Nz(folinea.Row("ImpOfertaVentaB"), 0)
                                drConcepto("ImpCosteOfertaB") += Nz(folinea.Row("ImpCosteOfertaB"), 0)

                                ' The concept margin is recomputed after each added line. Only the
                                ' value from the last line survives, and it is based on the
                                ' complete sums.
                                Dim drPadreFT As New Comunes.DatosCalculoMargen(drConcepto("ImpOfertaVenta"), drConcepto("ImpCosteOferta"))
                                drConcepto("MargenOfertatrabajo") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, drPadreFT, services)
                            End If
                        Next
                    End If

                End If

                ' Non-accumulating concepts still contribute their stored amounts, so the header
                ' always equals the sum over all concepts, whether or not they were rebuilt.
                ImporteOfertaVenta += Nz(drConcepto("ImpOfertaVenta"), 0)
                ImporteCoste += Nz(drConcepto("ImpCosteOferta"), 0)

                ImporteOfertaVentaA += Nz(drConcepto("ImpOfertaVentaA"), 0)
                ImporteCosteA += Nz(drConcepto("ImpCosteOfertaA"), 0)

                ImporteOfertaVentaB += Nz(drConcepto("ImpOfertaVentaB"), 0)
                ImporteCosteB += Nz(drConcepto("ImpCosteOfertaB"), 0)
            Next

            Doc.HeaderRow("ImpOfertaVenta") = ImporteOfertaVenta
            Doc.HeaderRow("ImpCosteOferta") = ImporteCoste


            Doc.HeaderRow("ImpOfertaVentaA") = ImporteOfertaVentaA
            Doc.HeaderRow("ImpCosteOfertaA") = ImporteCosteA

            Doc.HeaderRow("ImpOfertaVentaB") = ImporteOfertaVentaB
            Doc.HeaderRow("ImpCosteOfertaB") = ImporteCosteB

            ' The header margin is computed only from the sale and cost totals in the offer
            ' currency; the A and B totals get no margin of their own.
            Dim oDatosMargen As New Comunes.DatosCalculoMargen(ImporteOfertaVenta, ImporteCoste)

            Doc.HeaderRow("MargenOfertatrabajo") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, oDatosMargen, services)

        Else
            'Si la oferta no tiene conceptos, actualizamos los totales obteniendo la suma de los detalles

            Dim dtDetalles As DataTable = Doc.dtDetalle
            ' With no concepts and no lines, all six totals are written as 0, and the margin is
            ' computed from 0 sale and 0 cost.
            Dim drDetalles As New DataView(dtDetalles)

            If drDetalles.Count > 0 Then
                Dim dr As DataRowView
                For Each dr In drDetalles
                    ImporteOfertaVenta += Nz(dr.Row("ImpOfertaVenta"), 0)
                    ImporteCoste += Nz(dr.Row("ImpCosteOferta"), 0)

                    ImporteOfertaVentaA += Nz(dr.Row("ImpOfertaVentaA"), 0)
                    ImporteCosteA += Nz(dr.Row("ImpCosteOfertaA"), 0)

                    ImporteOfertaVentaB += Nz(dr.Row("ImpOfertaVentaB"), 0)
                    ImporteCosteB += Nz(dr.Row("ImpCosteOfertaB"), 0)
                Next
            End If

            Doc.HeaderRow("ImpOfertaVenta") = ImporteOfertaVenta
            Doc.HeaderRow("ImpCosteOferta") = ImporteCoste

            Doc.HeaderRow("ImpOfertaVentaA") = ImporteOfertaVentaA
            Doc.HeaderRow("ImpCosteOfertaA") = ImporteCosteA

            Doc.HeaderRow("ImpOfertaVentaB") = ImporteOfertaVentaB
            Doc.HeaderRow("ImpCosteOfertaB") = ImporteCosteB

            Dim oDatosMargen As New Comunes.DatosCalculoMargen(ImporteOfertaVenta, ImporteCoste)

            Doc.HeaderRow("MargenOfertatrabajo") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, oDatosMargen, services)

        End If


    End Sub

    ''' <summary>
    ''' Keeps linked CRM opportunities in step with the offer's state and A-currency amount.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarOportunidad(ByVal doc As DocumentoOfertaComercial, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        ' Only edits that change ImpOfertaVentaA or the state matter. The Original version exists
        ' only for Modified rows, so new offers never reach the lookup.
        If doc.HeaderRow.RowState = DataRowState.Modified AndAlso _
        (Nz(doc.HeaderRow("ImpOfertaVentaA", DataRowVersion.Original), 0) <> Nz(doc.HeaderRow("ImpOfertaVentaA"), 0) Or _
        Nz(doc.HeaderRow("IDEstadoOferta", DataRowVersion.Original), 0) <> Nz(doc.HeaderRow("IDEstadoOferta"), 0)) Then

            ' Opportunities are matched on both company and offer id, so an offer without
            ' IDEmpresa updates nothing, even if an opportunity references it.
            If Length(doc.HeaderRow("IDEmpresa")) > 0 Then
                'Actualizar la oportunidad correspondiente a la oferta de venta
                'Si tiene asignada una oportunidad de venta se actualiza.
                'Variables para la busqueda de la oportunidad
                Dim dr As DataRow = doc.HeaderRow
                Dim oEmpresaOportunidad As New Business.CRM.EmpresaOportunidad
                Dim f As New Filter
                f.Add(New StringFilterItem("IDEmpresa", dr("IDEmpresa")))
                f.Add(New NumberFilterItem("IDOfertaComercial", dr("IDOfertaComercial")))

                ' obtener la oportunidad con el fitro definido
                Dim dtOportunidades As DataTable = oEmpresaOportunidad.Filter(f)

                Dim drOvH As DataRow
                If Not dtOportunidades Is Nothing AndAlso dtOportunidades.Rows.Count > 0 Then
                    'Actualizar la oportunidad correspondiente a la oferta de venta
                    Dim estado As New OfertaComercialEstado
                    ' The target state row is read once, outside the loop, because every matching
                    ' opportunity receives the same IDEstadoVenta.
                    Dim drEstado As DataRow = estado.GetItemRow(dr("IDEstadoOferta"))

                    For Each drOvH In dtOportunidades.Rows
                        ' State and amount are checked separately, so each opportunity gets only
                        ' what changed. A new state copies the mapped IDEstadoVenta and stamps
                        ' today as FechaEstadoVenta; a new A amount becomes Importe. Concatenating
                        ' String.Empty compares the two states as text, treating DBNull as an
                        ' empty string.
                        If Not dr("IDEstadoOferta", DataRowVersion.Original) & String.Empty = dr("IDEstadoOferta") & String.Empty Then
                            drOvH("IDEstadoVenta") = drEstado("IDEstadoVenta")
                            drOvH("FechaEstadoVenta") = Date.Today
                        End If

                        'AQUI ACTUALIZAMOS EL IMPORTE DE LA OPORTUNIDAD CON EL CAMPO ImpOfertaVentaA.
                        If Nz(dr("ImpOfertaVentaA", DataRowVersion.Original), 0) <> Nz(dr("ImpOfertaVentaA"), 0) Then
                            drOvH("Importe") = dr("ImpOfertaVentaA")
                        End If
                    Next

                    'Despues de actualizar actualizamos la oportunidad
                    oEmpresaOportunidad.Update(dtOportunidades)
                End If
            End If

        End If

    End Sub

#End Region

#Region "Validate"

    ''' <summary>
    ''' These validations work on the bare header row, separately from the DocumentoOfertaComercial
    ''' update pipeline. ValidarEstadoOferta runs first, so a malformed state is reported before the
    ''' type, number and client checks.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarEstadoOferta)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarTipoOferta)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarNumeroOferta)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarBloqueoCliente)

    End Sub

    <Task()> Public Shared Sub ValidarNumeroOferta(ByVal data As DataRow, ByVal services As ServiceProvider)

    End Sub

    ''' <summary>
    ''' The lock applies only when the state itself is unchanged. An edit that keeps a state whose
    ''' ModificarOferta is false is rejected, while an edit that moves the offer to another state
    ''' passes, which is how a locked offer is released. A state id with no row in the state table
    ''' also passes.
    ''' </summary>
    <Task()> Public Shared Sub ValidarEstadoOferta(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Not IsNumeric(data("IDEstadoOferta")) Then
            ApplicationService.GenerateError("El campo Estado es incorrecto")
        End If
        If data.RowState = DataRowState.Modified Then
            If AreEquals(data("IDEstadoOferta"), data("IDEstadoOferta", DataRowVersion.Original)) Then
                ' Comprobar si permite modificacion de la Oferta
                Dim oestado As New OfertaComercialEstado
                Dim dtEstado As DataTable = oestado.SelOnPrimaryKey(data("IDEstadoOferta"))
                If dtEstado.Rows.Count > 0 Then
                    If Not dtEstado.Rows(0)("ModificarOferta") Then ApplicationService.GenerateError("El estado de la oferta no permite realizar modificaciones.")
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Once OfertaEnCurso finds lines with the client updated or with completed sales or purchases,
    ''' the type can no longer change, and an existing client can be neither replaced nor cleared.
    ''' Setting a client on an offer that had none is still allowed, because the check requires a
    ''' non-empty Original client.
    ''' </summary>
    <Task()> Public Shared Sub ValidarTipoOferta(ByVal data As DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        If data.RowState = DataRowState.Modified Then
            If data("IDTipoOferta") <> data("IDTipoOferta", DataRowVersion.Original) Or _
            (Length(data("IDCliente", DataRowVersion.Original)) > 0 And data("IDCliente") & String.Empty <> data("IDCliente", DataRowVersion.Original) & String.Empty) Then
                Dim oDataComercial As New OfertaComercialCabecera.DataComercial(data("IDOfertaComercial"))
                If ProcessServer.ExecuteTask(Of OfertaComercialCabecera.DataComercial, Boolean)(AddressOf OfertaEnCurso, oDataComercial, services) Then
                    ApplicationService.GenerateError("No se permite modificar el Tipo de la Oferta o el Cliente asociado a la misma, si ya se ha actualizado el cliente y/o se han lanzado pedidos")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs on every validation, not only when IDCliente changes. An offer whose client became
    ''' blocked afterwards cannot be saved until the client is unblocked or removed.
    ''' </summary>
    <Task()> Public Shared Sub ValidarBloqueoCliente(ByVal data As DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        If Length(data("IDCliente")) > 0 Then
            If ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf Cliente.ComprobarBloqueoCliente, data("IDCliente"), services) Then _
               ApplicationService.GenerateError("El Cliente está bloqueado.")
        End If

    End Sub

#End Region

#Region "Delete"

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarDelEstadoOferta)
    End Sub

    ''' <summary>
    ''' A delete is allowed only when the offer's state permits modification. The state is looked up
    ''' from the offer id through Datos.fEstadoOferta rather than read from the row's
    ''' IDEstadoOferta.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDelEstadoOferta(ByVal data As DataRow, ByVal services As ServiceProvider)

        Dim oPropiedades As PropiedadesEstadoOferta = ProcessServer.ExecuteTask(Of Integer, PropiedadesEstadoOferta)(AddressOf Datos.fEstadoOferta, data("IDOfertaComercial"), services)
        If Not oPropiedades.ModificarOferta Then
            ApplicationService.GenerateError("El estado de la oferta no permite ejecutar esta acción.")
        End If

    End Sub

#End Region

#Region "Tareas Reglas de Negocio"

    ''' <summary>
    ''' Maps header columns to their change handlers. IDMoneda and FechaOferta share CambioMoneda
    ''' because the exchange rate depends on both. CambioEmpresa and CambioCliente call back into
    ''' these rules through ApplyBusinessRule.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules

        Dim oBrl As New Engine.BE.BusinessRules

        oBrl.Add("IDUsuario", AddressOf CambioUsuario)
        oBrl.Add("IDMoneda", AddressOf CambioMoneda)
        oBrl.Add("FechaOferta", AddressOf CambioMoneda)
        oBrl.Add("IDEstadoOferta", AddressOf CambioEstadoOferta)
        oBrl.Add("IDEmpresa", AddressOf CambioEmpresa)
        oBrl.Add("IDCliente", AddressOf CambioCliente)

        Return oBrl

    End Function


    ''' <summary>
    ''' Keeps the management centre tied to the chosen user: a real user copies its IDCentroGestion,
    ''' and Guid.Empty clears it. A user with no row in UsuarioCentroGestion leaves the current
    ''' centre unchanged.
    ''' </summary>
    <Task()> Public Shared Sub CambioUsuario(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        Dim idUsuario As Guid = data.Value
        If Not idUsuario.Equals(Guid.Empty) Then
            Dim uUsuario As New UsuarioCentroGestion
            Dim dtUsuario As DataTable = uUsuario.SelOnPrimaryKey(data.Value)
            If Not IsNothing(dtUsuario) AndAlso dtUsuario.Rows.Count > 0 Then
                data.Current("IDCentroGestion") = dtUsuario.Rows(0)("IDCentroGestion")
            End If
        Else
            data.Current("IDCentroGestion") = DBNull.Value
        End If
    End Sub

    ''' <summary>
    ''' The new value is written into whichever column triggered the rule (IDMoneda or FechaOferta)
    ''' before the lookup, so GetMoneda sees the pair being entered. An empty value is ignored, and
    ''' the rates are refreshed only when both currency and date are present. Example: changing
    ''' FechaOferta on a foreign-currency offer re-reads CambioA/CambioB for the new date.
    ''' </summary>
    <Task()> Public Shared Sub CambioMoneda(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current(data.ColumnName) = data.Value
            If Length(data.Current("IDMoneda")) > 0 And Length(data.Current("FechaOferta")) > 0 Then
                ' Cambio por defecto
                Dim cache As MonedaCache = services.GetService(Of MonedaCache)
                Dim monedaInfo As MonedaInfo = cache.GetMoneda(data.Current("IDMoneda"), data.Current("FechaOferta"))
                data.Current("CambioA") = monedaInfo.CambioA
                data.Current("CambioB") = monedaInfo.CambioB
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioEstadoOferta(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        data.Current("FechaEstado") = Today
    End Sub

    ''' <summary>
    ''' Choosing a company wipes everything derived from the previous client. It then takes the
    ''' client linked to the company through its Cliente category, if there is one, and re-runs the
    ''' IDCliente rule to refill payment, shipping and currency. An empty company value changes
    ''' nothing.
    ''' </summary>
    <Task()> Public Shared Sub CambioEmpresa(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current("IDCliente") = DBNull.Value
            data.Current("IDDireccionEmpresa") = DBNull.Value
            data.Current("IDFormaPago") = DBNull.Value
            data.Current("IDCondicionPago") = DBNull.Value
            data.Current("IDFormaEnvio") = DBNull.Value
            data.Current("IDCondicionEnvio") = DBNull.Value
            data.Current("IDModoTransporte") = DBNull.Value
            Dim odatos As New EmpresaCategoria.DataEmpresaCategoria(data.Value, GetType(Negocio.Cliente).Name)
            Dim vCliente As String = ProcessServer.ExecuteTask(Of EmpresaCategoria.DataEmpresaCategoria, String)(AddressOf EmpresaCategoria.GetValorEntidad, odatos, services)
            If Len(vCliente) > 0 Then
                data.Current("IDCliente") = vCliente
            End If
            data.Current("IDEmpresa") = data.Value
            Dim oOfertaComercialCabecera As New OfertaComercialCabecera
            ' Running CambioCliente through ApplyBusinessRule also rewrites IDEmpresa from the
            ' client's own company. When no client is linked, that rule's empty branch clears
            ' IDMoneda, which is why the currency check below follows.
            data.Current = oOfertaComercialCabecera.ApplyBusinessRule("IDCliente", data.Current("IDCliente"), data.Current, data.Context)
            ' Example: for a company with no linked client, IDMoneda is empty after the IDCliente
            ' rule, so the general default currency is set and the IDMoneda rule fetches its rates
            ' for the current FechaOferta.
            If Length(data.Current("IDMoneda")) = 0 Then
                Dim oParametro As Business.General.ParametroGeneral = services.GetService(Of Business.General.ParametroGeneral)
                data.Current("IDMoneda") = oParametro.MonedaPredeterminada
                data.Current = oOfertaComercialCabecera.ApplyBusinessRule("IDMoneda", data.Current("IDMoneda"), data.Current, data.Context)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A blocked client is rejected before anything is copied. Otherwise payment, shipping,
    ''' transport and currency come from the cached client info, IDEmpresa is aligned with the
    ''' client's company, and the currency rule then refreshes the rates.
    ''' </summary>
    <Task()> Public Shared Sub CambioCliente(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        If Length(data.Value) > 0 Then
            Dim cache As EntityInfoCache(Of ClienteInfo) = services.GetService(Of EntityInfoCache(Of ClienteInfo))()
            Dim info As ClienteInfo = cache.GetEntity(data.Value)


            If info.Bloqueado Then ApplicationService.GenerateError("El Cliente está bloqueado.")

            data.Current("IDFormaPago") = info.FormaPago
            data.Current("IDCondicionPago") = info.CondicionPago
            data.Current("IDFormaEnvio") = info.FormaEnvio
            data.Current("IDCondicionEnvio") = info.CondicionEnvio
            data.Current("IDMoneda") = info.Moneda
            data.Current("IDModoTransporte") = info.IDModoTransporte
            'si el cliente es diferente a la empresa de la oferta
            ' recuperamos la empresa del cliente
            data.Current("IDEmpresa") = info.IDEmpresa
            ' The company address is cleared because it may belong to the previous company;
            ' IDDireccionCliente is set further down instead.
            data.Current("IDDireccionEmpresa") = DBNull.Value

            data.Current = New OfertaComercialCabecera().ApplyBusinessRule("IDMoneda", data.Current("IDMoneda"), data.Current, data.Context)

            Dim idDireccion As String
            ' Si es grupo cliente la direccion del cliente del pedido debe ser de la empresa propietaria del grupo
            idDireccion = data.Value
            ' For group clients, the default shipping address is looked up on the group owner
            ' (GrupoCliente) rather than on the client itself. A client with no default shipping
            ' address makes the rule fail instead of leaving the address empty.
            If info.GrupoDireccion Then
                idDireccion = info.GrupoCliente
            End If
            ' buscamos la direccion de envio predeterminada del cliente
            Dim oFilter As New ClienteDireccion.DataDirecEnvio(idDireccion, enumcdTipoDireccion.Envio)
            Dim dtDirecCliente As DataTable
            dtDirecCliente = ProcessServer.ExecuteTask(Of ClienteDireccion.DataDirecEnvio, DataTable)(AddressOf ClienteDireccion.ObtenerDireccionEnvio, oFilter, services)
            If Not dtDirecCliente Is Nothing AndAlso dtDirecCliente.Rows.Count > 0 Then
                data.Current("IDDireccionCliente") = dtDirecCliente.Rows(0)("IDDireccion")
            Else
                ApplicationService.GenerateError("Este Cliente no tiene una direccion predeterminada. " & _
                                     "Debe de crear una en el mantenimiento de Clientes.")
            End If

        Else
            ' Clearing the client also clears IDTipoIva, which the branch above never writes, and
            ' leaves IDEmpresa as it was.
            data.Current("IDFormaPago") = DBNull.Value
            data.Current("IDCondicionPago") = DBNull.Value
            data.Current("IDMoneda") = DBNull.Value
            data.Current("IDTipoIva") = DBNull.Value
            data.Current("IDFormaEnvio") = DBNull.Value
            data.Current("IDCondicionEnvio") = DBNull.Value
            data.Current("IDModoTransporte") = DBNull.Value
            data.Current("IDDireccionCliente") = DBNull.Value
        End If

    End Sub

#End Region

#Region "Nueva Versión"

    ''' <summary>
    ''' Creates a new revision of an existing offer. The header is copied under the same NumOferta
    ''' and given the next revision, the source is marked RevisionEnviada, and lines, prices and
    ''' (with concepts) documents are copied. CRM opportunities are moved to the new offer, and
    ''' everything is saved in one transaction. It returns the new header table, or Nothing when the
    ''' id is not positive or not found.
    ''' </summary>
    <Task()> Public Shared Function NuevaVersion(ByVal IDOfertaComercial As Integer, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = Nothing
        Dim dtOfertaOriginal As DataTable
        If IDOfertaComercial > 0 Then
            dtOfertaOriginal = New OfertaComercialCabecera().SelOnPrimaryKey(IDOfertaComercial)
            If Not dtOfertaOriginal Is Nothing AndAlso dtOfertaOriginal.Rows.Count > 0 Then
                dt = ProcessServer.ExecuteTask(Of DataRow, DataTable)(AddressOf DuplicarCabecera, dtOfertaOriginal.Rows(0), services)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                    Dim dtRev As DataTable
                    ' All headers sharing the number are read, highest revision first. Example:
                    ' revisions 0, 1 and 2 exist and revision 1 is revised; the query returns 2
                    ' first, so the copy becomes 3 rather than 2. With only one row, the source's
                    ' revision plus one is used.
                    dtRev = New OfertaComercialCabecera().Filter(New FilterItem("NumOferta", FilterOperator.Equal, dt.Rows(0)("NumOferta"), FilterType.String), _
                                                                                "RevOferta DESC")
                    If Not dtRev Is Nothing AndAlso dtRev.Rows.Count > 1 Then
                        dt.Rows(0)("RevOferta") = dtRev.Rows(0)("RevOferta") + 1
                    Else
                        dt.Rows(0)("RevOferta") = dtOfertaOriginal.Rows(0)("RevOferta") + 1
                    End If

                    '2. Cambiamos estado a 'Revision Enviada'
                    dtOfertaOriginal.Rows(0)("IDEstadoOferta") = enumEstadoOfertaComercial.RevisionEnviada

                    ' A one-row copy of the new header is passed to
                    ' DuplicarEntidadesComplementarias, which takes the new IDOfertaComercial and
                    ' NumOferta for the copied lines from it.
                    Dim dtOfertaNuevaVersion As DataTable = dt.Clone
                    dtOfertaNuevaVersion.ImportRow(dt.Rows(0))
                    Dim oDataComercial As New DataComercial(IDOfertaComercial, dtOfertaNuevaVersion)
                    Dim w As UpdatePackage

                    w = ProcessServer.ExecuteTask(Of DataComercial, UpdatePackage)(AddressOf DuplicarEntidadesComplementarias, oDataComercial, services)
                    ' The transaction opens only after every copy has been built in memory. Saves
                    ' go in this order: source header, new header, child rows. The opportunities
                    ' are repointed last, inside the same transaction.
                    AdminData.BeginTx()

                    BusinessHelper.UpdateTable(dtOfertaOriginal)
                    BusinessHelper.UpdateTable(dt)
                    BusinessHelper.UpdatePackage(w)

                    Dim oDatosActualizamosOportunidades As New DataActualizarOportunidadCRM(IDOfertaComercial, dt.Rows(0)("IDOfertaComercial"))
                    ProcessServer.ExecuteTask(Of DataActualizarOportunidadCRM)(AddressOf ActualizarOportunidadCRM, oDatosActualizamosOportunidades, services)

                    AdminData.CommitTx()
                End If
            End If
        End If
        Return dt
    End Function

    ''' <summary>
    ''' Carries the old and new offer ids for ActualizarOportunidadCRM, which moves opportunities
    ''' from the first offer to the second.
    ''' </summary>
    Public Class DataActualizarOportunidadCRM
        Public IDOfertaComercialOld As Integer
        Public IDOfertaComercialNew As Integer

        Public Sub New(ByVal IDOfertaComercialOld As Integer, ByVal IDOfertaComercialNew As Integer)
            Me.IDOfertaComercialOld = IDOfertaComercialOld
            Me.IDOfertaComercialNew = IDOfertaComercialNew
        End Sub

    End Class

    ''' <summary>
    ''' Relinks every opportunity of the old offer to the new one; nothing happens unless both ids
    ''' are positive. NuevaVersion calls it inside its open transaction.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarOportunidadCRM(ByVal data As DataActualizarOportunidadCRM, ByVal services As ServiceProvider)

        If data.IDOfertaComercialOld > 0 And data.IDOfertaComercialNew > 0 Then
            Dim dtSource As DataTable = New EmpresaOportunidad().Filter(New NumberFilterItem("IDOfertaComercial", data.IDOfertaComercialOld))

            If Not dtSource Is Nothing AndAlso dtSource.Rows.Count > 0 Then
                Dim dr As DataRow
                For Each dr In dtSource.Rows
                    dr("IDOfertaComercial") = data.IDOfertaComercialNew
                Next

                BusinessHelper.UpdateTable(dtSource)
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Pushes each listed offer's pending client-updatable lines to the client (family discounts,
    ''' tariffs and client articles) and then updates the offer data. Each offer is handled on its
    ''' own. A blocking state, a missing client, no eligible lines, budget lines without an article
    ''' or an exception is appended to the LogProcess errors, and the loop moves on. Successful
    ''' offers are listed in CreatedElements.
    ''' </summary>
    <Task()> Public Shared Function ActualizarCliente(ByVal IDOfertaComercial() As Integer, ByVal services As ServiceProvider) As LogProcess
        Dim ooLogProcess As LogProcess = services.GetService(Of LogProcess)()
        If IDOfertaComercial.Length > 0 Then
            ' The ids are copied into an Object array for the in-list filter over
            ' IDOfertaComercial.
            Dim IDFicheroOfertas(IDOfertaComercial.Length - 1) As Object
            IDOfertaComercial.CopyTo(IDFicheroOfertas, 0)
            Dim dt As DataTable = New OfertaComercialCabecera().Filter(New InListFilterItem("IDOfertaComercial", IDFicheroOfertas, FilterType.Numeric))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    Dim oPropiedadesEstadoOferta As New PropiedadesEstadoOferta
                    oPropiedadesEstadoOferta = ProcessServer.ExecuteTask(Of Integer, PropiedadesEstadoOferta)(AddressOf OfertaComercialEstado.PropiedadesEstado, CType(dr("IDEstadoOferta"), Integer), services)
                    ' The state check comes first: an offer whose state has LanzarAccion false is
                    ' logged as "NumOferta / RevOferta" and skipped.
                    If Not oPropiedadesEstadoOferta.LanzarAccion Then
                        Dim oError As New ClassErrors
                        oError.Elements = dr("NumOferta") & " / " & dr("RevOferta")
                        oError.MessageError = "El estado de la Oferta no permite lanzar esta acción"
                        ' Errors grows by one element per entry. With 2 errors, ReDim Preserve
                        ' makes indices 0 to 2, and the new error goes at index 2. Every log entry
                        ' below follows the same pattern.
                        ReDim Preserve ooLogProcess.Errors(ooLogProcess.Errors.Length)
                        ooLogProcess.Errors(ooLogProcess.Errors.Length - 1) = oError
                    Else
                        'Comprobamos si la oferta tiene cliente asignado
                        If Length(dr("IDCliente")) = 0 Then
                            Dim oError As New ClassErrors
                            oError.Elements = dr("NumOferta") & " / " & dr("RevOferta")
                            oError.MessageError = "La oferta " & oError.Elements & " no tiene un cliente asignado."
                            ReDim Preserve ooLogProcess.Errors(ooLogProcess.Errors.Length)
                            ooLogProcess.Errors(ooLogProcess.Errors.Length - 1) = oError
                        Else
                            'Obtenemos las lineas de la oferta que se deben actualizar
                            Dim oFiltro As New Filter
                            ' Only lines flagged ActualizarCliente (set by ActualizarPropiedades
                            ' from the offer type) whose client state is still Pendiente are
                            ' eligible.
                            oFiltro.Add("IDOfertaComercial", FilterOperator.Equal, dr("IDOfertaComercial"), FilterType.Numeric)
                            oFiltro.Add("ActualizarCliente", FilterOperator.Equal, True, FilterType.Boolean)
                            oFiltro.Add("EstadoCliente", FilterOperator.Equal, enumocdEstadoCliente.Pendiente, FilterType.Numeric)
                            Dim dtOfertasDetallle As DataTable = New OfertaComercialDetalle().Filter(oFiltro)
                            If dtOfertasDetallle Is Nothing OrElse dtOfertasDetallle.Rows.Count = 0 Then
                                Dim oError As New ClassErrors
                                oError.Elements = dr("NumOferta") & " / " & dr("RevOferta")
                                oError.MessageError = "Las líneas seleccionadas no pueden actualizar el cliente. Compruebe si pueden realizar esta acción y su estado de actualización."
                                ReDim Preserve ooLogProcess.Errors(ooLogProcess.Errors.Length)
                                ooLogProcess.Errors(ooLogProcess.Errors.Length - 1) = oError
                            Else

                                'Compruebo si hay que asociar los artículos de ciertos presupuestos
                                Dim tmp As List(Of DataRow) = (From orden As DataRow In dtOfertasDetallle Where orden.IsNull("IDPresupuesto") = False _
                                                      AndAlso orden.IsNull("IDArticulo")).ToList

                                If tmp.Count > 0 Then
                                    Dim oError As New ClassErrors
                                    oError.Elements = dr("NumOferta") & " / " & dr("RevOferta")
                                    oError.MessageError = "Es necesario asociar los Presupuestos de la Oferta con Artículos."
                                    ReDim Preserve ooLogProcess.Errors(ooLogProcess.Errors.Length)
                                    ooLogProcess.Errors(ooLogProcess.Errors.Length - 1) = oError

                                    Continue For
                                End If

                                'ACTUALIZAR CLIENTE OFERTA
                                Try
                                    Dim oDataOferta As New DataOferta(dtOfertasDetallle, dr("IDCliente"))
                                    ' The four updates run inside a transaction opened through
                                    ' Comunes. The client tables are changed first, then
                                    ' oDataOferta.dt is switched to the header table for
                                    ' ActualizarDatosOferta.
                                    ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
                                    ProcessServer.ExecuteTask(Of DataOferta)(AddressOf General.ActualizarClienteDescuentoFamilia, oDataOferta, services)
                                    ProcessServer.ExecuteTask(Of DataOferta)(AddressOf General.ActualizarClienteTarifa, oDataOferta, services)
                                    ProcessServer.ExecuteTask(Of DataOferta)(AddressOf General.ActualizarArticuloCliente, oDataOferta, services)
                                    oDataOferta.dt = dr.Table
                                    ProcessServer.ExecuteTask(Of DataOferta)(AddressOf General.ActualizarDatosOferta, oDataOferta, services)
                                    ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, False, services)

                                    Dim oCreatedElement As New CreateElement
                                    oCreatedElement.IDElement = dr("IDOfertaComercial")
                                    oCreatedElement.NElement = dr("NumOferta") & " / " & dr("RevOferta")

                                    ReDim Preserve ooLogProcess.CreatedElements(ooLogProcess.CreatedElements.Length)
                                    ooLogProcess.CreatedElements(ooLogProcess.CreatedElements.Length - 1) = oCreatedElement

                                Catch ex As Exception
                                    Dim oError As New ClassErrors
                                    oError.Elements = dr("NumOferta") & " / " & dr("RevOferta")
                                    oError.MessageError = "Se ha producido un error: " & ex.Message
                                    ReDim Preserve ooLogProcess.Errors(ooLogProcess.Errors.Length)
                                    ooLogProcess.Errors(ooLogProcess.Errors.Length - 1) = oError

                                End Try
                            End If
                        End If
                    End If
                Next
            Else
                Dim oError As New ClassErrors
                oError.MessageError = "No se han encontrado las ofertas para actualizar."
                ReDim Preserve ooLogProcess.Errors(ooLogProcess.Errors.Length)
                ooLogProcess.Errors(ooLogProcess.Errors.Length - 1) = oError
            End If
        Else
            Dim oError As New ClassErrors
            oError.MessageError = "No se han indicado ofertas para actualizar."
            ReDim Preserve ooLogProcess.Errors(ooLogProcess.Errors.Length)
            ooLogProcess.Errors(ooLogProcess.Errors.Length - 1) = oError
        End If

        Return ooLogProcess

    End Function

    ''' <summary>
    ''' Copies an offer as a new, independent offer. The header data is the same, but the number is
    ''' fresh from the default counter, and revision, state, dates, user, centre and project keep
    ''' the values of a new row. Lines, prices and (with concepts) documents are copied and saved
    ''' with the header in one transaction.
    ''' </summary>
    <Task()> Public Shared Function Duplicar(ByVal IDOfertaComercial As Integer, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = Nothing
        Dim dtOfertaOriginal As DataRow
        If IDOfertaComercial > 0 Then
            dtOfertaOriginal = New OfertaComercialCabecera().GetItemRow(IDOfertaComercial)
            If Not dtOfertaOriginal Is Nothing Then
                dt = ProcessServer.ExecuteTask(Of DataRow, DataTable)(AddressOf DuplicarCabecera, dtOfertaOriginal, services)

                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                    ' Asignar Contador
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, dt.Rows(0), services)
                    ' The default counter is required: without it, the copy fails with an error
                    ' before anything is saved.
                    If Length(dt.Rows(0)("IDContador")) > 0 Then
                        dt.Rows(0)("NumOferta") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Business.General.contador.CounterValueID, CType(dt.Rows(0)("IDContador"), String), services)
                    Else
                        ApplicationService.GenerateError("El Contador predeterminado es obligatorio para generar la copia de la oferta.")
                    End If

                    Dim dtOfertaduplicada As DataTable = dt.Clone
                    dtOfertaduplicada.ImportRow(dt.Rows(0))

                    Dim oDataComercial As New DataComercial(IDOfertaComercial, dtOfertaduplicada)
                    Dim w As UpdatePackage
                    w = ProcessServer.ExecuteTask(Of DataComercial, UpdatePackage)(AddressOf DuplicarEntidadesComplementarias, oDataComercial, services)
                    AdminData.BeginTx()
                    BusinessHelper.UpdateTable(dt)
                    BusinessHelper.UpdatePackage(w)
                    AdminData.CommitTx()
                End If
            End If
        End If
        Return dt
    End Function

    ''' <summary>
    ''' Builds a new header through AddNewForm and copies every other column from the source. The
    ''' listed columns keep the values AddNewForm gave the new row: key, revision, centre, dates,
    ''' state, user and project. NumOferta is copied, so Duplicar replaces it while NuevaVersion
    ''' keeps it.
    ''' </summary>
    <Task()> Public Shared Function DuplicarCabecera(ByVal origen As DataRow, ByVal services As ServiceProvider) As DataTable

        Dim listaClavesSinCopiar As New ArrayList
        listaClavesSinCopiar.Add("IDOfertaComercial")

        listaClavesSinCopiar.Add("RevOferta")

        listaClavesSinCopiar.Add("IDCentroGestion")
        listaClavesSinCopiar.Add("FechaOferta")
        listaClavesSinCopiar.Add("FechaEstado")
        listaClavesSinCopiar.Add("IDEstadoOferta")
        listaClavesSinCopiar.Add("IDUsuario")


        listaClavesSinCopiar.Add("IDObra")

        Dim registroDuplicado As DataTable = New OfertaComercialCabecera().AddNewForm

        ' The loop runs over the new table's columns, so the source row must contain each of them,
        ' or the lookup by column name fails.
        For Each columna As DataColumn In registroDuplicado.Columns
            If Not listaClavesSinCopiar.Contains(columna.ColumnName) Then
                registroDuplicado.Rows(0)(columna.ColumnName) = origen(columna.ColumnName)
            End If
        Next

        Return registroDuplicado

    End Function

    ''' <summary>
    ''' Picks the copy routine using the concept-management parameter. Both routines need a positive
    ''' source id and the new header table in DatosComercial.oferta; otherwise Nothing is returned.
    ''' </summary>
    <Task()> Public Shared Function DuplicarEntidadesComplementarias(ByVal DatosComercial As OfertaComercialCabecera.DataComercial, ByVal services As ServiceProvider) As UpdatePackage
        If DatosComercial.IDOfertaComercial > 0 And Not DatosComercial.oferta Is Nothing Then
            If (New Business.General.Parametro).GestionDeConceptosEnOfertasComerciales Then
                Return ProcessServer.ExecuteTask(Of DataComercial, UpdatePackage)(AddressOf DuplicarEntidadesComplementariasConConceptos, DatosComercial, services)
            Else
                Return ProcessServer.ExecuteTask(Of DataComercial, UpdatePackage)(AddressOf DuplicarEntidadesComplementariasSinConceptos, DatosComercial, services)
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Copies concepts, their lines, each line's prices and the offer documents into new AddNew
    ''' tables with new auto-numeric keys, pointing every foreign key at the new parents. The tables
    ''' are returned as one UpdatePackage in parent-to-child order.
    ''' </summary>
    <Task()> Public Shared Function DuplicarEntidadesComplementariasConConceptos(ByVal DatosComercial As DataComercial, ByVal services As ServiceProvider) As UpdatePackage
        Dim ofertaComercialConcepto As New OfertaComercialLinea
        Dim oOfertaComercialDetalle As New OfertaComercialDetalle
        Dim oOfertaComercialDetallePrecio As New OfertaComercialDetallePrecio
        Dim oOfertaComercialDocumento As New OfertaComercialDocumento
        Dim concepto As DataTable = ofertaComercialConcepto.AddNew
        Dim detalle As DataTable = oOfertaComercialDetalle.AddNew
        Dim detallePrecio As DataTable = oOfertaComercialDetallePrecio.AddNew
        Dim documento As DataTable = oOfertaComercialDocumento.AddNew

        Dim dtConcepto As DataTable = ofertaComercialConcepto.Filter(New NumberFilterItem("IDOfertaComercial", DatosComercial.IDOfertaComercial))
        If Not dtConcepto Is Nothing AndAlso dtConcepto.Rows.Count > 0 Then
            Dim dtDetalle As DataTable = oOfertaComercialDetalle.Filter(New NumberFilterItem("IDOfertaComercial", DatosComercial.IDOfertaComercial))
            Dim oConceptoRowOld As DataRow
            Dim oconceptoRow As DataRow
            For Each oConceptoRowOld In dtConcepto.Rows
                oconceptoRow = concepto.NewRow
                ' ItemArray copies every value, and then the key and parent columns are
                ' overwritten. The old concept id is still read from oConceptoRowOld to find its
                ' lines.
                oconceptoRow.ItemArray = oConceptoRowOld.ItemArray
                oconceptoRow("IDLineaOfertaComercial") = AdminData.GetAutoNumeric
                oconceptoRow("IDOfertaComercial") = DatosComercial.oferta.Rows(0)("IDOfertaComercial")
                concepto.Rows.Add(oconceptoRow)

                ' Lines are found by the old concept's IDLineaOfertaComercial through the detail
                ' table's DefaultView, whose filter is replaced for each concept.
                dtDetalle.DefaultView.RowFilter = New NumberFilterItem("IDLineaOfertaComercial", oConceptoRowOld("IDLineaOfertaComercial")).Compose(New AdoFilterComposer)
                If dtDetalle.DefaultView.Count > 0 Then
                    Dim drDetalleFunc As DataRowView
                    Dim drDetalle As DataRow
                    For Each drDetalleFunc In dtDetalle.DefaultView
                        drDetalle = detalle.NewRow
                        drDetalle.ItemArray = drDetalleFunc.Row.ItemArray
                        drDetalle("IDLineaOfertaDetalle") = AdminData.GetAutoNumeric()
                        drDetalle("IDLineaOfertaComercial") = oconceptoRow("IDLineaOfertaComercial")
                        drDetalle("IDOfertaComercial") = DatosComercial.oferta.Rows(0)("IDOfertaComercial")
                        drDetalle("NumOferta") = DatosComercial.oferta.Rows(0)("NumOferta")
                        ' Copied lines restart their client, purchase and sale tracking.
                        ' EstadoCliente Pendiente makes them eligible again for ActualizarCliente,
                        ' and OfertaEnCurso does not find them as updated or completed.
                        drDetalle("EstadoCliente") = enumocdEstadoCliente.Pendiente
                        drDetalle("EstadoCompra") = enumocdEstadoCompraVenta.SinGestion
                        drDetalle("EstadoVenta") = enumocdEstadoCompraVenta.SinGestion

                        detalle.Rows.Add(drDetalle)

                        ' Prices are looked up with the old line id and attached to the new line
                        ' id.
                        Dim dtDetallePrecio As DataTable = oOfertaComercialDetallePrecio.Filter(New NumberFilterItem("IDLineaOfertaDetalle", drDetalleFunc.Row("IDLineaOfertaDetalle")))
                        If Not dtDetallePrecio Is Nothing Then
                            Dim drDetallePrecioFunc As DataRow
                            Dim drDetallePrecio As DataRow
                            For Each drDetallePrecioFunc In dtDetallePrecio.Rows
                                drDetallePrecio = detallePrecio.NewRow
                                drDetallePrecio.ItemArray = drDetallePrecioFunc.ItemArray
                                drDetallePrecio("IDLineaOfertaDetallePrecio") = AdminData.GetAutoNumeric()
                                drDetallePrecio("IDLineaOfertaDetalle") = drDetalle("IDLineaOfertaDetalle")
                                detallePrecio.Rows.Add(drDetallePrecio)
                            Next
                        End If
                    Next
                End If

            Next
        End If

        ' Documents belong to the offer rather than to a concept, so this variant copies them even
        ' when the source has no concepts.
        Dim dtDocumento As DataTable = oOfertaComercialDocumento.Filter(New NumberFilterItem("IDOfertaComercial", DatosComercial.IDOfertaComercial))
        If Not dtDocumento Is Nothing Then
            Dim oDocumentoRow As DataRow
            Dim oDocumentoRowCopy As DataRow
            For Each oDocumentoRow In dtDocumento.Rows
                oDocumentoRowCopy = documento.NewRow
                oDocumentoRowCopy.ItemArray = oDocumentoRow.ItemArray
                oDocumentoRowCopy("IDOfertaComercialDoc") = AdminData.GetAutoNumeric()
                oDocumentoRowCopy("IDOfertaComercial") = DatosComercial.oferta.Rows(0)("IDOfertaComercial")
                documento.Rows.Add(oDocumentoRowCopy)
            Next
        End If

        Dim w As New UpdatePackage
        w.Add(concepto)
        w.Add(detalle)
        w.Add(detallePrecio)
        w.Add(documento)
        Return w
    End Function

    ''' <summary>
    ''' Copies lines and their prices the same way as the concept variant, without concepts or offer
    ''' documents.
    ''' </summary>
    <Task()> Public Shared Function DuplicarEntidadesComplementariasSinConceptos(ByVal DatosComercial As DataComercial, ByVal services As ServiceProvider) As UpdatePackage
        Dim oOfertaComercialDetalle As New OfertaComercialDetalle
        Dim oOfertaComercialDetallePrecio As New OfertaComercialDetallePrecio
        Dim detalle As DataTable = oOfertaComercialDetalle.AddNew
        Dim detallePrecio As DataTable = oOfertaComercialDetallePrecio.AddNew

        Dim dtDetalle As DataTable = oOfertaComercialDetalle.Filter(New NumberFilterItem("IDOfertaComercial", DatosComercial.IDOfertaComercial))

        Dim drDetalleOld As DataRow
        Dim drDetalle As DataRow
        For Each drDetalleOld In dtDetalle.Rows
            drDetalle = detalle.NewRow
            drDetalle.ItemArray = drDetalleOld.ItemArray
            drDetalle("IDLineaOfertaDetalle") = AdminData.GetAutoNumeric()
            drDetalle("IDOfertaComercial") = DatosComercial.oferta.Rows(0)("IDOfertaComercial")
            drDetalle("NumOferta") = DatosComercial.oferta.Rows(0)("NumOferta")
            drDetalle("EstadoCliente") = enumocdEstadoCliente.Pendiente
            drDetalle("EstadoCompra") = enumocdEstadoCompraVenta.SinGestion
            drDetalle("EstadoVenta") = enumocdEstadoCompraVenta.SinGestion

            detalle.Rows.Add(drDetalle)

            Dim dtDetallePrecio As DataTable = oOfertaComercialDetallePrecio.Filter(New NumberFilterItem("IDLineaOfertaDetalle", drDetalleOld("IDLineaOfertaDetalle")))
            If Not dtDetallePrecio Is Nothing Then
                Dim drDetallePrecioFunc As DataRow
                Dim drDetallePrecio As DataRow
                For Each drDetallePrecioFunc In dtDetallePrecio.Rows
                    drDetallePrecio = detallePrecio.NewRow
                    drDetallePrecio.ItemArray = drDetallePrecioFunc.ItemArray
                    drDetallePrecio("IDLineaOfertaDetallePrecio") = AdminData.GetAutoNumeric()
                    drDetallePrecio("IDLineaOfertaDetalle") = drDetalle("IDLineaOfertaDetalle")
                    detallePrecio.Rows.Add(drDetallePrecio)
                Next
            End If
        Next


        Dim w As New UpdatePackage
        w.Add(detalle)
        w.Add(detallePrecio)
        Return w
    End Function

#Region " DesgloseEconomico "

    ''' <summary>
    ''' Chooses the per-concept breakdown or the single-row breakdown using the same parameter that
    ''' governs copying.
    ''' </summary>
    <Task()> Public Shared Function DesgloseEconomico(ByVal IDOfertaComercial As Integer, ByVal services As ServiceProvider) As DataSet
        If (New Business.General.Parametro).GestionDeConceptosEnOfertasComerciales Then
            Return ProcessServer.ExecuteTask(Of Integer, DataSet)(AddressOf Desglose, IDOfertaComercial, services)
        Else
            Return ProcessServer.ExecuteTask(Of Integer, DataSet)(AddressOf DesgloseSinConceptos, IDOfertaComercial, services)
        End If
    End Function

    ''' <summary>
    ''' Returns a DataSet with a Detalle table (one row per concept) and a Totales table (one row).
    ''' It compares the estimates stored on each concept with actual amounts summed from sales and
    ''' purchase documents in currency A. An id that is not positive, or an offer with no concepts,
    ''' returns both tables empty.
    ''' </summary>
    <Task()> Public Shared Function Desglose(ByVal IDOfertaComercial As Integer, ByVal services As ServiceProvider) As DataSet
        Dim oDataSet As New DataSet
        Dim dt As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf CreateDataTableDesgloseEconomico, Nothing, services)
        ' Totales is cloned before any rows exist, so it shares the column defaults of 0 that the
        ' += accumulations below depend on.
        Dim dtTotales As DataTable = dt.Clone
        dtTotales.TableName = "Totales"
        oDataSet.Tables.Add(dt)

        Dim cambioA As Double
        Dim cambioB As Double

        If IDOfertaComercial > 0 Then
            Dim oOfertaComercialCabecera As New OfertaComercialCabecera
            Dim drOfertaComercial As DataRow
            drOfertaComercial = oOfertaComercialCabecera.GetItemRow(IDOfertaComercial)
            If Not drOfertaComercial Is Nothing Then
                cambioA = drOfertaComercial("CambioA")
                cambioB = drOfertaComercial("CambioB")
            End If

            ' Rates of 0 or below fall back to 1, including the 0 left when the header is not
            ' found, so the cost divisions below never divide by zero.
            If cambioA <= 0 Then cambioA = 1
            If cambioB <= 0 Then cambioB = 1

            Dim oFiltro As New NumberFilterItem("IDOfertaComercial", IDOfertaComercial)

            Dim dtConcepto As DataTable = New DataEngine().Filter("vFrmMntoOfertaComercialConcepto", oFiltro)

            If Not dtConcepto Is Nothing AndAlso dtConcepto.Rows.Count > 0 Then

                ' All six source views are read once for the whole offer. Each concept then
                ' narrows them with a DefaultView RowFilter instead of querying again.
                Dim dtFacturacionPedidosVenta As DataTable = New DataEngine().Filter("vNegOfertaComercialPedidoVenta", oFiltro)
                Dim dtVentaCursoAlbaranes As DataTable = New DataEngine().Filter("vNegOfertaComercialAlbaranVenta", oFiltro)
                Dim dtFacturacionFacturas As DataTable = New DataEngine().Filter("vNegOfertaComercialFacturaVenta", oFiltro)

                Dim dtCostePedidosCompra As DataTable = New DataEngine().Filter("vNegOfertaComercialPedidoCompra", oFiltro)
                Dim dtCosteAlbaranesCompra As DataTable = New DataEngine().Filter("vNegOfertaComercialAlbaranCompra", oFiltro)
                Dim dtCosteFacturas As DataTable = New DataEngine().Filter("vNegOfertaComercialFacturaCompra", oFiltro)


                Dim drSuma As DataRow = dtTotales.NewRow

                Dim drConcepto As DataRow

                Dim filtroConcepto As StringFilterItem

                Dim desviacion As Double

                For Each drConcepto In dtConcepto.Rows

                    filtroConcepto = New StringFilterItem("IDConcepto", drConcepto("IDConcepto"))

                    Dim VentaCurso As Double = 0
                    Dim CosteVentaCurso As Double = 0

                    Dim AlbaranPendiente As Double = 0
                    Dim CosteAlbaranPendiente As Double = 0

                    Dim Facturado As Double = 0
                    Dim CosteFacturado As Double = 0

                    Dim CostePedidosCompra As Double = 0
                    Dim CosteAlbaranesCompra As Double = 0
                    Dim CosteFacturasCompra As Double = 0

                    Dim total As Double = 0

                    desviacion = 0

                    If Not dtFacturacionPedidosVenta Is Nothing AndAlso dtFacturacionPedidosVenta.Rows.Count > 0 Then
                        Dim drVentaCurso As DataRowView
                        dtFacturacionPedidosVenta.DefaultView.RowFilter = filtroConcepto.Compose(New AdoFilterComposer)
                        For Each drVentaCurso In dtFacturacionPedidosVenta.DefaultView
                            VentaCurso += Nz(drVentaCurso.Row("ImporteA"), 0)
                            ' The estimated cost of sales-order lines is quantity times
                            ' PrecioCosteA divided by CambioA. Example: 10 units at 50 with
                            ' CambioA 2 add 250.
                            CosteVentaCurso += Nz(drVentaCurso.Row("QPedida"), 0) * (Nz(drVentaCurso.Row("PrecioCosteA"), 0) / cambioA)
                        Next
                    End If

                    If Not dtVentaCursoAlbaranes Is Nothing AndAlso dtVentaCursoAlbaranes.Rows.Count > 0 Then
                        Dim drVentaCursoAlbaran As DataRowView
                        dtVentaCursoAlbaranes.DefaultView.RowFilter = filtroConcepto.Compose(New AdoFilterComposer)
                        For Each drVentaCursoAlbaran In dtVentaCursoAlbaranes.DefaultView
                            AlbaranPendiente += Nz(drVentaCursoAlbaran.Row("ImporteA"), 0)
                            CosteAlbaranPendiente += Nz(drVentaCursoAlbaran.Row("QServida"), 0) * (Nz(drVentaCursoAlbaran.Row("PrecioCosteA"), 0) / cambioA)
                        Next
                    End If

                    If Not dtFacturacionFacturas Is Nothing AndAlso dtFacturacionFacturas.Rows.Count > 0 Then
                        Dim drFacturacion As DataRowView
                        dtFacturacionFacturas.DefaultView.RowFilter = filtroConcepto.Compose(New AdoFilterComposer)
                        For Each drFacturacion In dtFacturacionFacturas.DefaultView
                            Facturado += Nz(drFacturacion.Row("ImporteA"), 0)
                            CosteFacturado += Nz(drFacturacion.Row("Cantidad"), 0) * (Nz(drFacturacion.Row("PrecioCosteA"), 0) / cambioA)
                        Next
                    End If

                    If Not dtCostePedidosCompra Is Nothing AndAlso dtCostePedidosCompra.Rows.Count > 0 Then
                        Dim drCosteCompra As DataRowView
                        dtCostePedidosCompra.DefaultView.RowFilter = filtroConcepto.Compose(New AdoFilterComposer)
                        For Each drCosteCompra In dtCostePedidosCompra.DefaultView
                            CostePedidosCompra += Nz(drCosteCompra.Row("ImporteA"), 0)
                        Next
                    End If

                    If Not dtCosteAlbaranesCompra Is Nothing AndAlso dtCosteAlbaranesCompra.Rows.Count > 0 Then
                        Dim drCosteCompraAlbaran As DataRowView
                        dtCosteAlbaranesCompra.DefaultView.RowFilter = filtroConcepto.Compose(New AdoFilterComposer)
                        For Each drCosteCompraAlbaran In dtCosteAlbaranesCompra.DefaultView
                            CosteAlbaranesCompra += Nz(drCosteCompraAlbaran.Row("ImporteA"), 0)
                        Next
                    End If

                    If Not dtCosteFacturas Is Nothing AndAlso dtCosteFacturas.Rows.Count > 0 Then
                        Dim drCosteFacturas As DataRowView
                        dtCosteFacturas.DefaultView.RowFilter = filtroConcepto.Compose(New AdoFilterComposer)
                        For Each drCosteFacturas In dtCosteFacturas.DefaultView
                            CosteFacturasCompra += Nz(drCosteFacturas.Row("ImporteA"), 0)
                        Next
                    End If

                    ' Actual revenue is orders plus delivery notes plus invoices. Actual cost
                    ' comes from the purchase documents; only when those sum to exactly 0 is the
                    ' cost estimated from the sales documents' cost prices.
                    desviacion = VentaCurso + AlbaranPendiente + Facturado
                    total = CostePedidosCompra + CosteAlbaranesCompra + CosteFacturasCompra

                    If total = 0 Then
                        total = CosteVentaCurso + CosteAlbaranPendiente + CosteFacturado
                    End If

                    Dim drTotal As DataRow = dt.NewRow
                    drTotal("IDConcepto") = drConcepto("IDConcepto")
                    drTotal("DescConcepto") = Nz(drConcepto("DescConcepto"), Nothing)
                    drTotal("FacturacionPrevista") = drConcepto("ImpOfertaVentaA")
                    drTotal("VentaCurso") = VentaCurso
                    drTotal("AlbaranPendiente") = AlbaranPendiente
                    drTotal("FacturacionReal") = Facturado

                    drTotal("CosteEstimado") = drConcepto("ImpCosteOfertaA")
                    drTotal("CosteReal") = total

                    drTotal("MargenEstimado") = drConcepto("MargenOfertatrabajo")

                    drTotal("Desviacion") = 0
                    If Not desviacion = 0 Then
                        ' The deviation is relative to actual revenue: revenue 1000 and forecast
                        ' 800 give 100 × (1000 − 800) / 1000 = 20. With no revenue it stays 0.
                        drTotal("Desviacion") = 100 * ((desviacion - drTotal("FacturacionPrevista")) / desviacion)
                    End If

                    drTotal("MargenReal") = 0
                    If Not desviacion = 0 Then
                        ' The real margin is taken over revenue: revenue 1000 and cost 600 give
                        ' 100 × 400 / 1000 = 40.
                        drTotal("MargenReal") = (100 * ((desviacion - total) / desviacion))
                    End If
                    dt.Rows.Add(drTotal)

                    ' The totals row accumulates only the amount columns. Its percentages are
                    ' recomputed from the sums after the loop, not added up.
                    drSuma("FacturacionPrevista") += drTotal("FacturacionPrevista")
                    drSuma("VentaCurso") += drTotal("VentaCurso")
                    drSuma("AlbaranPendiente") += drTotal("AlbaranPendiente")
                    drSuma("FacturacionReal") += drTotal("FacturacionReal")
                    drSuma("CosteEstimado") += drTotal("CosteEstimado")
                    drSuma("CosteReal") += drTotal("CosteReal")

                Next


                'suma
                desviacion = drSuma("VentaCurso") + drSuma("AlbaranPendiente") + drSuma("FacturacionReal")

                drSuma("Desviacion") = 0
                If Not desviacion = 0 Then
                    drSuma("Desviacion") = 100 * ((desviacion - drSuma("FacturacionPrevista")) / desviacion)
                End If

                drSuma("MargenEstimado") = 0

                If drSuma("FacturacionPrevista") <> 0 Then
                    ' The total estimated margin comes from the summed forecast and estimated
                    ' cost, for example 800 forecast and 500 cost give 37.5.
                    drSuma("MargenEstimado") = (100 * ((drSuma("FacturacionPrevista") - drSuma("CosteEstimado")) / drSuma("FacturacionPrevista")))
                End If

                drSuma("MargenReal") = 0

                If Not desviacion = 0 Then
                    drSuma("MargenReal") = (100 * ((desviacion - drSuma("CosteReal")) / desviacion))
                End If

                dtTotales.Rows.Add(drSuma)

            End If
        End If

        oDataSet.Tables.Add(dtTotales)
        Return oDataSet

    End Function

    ''' <summary>
    ''' Produces one Detalle row and one Totales row for the whole offer. Only document lines
    ''' without a concept are counted. No stored estimates exist here, so FacturacionPrevista,
    ''' CosteEstimado and MargenEstimado are written as 0.
    ''' </summary>
    <Task()> Public Shared Function DesgloseSinConceptos(ByVal IDOfertaComercial As Integer, ByVal services As ServiceProvider) As DataSet
        Dim oDataSet As New DataSet
        Dim dt As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf CreateDataTableDesgloseEconomico, Nothing, services)

        Dim dtTotales As DataTable = dt.Clone
        dtTotales.TableName = "Totales"

        oDataSet.Tables.Add(dt)
        oDataSet.Tables.Add(dtTotales)

        Dim drOfertaComercial As DataRow
        Dim cambioA As Double
        Dim cambioB As Double
        If IDOfertaComercial > 0 Then
            Dim oOfertaComercialCabecera As New OfertaComercialCabecera
            drOfertaComercial = oOfertaComercialCabecera.GetItemRow(IDOfertaComercial)
            If Not drOfertaComercial Is Nothing Then
                cambioA = drOfertaComercial("CambioA")
                cambioB = drOfertaComercial("CambioB")
            End If
            If cambioA <= 0 Then cambioA = 1
            If cambioB <= 0 Then cambioB = 1

            Dim oFiltro As New NumberFilterItem("IDOfertaComercial", IDOfertaComercial)

            Dim dtFacturacionPedidosVenta As DataTable = New DataEngine().Filter("vNegOfertaComercialPedidoVenta", oFiltro)
            Dim dtVentaCursoAlbaranes As DataTable = New DataEngine().Filter("vNegOfertaComercialAlbaranVenta", oFiltro)
            Dim dtFacturacionFacturas As DataTable = New DataEngine().Filter("vNegOfertaComercialFacturaVenta", oFiltro)

            Dim dtCostePedidosCompra As DataTable = New DataEngine().Filter("vNegOfertaComercialPedidoCompra", oFiltro)
            Dim dtCosteAlbaranesCompra As DataTable = New DataEngine().Filter("vNegOfertaComercialAlbaranCompra", oFiltro)
            Dim dtCosteFacturas As DataTable = New DataEngine().Filter("vNegOfertaComercialFacturaCompra", oFiltro)

            Dim drSuma As DataRow = dtTotales.NewRow

            ' Only source rows whose IDConcepto is null are counted.
            Dim filtroConcepto As IsNullFilterItem = New IsNullFilterItem("IDConcepto", True)

            Dim VentaCurso As Double = 0
            Dim CosteVentaCurso As Double = 0
            Dim AlbaranPendiente As Double = 0
            Dim CosteAlbaranPendiente As Double = 0
            Dim Facturado As Double = 0
            Dim CosteFacturado As Double = 0
            Dim desviacion As Double = 0
            Dim total As Double = 0
            Dim CostePedidosCompra As Double = 0
            Dim CosteAlbaranesCompra As Double = 0
            Dim CosteFacturasCompra As Double = 0


            If Not dtFacturacionPedidosVenta Is Nothing AndAlso dtFacturacionPedidosVenta.Rows.Count > 0 Then
                Dim drVentaCurso As DataRowView
                dtFacturacionPedidosVenta.DefaultView.RowFilter = filtroConcepto.Compose(New AdoFilterComposer)
                For Each drVentaCurso In dtFacturacionPedidosVenta.DefaultView
                    VentaCurso += Nz(drVentaCurso.Row("ImporteA"), 0)
                    CosteVentaCurso += Nz(drVentaCurso.Row("QPedida"), 0) * (Nz(drVentaCurso.Row("PrecioCosteA"), 0) / cambioA)
                Next
            End If

            If Not dtVentaCursoAlbaranes Is Nothing AndAlso dtVentaCursoAlbaranes.Rows.Count > 0 Then
                Dim drVentaCursoAlbaran As DataRowView
                dtVentaCursoAlbaranes.DefaultView.RowFilter = filtroConcepto.Compose(New AdoFilterComposer)
                For Each drVentaCursoAlbaran In dtVentaCursoAlbaranes.DefaultView
                    AlbaranPendiente += Nz(drVentaCursoAlbaran.Row("ImporteA"), 0)
                    CosteAlbaranPendiente += Nz(drVentaCursoAlbaran.Row("QServida"), 0) * (Nz(drVentaCursoAlbaran.Row("PrecioCosteA"), 0) / cambioA)
                Next
            End If

            If Not dtFacturacionFacturas Is Nothing AndAlso dtFacturacionFacturas.Rows.Count > 0 Then
                Dim drFacturacion As DataRowView
                dtFacturacionFacturas.DefaultView.RowFilter = filtroConcepto.Compose(New AdoFilterComposer)
                For Each drFacturacion In dtFacturacionFacturas.DefaultView
                    Facturado += Nz(drFacturacion.Row("ImporteA"), 0)
                    CosteFacturado += Nz(drFacturacion.Row("Cantidad"), 0) * (Nz(drFacturacion.Row("PrecioCosteA"), 0) / cambioA)
                Next
            End If

            If Not dtCostePedidosCompra Is Nothing AndAlso dtCostePedidosCompra.Rows.Count > 0 Then
                Dim drCosteCompra As DataRowView
                dtCostePedidosCompra.DefaultView.RowFilter = filtroConcepto.Compose(New AdoFilterComposer)
                For Each drCosteCompra In dtCostePedidosCompra.DefaultView
                    CostePedidosCompra += Nz(drCosteCompra.Row("ImporteA"), 0)
                Next
            End If

            If Not dtCosteAlbaranesCompra Is Nothing AndAlso dtCosteAlbaranesCompra.Rows.Count > 0 Then
                Dim drCosteCompraAlbaran As DataRowView
                dtCosteAlbaranesCompra.DefaultView.RowFilter = filtroConcepto.Compose(New AdoFilterComposer)
                For Each drCosteCompraAlbaran In dtCosteAlbaranesCompra.DefaultView
                    CosteAlbaranesCompra += Nz(drCosteCompraAlbaran.Row("ImporteA"), 0)
                Next
            End If

            If Not dtCosteFacturas Is Nothing AndAlso dtCosteFacturas.Rows.Count > 0 Then
                Dim drCosteFacturas As DataRowView
                dtCosteFacturas.DefaultView.RowFilter = filtroConcepto.Compose(New AdoFilterComposer)
                For Each drCosteFacturas In dtCosteFacturas.DefaultView
                    CosteFacturasCompra += Nz(drCosteFacturas.Row("ImporteA"), 0)
                Next
            End If


            desviacion = VentaCurso + AlbaranPendiente + Facturado
            total = CostePedidosCompra + CosteAlbaranesCompra + CosteFacturasCompra

            If total = 0 Then
                total = CosteVentaCurso + CosteAlbaranPendiente + CosteFacturado
            End If

            Dim drTotal As DataRow = dt.NewRow
            drTotal("FacturacionPrevista") = 0
            drTotal("VentaCurso") = VentaCurso
            drTotal("AlbaranPendiente") = AlbaranPendiente
            drTotal("FacturacionReal") = Facturado

            drTotal("CosteEstimado") = 0
            drTotal("CosteReal") = total

            drTotal("MargenEstimado") = 0
            drTotal("Desviacion") = 0

            If Not desviacion = 0 Then
                ' Here the deviation is forecast minus actual, over actual. With forecast 0, it is
                ' −100 whenever there is revenue: revenue 1000 gives 100 × (0 − 1000) / 1000 =
                ' −100.
                drTotal("Desviacion") = 100 * ((drTotal("FacturacionPrevista") - desviacion) / desviacion)
            End If

            drTotal("MargenReal") = 0
            If Not total = 0 Then
                ' This margin is taken over cost rather than revenue: revenue 1000 and cost 600
                ' give 100 × 400 / 600 ≈ 66.67, where Desglose would show 40.
                drTotal("MargenReal") = (100 * ((desviacion - total) / total))
            End If
            dt.Rows.Add(drTotal)

            drSuma("FacturacionPrevista") += drTotal("FacturacionPrevista")
            drSuma("VentaCurso") += drTotal("VentaCurso")
            drSuma("AlbaranPendiente") += drTotal("AlbaranPendiente")
            drSuma("FacturacionReal") += drTotal("FacturacionReal")
            drSuma("CosteEstimado") += drTotal("CosteEstimado")
            drSuma("CosteReal") += drTotal("CosteReal")

            'suma
            desviacion = drSuma("VentaCurso") + drSuma("AlbaranPendiente") + drSuma("FacturacionReal")
            drSuma("Desviacion") = 0
            If Not desviacion = 0 Then
                drSuma("Desviacion") = 100 * ((drSuma("FacturacionPrevista") - desviacion) / desviacion)
            End If

            drSuma("MargenEstimado") = 0
            If drSuma("CosteEstimado") <> 0 Then
                ' The estimated total margin is computed only when CosteEstimado is non-zero. This
                ' routine writes 0 there, so it stays 0.
                drSuma("MargenEstimado") = (100 * ((drSuma("FacturacionPrevista") - drSuma("CosteEstimado")) / drSuma("CosteEstimado")))
            End If

            drSuma("MargenReal") = 0
            If drSuma("CosteReal") <> 0 Then
                drSuma("MargenReal") = (100 * ((desviacion - drSuma("CosteReal")) / drSuma("CosteReal")))
            End If

            dtTotales.Rows.Add(drSuma)
        End If


        Return oDataSet
    End Function

    ''' <summary>
    ''' Defines the Detalle schema shared by both breakdowns. The obj argument is not read.
    ''' </summary>
    <Task()> Public Shared Function CreateDataTableDesgloseEconomico(ByVal obj As Object, ByVal services As ServiceProvider) As DataTable

        Dim dt As New DataTable

        dt.Columns.Add("IDConcepto", GetType(String))
        dt.Columns.Add("DescConcepto", GetType(String))
        dt.Columns.Add("FacturacionPrevista", GetType(Double))
        dt.Columns.Add("VentaCurso", GetType(Double))
        dt.Columns.Add("AlbaranPendiente", GetType(Double))
        dt.Columns.Add("FacturacionReal", GetType(Double))
        dt.Columns.Add("Desviacion", GetType(Double))
        dt.Columns.Add("CosteEstimado", GetType(Double))
        dt.Columns.Add("CosteReal", GetType(Double))
        dt.Columns.Add("MargenEstimado", GetType(Double))
        dt.Columns.Add("MargenReal", GetType(Double))

        Dim column As DataColumn
        For Each column In dt.Columns
            If column.DataType.Equals(GetType(Double)) Then
                ' Double columns default to 0, so a new row can be accumulated with += and unset
                ' amounts show 0 rather than DBNull.
                column.DefaultValue = 0
            End If
        Next

        dt.TableName = "Detalle"

        Return dt
    End Function

    ''' <summary>
    ''' For every offer returned by the query view, ordered by number and revision, this appends
    ''' actual revenue, actual cost, real margin and margin deviation. The source views are read
    ''' once, with an in-list filter over all offer ids, and then narrowed per offer with a
    ''' RowFilter.
    ''' </summary>
    <Task()> Public Shared Function ConsultaDesgloseEconomico(ByVal WhereFilter As Filter, ByVal services As ServiceProvider) As DataTable
        Dim dtRDOfertas As DataTable = New BE.DataEngine().Filter("vFrmOfertaComercialConsulta", WhereFilter, , "NumOferta, RevOferta")
        If dtRDOfertas.Rows.Count > 0 Then
            Dim idOfertas As Object() = New Object() {}
            Dim drOferta As DataRow
            For Each drOferta In dtRDOfertas.Rows
                ' The id array starts empty (UBound −1) and grows by one slot per offer, so the
                ' first pass ReDims it to index 0.
                ReDim Preserve idOfertas(UBound(idOfertas) + 1)
                idOfertas(UBound(idOfertas)) = drOferta("IDOfertaComercial")
            Next

            If idOfertas.Length > 0 Then

                Dim oFiltro As New Filter
                oFiltro.Add(New InListFilterItem("IDOfertaComercial", idOfertas, FilterType.Numeric))

                Dim dtFacturacionPedidosVenta As DataTable = New DataEngine().Filter("vNegOfertaComercialPedidoVenta", oFiltro)
                Dim dtVentaCursoAlbaranes As DataTable = New DataEngine().Filter("vNegOfertaComercialAlbaranVenta", oFiltro)
                Dim dtFacturacionFacturas As DataTable = New DataEngine().Filter("vNegOfertaComercialFacturaVenta", oFiltro)

                Dim dtCostePedidosCompra As DataTable = New DataEngine().Filter("vNegOfertaComercialPedidoCompra", oFiltro)
                Dim dtCosteAlbaranesCompra As DataTable = New DataEngine().Filter("vNegOfertaComercialAlbaranCompra", oFiltro)
                Dim dtCosteFacturas As DataTable = New DataEngine().Filter("vNegOfertaComercialFacturaCompra", oFiltro)

                dtRDOfertas.Columns.Add("VentaReal", GetType(Double))
                dtRDOfertas.Columns.Add("CosteReal", GetType(Double))
                dtRDOfertas.Columns.Add("MargenReal", GetType(Double))
                dtRDOfertas.Columns.Add("DesviacionMargen", GetType(Double))

                Dim oFiltroExterior As New Filter
                Dim drOferta2 As DataRow
                For Each drOferta2 In dtRDOfertas.Rows

                    Dim VentaCurso As Double = 0
                    Dim CosteVentaCurso As Double = 0
                    Dim AlbaranPendiente As Double = 0
                    Dim CosteAlbaranPendiente As Double = 0
                    Dim Facturado As Double = 0
                    Dim CosteFacturado As Double = 0
                    Dim CostePedidosCompra As Double = 0
                    Dim CosteAlbaranesCompra As Double = 0
                    Dim CosteFacturasCompra As Double = 0

                    Dim cambioA As Double = CType(drOferta2("CambioA"), Double)

                    ' An offer with CambioA 0 is not summed at all and gets 0 revenue and cost,
                    ' which keeps the cost estimates from dividing by zero.
                    If Not cambioA = 0 Then

                        oFiltroExterior.Clear()
                        oFiltroExterior.Add(New NumberFilterItem("IDOfertaComercial", drOferta2("IDOfertaComercial")))

                        'DATOS VENTA
                        'PEDIDOS DE VENTA EN CURSO
                        Dim drVentaCursoPVenta As DataRowView
                        dtFacturacionPedidosVenta.DefaultView.RowFilter = oFiltroExterior.Compose(New AdoFilterComposer)
                        For Each drVentaCursoPVenta In dtFacturacionPedidosVenta.DefaultView
                            VentaCurso += Nz(drVentaCursoPVenta.Row("ImporteA"), 0)
                            CosteVentaCurso += Nz(drVentaCursoPVenta.Row("QPedida"), 0) * (Nz(drVentaCursoPVenta.Row("PrecioCosteA"), 0) / cambioA)
                        Next

                        'ALBARANES PENDIENTES
                        Dim drVentaCursoAlbaran As DataRowView
                        dtVentaCursoAlbaranes.DefaultView.RowFilter = oFiltroExterior.Compose(New AdoFilterComposer)
                        For Each drVentaCursoAlbaran In dtVentaCursoAlbaranes.DefaultView
                            AlbaranPendiente += Nz(drVentaCursoAlbaran.Row("ImporteA"), 0)
                            CosteAlbaranPendiente += Nz(drVentaCursoAlbaran.Row("QServida"), 0) * (Nz(drVentaCursoAlbaran.Row("PrecioCosteA"), 0) / cambioA)
                        Next

                        'FACTURAS DE VENTA
                        Dim dRDFacturas As DataRowView
                        dtFacturacionFacturas.DefaultView.RowFilter = oFiltroExterior.Compose(New AdoFilterComposer)
                        For Each dRDFacturas In dtFacturacionFacturas.DefaultView
                            Facturado += Nz(dRDFacturas.Row("ImporteA"), 0)
                            CosteFacturado += Nz(dRDFacturas.Row("Cantidad"), 0) * (Nz(dRDFacturas.Row("PrecioCosteA"), 0) / cambioA)
                        Next

                        'DATOS COMPRA
                        'PEDIDOS DE COMPRA
                        If Not dtCostePedidosCompra Is Nothing AndAlso dtCostePedidosCompra.Rows.Count > 0 Then
                            Dim dRDPCompra As DataRowView
                            dtCostePedidosCompra.DefaultView.RowFilter = oFiltroExterior.Compose(New AdoFilterComposer)
                            For Each dRDPCompra In dtCostePedidosCompra.DefaultView
                                CostePedidosCompra += Nz(dRDPCompra.Row("ImporteA"), 0)
                            Next
                        End If

                        'ALBARANES DE COMPRA
                        If Not dtCosteAlbaranesCompra Is Nothing AndAlso dtCosteAlbaranesCompra.Rows.Count > 0 Then
                            Dim dRDAlbaran As DataRowView
                            dtCosteAlbaranesCompra.DefaultView.RowFilter = oFiltroExterior.Compose(New AdoFilterComposer)
                            For Each dRDAlbaran In dtCosteAlbaranesCompra.DefaultView
                                CosteAlbaranesCompra += Nz(dRDAlbaran.Row("ImporteA"), 0)
                            Next
                        End If

                        'FACTURAS DE COMPRA
                        If Not dtCosteFacturas Is Nothing AndAlso dtCosteFacturas.Rows.Count > 0 Then
                            Dim dtDesvCposFacturas As DataRowView
                            dtCosteFacturas.DefaultView.RowFilter = oFiltroExterior.Compose(New AdoFilterComposer)
                            For Each dtDesvCposFacturas In dtCosteFacturas.DefaultView
                                CosteFacturasCompra += Nz(dtDesvCposFacturas.Row("ImporteA"), 0)
                            Next
                        End If
                    End If

                    Dim VentaReal As Double = VentaCurso + AlbaranPendiente + Facturado
                    Dim CosteReal As Double = CostePedidosCompra + CosteAlbaranesCompra + CosteFacturasCompra
                    ' As in the breakdowns, the cost is estimated from sales cost prices only when
                    ' the purchase documents sum to exactly 0.
                    If CosteReal = 0 Then
                        CosteReal = CosteVentaCurso + CosteAlbaranPendiente + CosteFacturado
                    End If
                    drOferta2("VentaReal") = VentaReal
                    drOferta2("CosteReal") = CosteReal

                    Dim OfertaConceptos As New Business.General.Comunes.DatosCalculoMargen(VentaReal, CosteReal)
                    drOferta2("MargenReal") = 0
                    ' The real margin is calculated only when cost is non-zero, and the deviation
                    ' only when the real margin is non-zero. Both go through CalcularMargen, the
                    ' deviation with the estimated MargenOfertatrabajo as the first input and the
                    ' real margin as the second.
                    If Not CosteReal = 0 Then
                        drOferta2("MargenReal") = ProcessServer.ExecuteTask(Of Business.General.Comunes.DatosCalculoMargen, Double) _
                                                            (AddressOf Business.General.Comunes.CalcularMargen, OfertaConceptos, services)
                    End If

                    drOferta2("DesviacionMargen") = 0
                    If drOferta2("MargenReal") <> 0 Then
                        Dim oDatosDesviacion As New Business.General.Comunes.DatosCalculoMargen(drOferta2("MargenOfertatrabajo"), drOferta2("MargenReal"))
                        drOferta2("DesviacionMargen") = ProcessServer.ExecuteTask(Of Business.General.Comunes.DatosCalculoMargen, Double) _
                                                    (AddressOf Business.General.Comunes.CalcularMargen, oDatosDesviacion, services)
                    End If
                Next

            End If
        End If

        Return dtRDOfertas

    End Function

#End Region

#Region " Seguimiento de Venta "

    ''' <summary>
    ''' Bundles the purchase follow-up and then the sales follow-up into one DataSet, in that table
    ''' order.
    ''' </summary>
    <Task()> Public Shared Function Seguimiento(ByVal IDOfertaComercial As Integer, ByVal services As ServiceProvider) As DataSet
        Dim dtCompras As DataTable
        dtCompras = ProcessServer.ExecuteTask(Of Integer, DataTable)(AddressOf SeguimientoCompras, IDOfertaComercial, services)

        Dim dtVentas As DataTable
        dtVentas = ProcessServer.ExecuteTask(Of Integer, DataTable)(AddressOf SeguimientoVentas, IDOfertaComercial, services)

        Dim oDataSet As DataSet = New DataSet
        oDataSet.Tables.Add(dtCompras)
        oDataSet.Tables.Add(dtVentas)
        Return oDataSet
    End Function

    ''' <summary>
    ''' Returns the sales documents linked to the offer from the follow-up view, or Nothing for a
    ''' non-positive id; the purchase and project variants below follow the same rule.
    ''' </summary>
    <Task()> Public Shared Function SeguimientoVentas(ByVal IDOfertaComercial As Integer, ByVal services As ServiceProvider) As DataTable

        If IDOfertaComercial > 0 Then
            Return New DataEngine().Filter("vNegOfertaComercialSeguimientoVenta", New NumberFilterItem("IDOfertaComercial", IDOfertaComercial))
        Else
            Return Nothing
        End If

    End Function

    <Task()> Public Shared Function SeguimientoCompras(ByVal IDOfertaComercial As Integer, ByVal services As ServiceProvider) As DataTable

        If IDOfertaComercial > 0 Then
            Return New DataEngine().Filter("vNegOfertaComercialSeguimientoCompra", New NumberFilterItem("IDOfertaComercial", IDOfertaComercial))
        Else
            Return Nothing
        End If

    End Function

    <Task()> Public Shared Function SeguimientoProyectos(ByVal IDOfertaComercial As Integer, ByVal services As ServiceProvider) As DataTable

        If IDOfertaComercial > 0 Then
            Return New DataEngine().Filter("vNegOfertaComercialSeguimientoProyectos", New NumberFilterItem("IDOfertaComercial", IDOfertaComercial))

        Else
            Return Nothing
        End If

    End Function

#End Region

#Region "Consultas específicas sobre el detalle de la oferta."

    ''' <summary>
    ''' Returns True when any line, optionally restricted to one concept, has its client already
    ''' updated, a completed sale or a completed purchase. The three queries run in that order and
    ''' stop at the first hit. A non-positive id returns False.
    ''' </summary>
    <Task()> Public Shared Function OfertaEnCurso(ByVal DatosComercial As OfertaComercialCabecera.DataComercial, ByVal services As ServiceProvider) As Boolean

        Dim Cambiar As Boolean
        If DatosComercial.IDOfertaComercial > 0 Then
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDOfertaComercial", DatosComercial.IDOfertaComercial))
            If Len(DatosComercial.concepto) > 0 Then f.Add(New StringFilterItem("IDConcepto", DatosComercial.concepto))
            Dim oDet As New OfertaComercialDetalle
            Dim dt As DataTable
            Dim Filtro1 As New NumberFilterItem("EstadoCliente", enumocdEstadoCliente.Actualizado)

            ' f2 combines the base filter with one state condition at a time; clearing and
            ' rebuilding it leaves the offer/concept filter f intact for the next query.
            Dim f2 As New Filter
            f2.Add(f)
            f2.Add(Filtro1)
            dt = oDet.Filter(f2)
            If dt.Rows.Count > 0 Then
                Cambiar = True
            Else
                Dim Filtro2 As New NumberFilterItem("EstadoVenta", enumocdEstadoCompraVenta.Completado)
                f2.Clear()
                f2.Add(f)
                f2.Add(Filtro2)
                dt = oDet.Filter(f2)
                If dt.Rows.Count > 0 Then
                    Cambiar = True
                Else
                    Dim Filtro3 As New NumberFilterItem("EstadoCompra", enumocdEstadoCompraVenta.Completado)
                    f2.Clear()
                    f2.Add(f)
                    f2.Add(Filtro3)
                    dt = oDet.Filter(f2)
                    Cambiar = dt.Rows.Count > 0

                End If
            End If
        End If

        Return Cambiar

    End Function

#End Region

#Region "DatosComercial"

    ''' <summary>
    ''' Argument carrier for OfertaEnCurso and the copy routines. It holds the source offer id, the
    ''' new header table when copying, and an optional concept that narrows OfertaEnCurso.
    ''' </summary>
    Public Class DataComercial

        Public IDOfertaComercial As Integer
        Public oferta As DataTable
        Public concepto As String

        Public Sub New()
            MyBase.New()
        End Sub


        Public Sub New(ByVal IDOfertaComercial As Integer)
            MyBase.New()
            Me.IDOfertaComercial = IDOfertaComercial
        End Sub


        Public Sub New(ByVal IDOfertaComercial As Integer, ByVal oferta As DataTable)
            MyBase.New()
            Me.IDOfertaComercial = IDOfertaComercial
            Me.oferta = oferta
        End Sub

    End Class

#End Region

#Region "Crear Oferta Comercial"

    ''' <summary>
    ''' Input for CrearOfertaComercial. When idContador is given, it overrides the counter on the
    ''' new row.
    ''' </summary>
    <Serializable()> Public Class DataCrearOfertaComercial

        Public idEmpresa As String
        Public idOportunidad As Integer
        Public idContador As String

        Public Sub New(ByVal idEmpresa As String, ByVal idOportunidad As Integer, Optional ByVal idContador As String = Nothing)
            Me.idEmpresa = idEmpresa
            Me.idOportunidad = idOportunidad
            Me.idContador = idContador
        End Sub

    End Class

    ''' <summary>
    ''' Creates and saves an offer for a CRM company. The description uses the company name and,
    ''' when the opportunity has a product, the product name. If the company has a linked client,
    ''' the client rule fills payment, shipping and currency. The offer and the opportunity's link
    ''' to it are saved in one transaction. Returns Nothing when the company does not exist.
    ''' </summary>
    <Task()> Public Shared Function CrearOfertaComercial(ByVal data As DataCrearOfertaComercial, ByVal services As ServiceProvider) As DataTable
        Dim dtCrearOfertaComercial As DataTable
        Dim dtCheckEmpresa As DataTable
        Dim oEmpresa As New Empresa

        dtCheckEmpresa = oEmpresa.SelOnPrimaryKey(data.idEmpresa)
        If dtCheckEmpresa.Rows.Count > 0 Then
            Dim oOfertaComercial As New OfertaComercialCabecera
            Dim oParametro As New Business.General.Parametro()
            Dim TipoOferta As String = oParametro.TipoOfertaComercialPredeterminado

            Dim IDCliente As String = ProcessServer.ExecuteTask(Of Business.CRM.EmpresaCategoria.DataEmpresaCategoria, String) _
            (AddressOf Business.CRM.EmpresaCategoria.GetValorEntidad, _
             New Business.CRM.EmpresaCategoria.DataEmpresaCategoria(data.idEmpresa, GetType(Business.Negocio.Cliente).Name), services)

            Dim oEmpresaOportunidad As New EmpresaOportunidad
            Dim dtOportunidad As DataTable = oEmpresaOportunidad.SelOnPrimaryKey(data.idOportunidad)
            ' Example: company A with an opportunity for product B gives "Oferta realizada para la
            ' Empresa -A- del producto -B". Without a product, or with an unknown product, only
            ' the company part is used.
            Dim DescOferta As String = "Oferta realizada para la Empresa -" & dtCheckEmpresa.Rows(0)("DescEmpresa")
            If dtOportunidad.Rows.Count > 0 AndAlso Length(dtOportunidad.Rows(0)("IDProducto")) > 0 Then
                Dim oProducto As New Producto
                Dim dtProducto As DataTable
                dtProducto = oProducto.SelOnPrimaryKey(dtOportunidad.Rows(0)("IDProducto"))
                If dtProducto.Rows.Count > 0 Then
                    DescOferta = DescOferta & "- del producto -" & dtProducto.Rows(0)("DescProducto")
                End If
            End If

            dtCrearOfertaComercial = oOfertaComercial.AddNewForm()

            If Length(data.idContador) > 0 Then
                If Length(dtCrearOfertaComercial.Rows(0)("IDContador")) = 0 OrElse dtCrearOfertaComercial.Rows(0)("IDContador") <> data.idContador Then
                    dtCrearOfertaComercial.Rows(0)("IDContador") = data.idContador
                End If
            End If

            dtCrearOfertaComercial.Rows(0)("IDTipoOferta") = TipoOferta
            dtCrearOfertaComercial.Rows(0)("IDEmpresa") = data.idEmpresa
            dtCrearOfertaComercial.Rows(0)("DescOfertaComercial") = DescOferta
            If Length(IDCliente) > 0 Then
                dtCrearOfertaComercial.Rows(0)("IDCliente") = IDCliente
                Dim oOfertaComercialCabecera As New OfertaComercialCabecera
                ' The rule runs without a context and writes into the row directly. It can raise
                ' an error for a blocked client, or for one without a default shipping address,
                ' before anything is saved.
                oOfertaComercialCabecera.ApplyBusinessRule("IDCliente", dtCrearOfertaComercial.Rows(0)("IDCliente"), dtCrearOfertaComercial.Rows(0), Nothing)
            End If
            dtCrearOfertaComercial.Rows(0)("VigenciaQConsumida") = True

            AdminData.BeginTx()
            oOfertaComercial.Update(dtCrearOfertaComercial)
            ' The opportunity is linked only after the offer has been written, inside the same
            ' transaction, using the offer's IDOfertaComercial.
            If dtOportunidad.Rows.Count > 0 Then
                dtOportunidad.Rows(0)("IDOfertaComercial") = dtCrearOfertaComercial.Rows(0)("IDOfertaComercial")
                oEmpresaOportunidad.Update(dtOportunidad)
            End If
            AdminData.CommitTx()

            Return dtCrearOfertaComercial
        Else
            Return Nothing
        End If
    End Function

#End Region

#Region "Generar Obra Devengado"

    Partial Public Class DataInsertarArticuloEnObra
        Public IDObra As Integer
        Public IDTipoObra As String
        Public IDArticulo As String
        Public DescArticulo As String
        Public IDUdVenta As String
        Public Cantidad As Double
        Public IDTrabajoPadre As Integer?
        Public CodTrabajoPadre As String
        Public QPrevTrabajo As Double?
        ''' <summary>
        ''' RowDetalle, EstadoGenerado, IDEvaluador and ContextObra are set after construction by
        ''' GenerarObraDesdeOfertaComercial, once for each offer article line.
        ''' </summary>
        Public RowDetalle As DataRow
        Public ContextObra As BusinessData
        Public EstadoGenerado As Boolean
        Public IDEvaluador As Integer?
        Public Trabajos As DataTable
        Public Materiales As DataTable
    End Class

    ''' <summary>
    ''' Creates a project from the offer's article lines with estimated consumption above 0. It
    ''' builds the project header from the offer, adds entries per line through
    ''' InsertarArticuloEnObra, then saves everything and links the project on the offer in one
    ''' transaction. It returns the new IDObra, or -1 when that is null. If the header is not found,
    ''' it falls through and returns the Integer default 0.
    ''' </summary>
    <Task()> Public Shared Function GenerarObraDesdeOfertaComercial(ByVal IDOfertaComercial As Integer, ByVal services As ServiceProvider) As Integer

        Dim f As New Filter
        f.Add(New NumberFilterItem("IDOfertaComercial", IDOfertaComercial))
        f.Add(New NumberFilterItem("QEstimadaConsumo", FilterOperator.GreaterThan, 0))
        Dim dtOfertaComercialDetalle As DataTable = New BE.DataEngine().Filter("vFrmMntoOfertaComercialArticulo", f, , , , False)
        If dtOfertaComercialDetalle.Rows.Count > 0 Then
            Dim dtOfertaComercialCabecera As DataTable = New OfertaComercialCabecera().SelOnPrimaryKey(IDOfertaComercial)
            If dtOfertaComercialCabecera.Rows.Count > 0 Then

                ' The error is raised before anything is built, so an offer already linked to a
                ' project cannot produce a second one through this routine.
                If Length(dtOfertaComercialCabecera.Rows(0)("IDObra")) > 0 Then
                    ApplicationService.GenerateError("La Oferta ya tiene asignado un Proyecto. Revise sus datos en la pestaña de seguimiento.")
                End If

                Dim oObraCabecera As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraCabecera")
                Dim dtObraCabecera As DataTable = oObraCabecera.AddNewForm()
                ' No counter is used: the project number is built from the offer as
                ' "NumOferta/RevOferta", so number N1 at revision 2 gives "N1/2".
                dtObraCabecera.Rows(0)("IDContador") = DBNull.Value

                dtObraCabecera.Rows(0)("NObra") = dtOfertaComercialCabecera.Rows(0)("NumOferta") & "/" & dtOfertaComercialCabecera.Rows(0)("RevOferta") & String.Empty


                If Length(dtOfertaComercialCabecera.Rows(0)("DescOfertaComercial")) > 0 Then
                    dtObraCabecera.Rows(0)("DescObra") = dtOfertaComercialCabecera.Rows(0)("DescOfertaComercial")
                Else
                    dtObraCabecera.Rows(0)("DescObra") = dtOfertaComercialCabecera.Rows(0)("NumOferta") & "/" & dtOfertaComercialCabecera.Rows(0)("RevOferta") & String.Empty
                End If


                Dim oParametros As New Business.General.Parametro
                dtObraCabecera.Rows(0)("IDTipoObra") = oParametros.TipoProyectoPredeterminado()
                dtObraCabecera.Rows(0)("TipoMnto") = enumTipoObra.Manual


                Dim oBuContext As New BusinessData
                ' The client rule runs first, then payment form and condition, so any payment
                ' values the client rule writes are replaced by the offer's own. Centre and
                ' currency follow.
                oObraCabecera.ApplyBusinessRule("IDCliente", dtOfertaComercialCabecera.Rows(0)("IDCliente"), dtObraCabecera.Rows(0), oBuContext)
                oObraCabecera.ApplyBusinessRule("IDFormaPago", dtOfertaComercialCabecera.Rows(0)("IDFormaPago"), dtObraCabecera.Rows(0), oBuContext)
                oObraCabecera.ApplyBusinessRule("IDCondicionPago", dtOfertaComercialCabecera.Rows(0)("IDCondicionPago"), dtObraCabecera.Rows(0), oBuContext)


                oObraCabecera.ApplyBusinessRule("IDCentroGestion", dtOfertaComercialCabecera.Rows(0)("IDCentroGestion"), dtObraCabecera.Rows(0), oBuContext)
                oObraCabecera.ApplyBusinessRule("IDMoneda", dtOfertaComercialCabecera.Rows(0)("IDMoneda"), dtObraCabecera.Rows(0), oBuContext)
                ' The context is built from the project header after the rules, so every line
                ' insertion sees the final client, currency and type.
                Dim contextobra As New BusinessData(dtObraCabecera.Rows(0))

                Dim oObraTrabajo As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraTrabajo")
                Dim dtObraTrabajo As DataTable = oObraTrabajo.AddNew()
                Dim oObraMaterial As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraMaterial")
                Dim dtObraMaterial As DataTable = oObraMaterial.AddNew()


                Dim dr As DataRow
                Dim oDataInsertarArticulo As DataInsertarArticuloEnObra
                For Each dr In dtOfertaComercialDetalle.Rows
                    oDataInsertarArticulo = New DataInsertarArticuloEnObra(dtObraCabecera.Rows(0)("IDObra"), _
                                                                                CType(dtObraCabecera.Rows(0)("IDTipoObra"), String), _
                                                                                CType(dr("IDArticulo"), String), _
                                                                                CType(dr("DescDetalle"), String), _
                                                                                CType(dr("IDUdVenta"), String), _
                                                                                CType(dr("QEstimadaConsumo"), Double), _
                                                                                dtObraTrabajo, _
                                                                                dtObraMaterial, _
                                                                                Nothing, Nothing, Nothing)

                    oDataInsertarArticulo.RowDetalle = dr
                    oDataInsertarArticulo.EstadoGenerado = True
                    ' IDEvaluador is set only when the line has one; otherwise it stays Nothing.
                    If Length(dr("IDEvaluador")) > 0 Then
                        oDataInsertarArticulo.IDEvaluador = dr("IDEvaluador")
                    End If
                    oDataInsertarArticulo.ContextObra = contextobra
                    ProcessServer.ExecuteTask(Of DataInsertarArticuloEnObra)(AddressOf InsertarArticuloEnObra, oDataInsertarArticulo, services)
                Next


                AdminData.BeginTx()
                ' Header, works and materials go into one package, so the project is saved as a
                ' unit before the offer is linked to it.
                Dim w As New UpdatePackage(dtObraCabecera)
                w.Add(dtObraTrabajo)
                w.Add(dtObraMaterial)
                oObraCabecera.Update(w)

                ' The offer is linked only when the saved project header has an IDObra. The offer
                ' update shares the transaction with the project save.
                If Length(dtObraCabecera.Rows(0)("IDObra")) > 0 Then
                    dtOfertaComercialCabecera.Rows(0)("IDObra") = dtObraCabecera.Rows(0)("IDObra")
                    BusinessHelper.UpdateTable(dtOfertaComercialCabecera)
                End If
                AdminData.CommitTx(True)

                Return Nz(dtObraCabecera.Rows(0)("IDObra"), -1)
            End If
        Else
            ApplicationService.GenerateError("No hay datos para crear el Proyecto.")
        End If

    End Function

#End Region

End Class
