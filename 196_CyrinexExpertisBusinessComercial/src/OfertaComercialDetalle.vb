' Business logic for the detail lines of a commercial offer, bound to the tbOfertaComercialDetalle
' entity. It checks the offer state before deletes and edits, gives new lines an autonumeric key,
' and requires a source on each line: a type, tariff, budget or article, with valid discounts and
' an article not blocked for the offer's customer. The field-change rules form a chain over one
' shared data.Current row and data.Context dictionary. A new budget runs the article rule, the
' article rule fills defaults and fetches tariffs, and the quantity, unit, supplier, cost and
' discount rules each end in Calculos.CalcularImporte. The mass-change tasks rewrite the linked
' PresupuestoCosteEstandar rows and push the resulting PVPA into each line's Precio, and
' CambiosMasivos then saves the table. Option Compare Text makes every string = and <> in this
' file case-insensitive, which affects the currency, operation ID and origin comparisons below.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class OfertaComercialDetalle
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    ''' <summary>
    ''' Entity name handed to the BusinessHelper base constructor in New.
    ''' </summary>
    Private Const cnEntidad As String = "tbOfertaComercialDetalle"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Result of DeterminarOrigenDetalle: one value per kind of source field on the line, and
    ''' Desconocido for any combination that matches none of the four patterns.
    ''' </summary>
    Public Enum OrigenDetalle
        Desconocido
        Descuentos
        Tarifas
        Presupuestos
        Articulos
    End Enum

    ''' <summary>
    ''' Determina el origen de la línea de detalle en función de los datos introducidos.
    ''' </summary>
    ''' <param name="current">Objeto Row de línea de detalle de oferta comercial</param>
    ''' <param name="services">Servicios específicos para el proceso comercial</param>
    ''' <returns>Tipo OrigenDetalle.</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function DeterminarOrigenDetalle(ByVal current As IPropertyAccessor, ByVal services As ServiceProvider) As OrigenDetalle

        ' Each branch needs exactly one source field filled, except Presupuestos, which ignores
        ' IDArticulo. A budget line that also carries its article, as CambioPresupuesto leaves it,
        ' therefore still counts as Presupuestos. Example: IDPresupuesto 7 with IDArticulo "A1"
        ' gives Presupuestos, while IDTipo plus IDArticulo gives Desconocido. And does not
        ' short-circuit, so every Length call in a test is evaluated.
        If Length(current("IDTipo")) > 0 And Length(current("IDTarifa")) = 0 And Length(current("IDPresupuesto")) = 0 And Length(current("IDArticulo")) = 0 Then
            Return OrigenDetalle.Descuentos
        ElseIf Length(current("IDTipo")) = 0 And Length(current("IDTarifa")) > 0 And Length(current("IDPresupuesto")) = 0 And Length(current("IDArticulo")) = 0 Then
            Return OrigenDetalle.Tarifas
        ElseIf Length(current("IDTipo")) = 0 And Length(current("IDTarifa")) = 0 And Length(current("IDPresupuesto")) > 0 Then
            Return OrigenDetalle.Presupuestos
        ElseIf Length(current("IDTipo")) = 0 And Length(current("IDTarifa")) = 0 And Length(current("IDPresupuesto")) = 0 And Length(current("IDArticulo")) > 0 Then
            Return OrigenDetalle.Articulos
        Else
            Return OrigenDetalle.Desconocido
        End If

    End Function

#Region " Borrado "

    ''' <summary>
    ''' Adds the offer-state and line-state check on top of the base delete tasks.
    ''' </summary>
    Protected Overloads Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)

        MyBase.RegisterDeleteTasks(deleteProcess)

        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarDelEstadoOferta)

    End Sub

    ''' <summary>
    ''' Deletion is refused in two ordered cases. The first is that the offer state from
    ''' Datos.fEstadoOferta forbids modification. The second, checked only when the state allows it,
    ''' is that the line already has a customer, purchase or sale status set. The ElseIf means only
    ''' the first message is raised when both apply.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDelEstadoOferta(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim objEstado As PropiedadesEstadoOferta

        objEstado = ProcessServer.ExecuteTask(Of Integer, PropiedadesEstadoOferta)(AddressOf Datos.fEstadoOferta, data("IDOfertaComercial"), services)

        'No se permite ninguna modificación ni borrados
        If Not objEstado.ModificarOferta Then
            ApplicationService.GenerateError("El estado de la oferta no permite ejecutar esta acción.")

            'Si se han generado pedidos de compra o pedidos de venta no se permite borrar.
        ElseIf data("EstadoCliente") Or data("EstadoCompra") Or data("EstadoVenta") Then
            ApplicationService.GenerateError("No se permite eliminar líneas actualizadas o que han generado pedidos.")

        End If

    End Sub

#End Region

#Region " Creación "

    Protected Overloads Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)

        MyBase.RegisterAddnewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)

    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Overwrites any IDLineaOfertaDetalle already on the row with a fresh autonumeric value.
        ' Only the add-new process runs this, so edited rows keep their key.
        data("IDLineaOfertaDetalle") = AdminData.GetAutoNumeric
    End Sub

#End Region

#Region " Validaciones de Integridad "

    ''' <summary>
    ''' The offer state is checked first. Then come the presence of a source field and concept, the
    ''' change restrictions of the offer type, the Tipo/Familia pairing and the discounts. The
    ''' customer block on the article comes last; it needs a cache lookup of the offer header.
    ''' </summary>
    Protected Overloads Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)

        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarEstadoOferta)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarConceptoObligatorio)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarTipoOferta)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarTipo)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDto)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarBloqueoArticuloCliente)

    End Sub

    <Task()> Public Shared Sub ValidarEstadoOferta(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim objEstado As PropiedadesEstadoOferta

        ' OrElse stops the zero comparison from running on a non-numeric value such as DBNull. A
        ' missing or zero header ID is therefore reported before any state lookup is tried.
        If Not IsNumeric(data("IDOfertaComercial")) OrElse data("IDOfertaComercial") = 0 Then
            ApplicationService.GenerateError("El valor del campo IDOfertaComercial no es válido.")
        End If

        ' The header ID goes to Datos.fEstadoOferta, and the ModificarOferta flag of the result
        ' alone decides whether any edit of the line is allowed.
        objEstado = ProcessServer.ExecuteTask(Of Integer, PropiedadesEstadoOferta)(AddressOf Datos.fEstadoOferta, data("IDOfertaComercial"), services)

        ' No se permite ninguna modificación ni borrados
        If Not objEstado.ModificarOferta Then _
            ApplicationService.GenerateError("El estado de la oferta no permite realizar modificaciones.")

    End Sub

    ''' <summary>
    ''' Only edits of existing rows are checked; rows in any other state pass straight through.
    ''' </summary>
    <Task()> Public Shared Sub ValidarTipoOferta(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim objTipo As PropiedadesTipoOferta
        Dim params As Datos.DataFTipoOferta

        If data.RowState = DataRowState.Modified Then

            ' A line that has already updated the customer cannot be changed at all. The line ID
            ' and the offer number fill the two | placeholders in the message.
            If data("EstadoCliente") = enumocdEstadoCliente.EstaActualizado Then
                ApplicationService.GenerateError("La línea | de la oferta | ya ha actualizado el cliente.", data("IDLineaOfertaDetalle"), data("NumOferta"))

            Else
                ' Offer-type properties are looked up by the header ID with an empty second
                ' argument.
                params = New Datos.DataFTipoOferta(data("IDOfertaComercial"), String.Empty)
                objTipo = ProcessServer.ExecuteTask(Of Datos.DataFTipoOferta, PropiedadesTipoOferta)(AddressOf Datos.fTipoOferta, params, services)

                ' Modificación si el estado de compra o de venta es pendiente
                If data("EstadoVenta") = enumocdEstadoCompraVenta.Pendiente Or data("EstadoCompra") = enumocdEstadoCompraVenta.Pendiente Then
                    ' Reached when either the sale or the purchase status is pending. If the offer
                    ' type does not allow launching purchases, any edit is refused. Otherwise,
                    ' with purchase pending, only a change of IDProveedor or FechaEntrega against
                    ' the original row version is refused. Nz maps a null original to an empty
                    ' string or Date.MinValue, so a date set where the original was null counts as
                    ' a change.
                    If Not objTipo.PermiteLanzarCompra Then
                        ApplicationService.GenerateError("La línea | de la oferta | tiene pedidos asociados y no se permite su actualización.", _
                                    data("IDLineaOfertaDetalle"), data("NumOferta"))
                    ElseIf data("EstadoCompra") = enumocdEstadoCompraVenta.Pendiente AndAlso _
                                (data("IDProveedor") <> Nz(data("IDProveedor", DataRowVersion.Original), String.Empty) Or _
                                Nz(data("FechaEntrega"), Date.MinValue) <> Nz(data("FechaEntrega", DataRowVersion.Original), Date.MinValue)) Then
                        ApplicationService.GenerateError("La línea | de la oferta | tiene pedidos asociados y no se permite su actualización.", _
                                    data("IDLineaOfertaDetalle"), data("NumOferta"))
                    End If
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Tipo is required only when a Familia is given; a line with neither passes this check.
    ''' </summary>
    <Task()> Public Shared Sub ValidarTipo(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDTipo")) = 0 And Length(data("IDFamilia")) > 0 Then _
            ApplicationService.GenerateError("El Tipo es un dato obligatorio.")

    End Sub

    ''' <summary>
    ''' Discounts are checked only on type, budget or article lines, so a tariff-only line skips the
    ''' check. Nz turns null into 0, so an empty discount passes and only a negative one, such as
    ''' -5, fails.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDto(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDTipo")) > 0 Or _
            Length(data("IDPresupuesto")) > 0 Or _
            Length(data("IDArticulo")) > 0 Then
            If Nz(data("Dto1"), 0) < 0 Then
                ApplicationService.GenerateError("El Dto. 1 no es válido.")
            End If
            If Nz(data("Dto2"), 0) < 0 Then
                ApplicationService.GenerateError("El Dto. 2 no es válido.")
            End If
            If Nz(data("Dto3"), 0) < 0 Then
                ApplicationService.GenerateError("El Dto. 3 no es válido.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' At least one of the four source fields must be filled on every row, new or modified. This is
    ''' the all-empty case, one of the combinations DeterminarOrigenDetalle reports as Desconocido.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDTipo")) = 0 And Length(data("IDTarifa")) = 0 And _
           Length(data("IDPresupuesto")) = 0 And Length(data("IDArticulo")) = 0 Then
            ApplicationService.GenerateError("No hay información suficiente para crear el registro." & _
                                             "Revisar los valores de los campos.")
        End If

        ' Modificación
        If data.RowState = DataRowState.Modified Then

            ' For modified rows with all four fields empty, the message names the field the row
            ' originally had, tested in the order Tarifa, Tipo, Presupuesto, Artículo. Appending
            ' vbNullString turns a DBNull original into an empty string, so its Length is 0.
            If Length(data("IDTipo")) = 0 And Length(data("IDTarifa")) = 0 And _
               Length(data("IDPresupuesto")) = 0 And Length(data("IDArticulo")) = 0 Then
                If Length(data("IDTarifa", DataRowVersion.Original) & vbNullString) > 0 Then
                    ApplicationService.GenerateError("La Tarifa es un dato obligatorio.")
                ElseIf Length(data("IDTipo", DataRowVersion.Original) & vbNullString) > 0 Then
                    ApplicationService.GenerateError("El Tipo es un dato obligatorio.")
                ElseIf Length(data("IDPresupuesto", DataRowVersion.Original) & vbNullString) > 0 Then
                    ApplicationService.GenerateError("El Presupuesto es obligatorio.")
                ElseIf Length(data("IDArticulo", DataRowVersion.Original) & vbNullString) > 0 Then
                    ApplicationService.GenerateError("El Artículo es obligatorio.")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' A new Parametro is read on every call. When concept management is on, both IDConcepto and
    ''' IDLineaOfertaComercial are required; otherwise neither is checked.
    ''' </summary>
    <Task()> Public Shared Sub ValidarConceptoObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim params As New Business.General.Parametro
        Dim bParamConceptosOfertasComerciales As Boolean

        bParamConceptosOfertasComerciales = params.GestionDeConceptosEnOfertasComerciales()

        If bParamConceptosOfertasComerciales Then
            If Length(data("IDConcepto")) = 0 Then _
                ApplicationService.GenerateError("El Concepto es obligatorio")

            If Length(data("IDLineaOfertaComercial")) = 0 Then _
                ApplicationService.GenerateError("El valor del campo IDLineaOfertaComercial no es válido.")
        End If

    End Sub

    ''' <summary>
    ''' Reuses the rule-time BloqueoArticuloCliente by wrapping the row in a BusinessRuleData.
    ''' Current is the row itself, and Context holds only IDCliente, taken from the offer header.
    ''' </summary>
    <Task()> Public Shared Sub ValidarBloqueoArticuloCliente(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim cabInfo As OfertaComercialCabeceraInfo

        If Length(data("IDArticulo")) > 0 Then
            ' The header is fetched by IDOfertaComercial through the EntityInfoCache held in
            ' services.
            cabInfo = services.GetService(Of Business.General.EntityInfoCache(Of OfertaComercialCabeceraInfo)).GetEntity(data("IDOfertaComercial"))

            Dim br As New Cyrinex.Expertis.Engine.BE.BusinessRuleData
            br.Current = New DataRowPropertyAccessor(data)

            Dim bo As New Cyrinex.Expertis.Engine.BusinessData
            bo("IDCliente") = cabInfo.IDCliente
            br.Context = bo

            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf BloqueoArticuloCliente, br, services)
        End If


    End Sub

#End Region

#Region " Reglas de Negocio "

    ''' <summary>
    ''' Maps each column to the handler run when it changes, and several columns share a handler.
    ''' Dto1 to Dto3, Dto, DtoComp1 to DtoComp3 and UDValoracion go to CambioDescuentos. Precio and
    ''' CosteUnitario go to CambioPrecio, and CosteProveedor and IDMonedaProveedor go to
    ''' CambioCosteProveedor. The handlers work through data.ColumnName to know which column fired.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules

        Dim rules As New Cyrinex.Expertis.Engine.BE.BusinessRules

        rules.Add("NPresupuesto", AddressOf CambioPresupuesto)
        rules.Add("IDArticulo", AddressOf CambioArticulo)
        rules.Add("IDUDVenta", AddressOf CambioIDUDVenta)

        rules.Add("QEstimadaConsumo", AddressOf CambioCantidad)
        rules.Add("CosteUnitario", AddressOf CambioPrecio)
        rules.Add("CosteProveedor", AddressOf CambioCosteProveedor)
        rules.Add("IDProveedor", AddressOf CambioIDProveedor)
        rules.Add("IDMonedaProveedor", AddressOf CambioCosteProveedor)
        rules.Add("Precio", AddressOf CambioPrecio)
        rules.Add("Dto1", AddressOf CambioDescuentos)
        rules.Add("Dto2", AddressOf CambioDescuentos)
        rules.Add("Dto3", AddressOf CambioDescuentos)
        rules.Add("Dto", AddressOf CambioDescuentos)
        rules.Add("DtoComp1", AddressOf CambioDescuentos)
        rules.Add("DtoComp2", AddressOf CambioDescuentos)
        rules.Add("DtoComp3", AddressOf CambioDescuentos)
        rules.Add("UDValoracion", AddressOf CambioDescuentos)

        ' The margin columns are linked: a new cost recomputes the sale amount from the margin,
        ' and a new sale amount recomputes the margin from the cost.
        rules.Add("ImpCosteOferta", AddressOf RecalcularImporteVenta)
        rules.Add("MargenOfertaTrabajo", AddressOf CambioMargen)
        rules.Add("ImpOfertaVenta", AddressOf RecalcularMargen)

        Return rules

    End Function

    ''' <summary>
    ''' Writes the new budget number first, then loads the budget by NPresupuesto and uses its first
    ''' row. Clearing the number only stores the empty value and changes nothing else.
    ''' </summary>
    <Task()> Public Shared Sub CambioPresupuesto(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim ppto As DataTable
        Dim params As Calculos.DatosCalcularImporte
        Dim monInfo As MonedaInfo
        Dim oferta As OfertaComercialDetalle

        data.Current(data.ColumnName) = data.Value

        If Length(data.Current("NPresupuesto")) > 0 Then

            'Obtener Artículo y Precio
            ppto = New PresupuestoCosteEstandar().Filter(New StringFilterItem("NPresupuesto", data.Current("NPresupuesto")))

            If Not ppto Is Nothing AndAlso ppto.Rows.Count > 0 Then

                ' Nz prefers the budget's own IDArticuloPresupuesto and falls back to IDArticulo
                ' when that is null.
                data.Current("IDArticulo") = Nz(ppto.Rows(0)("IDArticuloPresupuesto"), ppto.Rows(0)("IDArticulo"))

                oferta = New OfertaComercialDetalle
                ' The article rule runs first, and its returned row replaces Current.
                ' GetDatosArticulo sets DescDetalle and resets Precio and CosteUnitario to 0, so
                ' the budget values written next would be lost if it ran afterwards.
                data.Current = oferta.ApplyBusinessRule("IDArticulo", data.Current("IDArticulo"), data.Current, data.Context)

                data.Current("IDPresupuesto") = ppto.Rows(0)("IDPresupuesto")
                data.Current("DescDetalle") = ppto.Rows(0)("DescArticulo")

                data.Current("MargenOfertaTrabajo") = ppto.Rows(0)("PorcentajeBeneficio")

                monInfo = ProcessServer.ExecuteTask(Of BusinessRuleData, MonedaInfo)(AddressOf Datos.GetDatosMonedaOferta, data, services)

                ' A CambioA of zero is skipped to avoid dividing by zero, which leaves the price
                ' and cost the article rule set. Example: PVPA 150 and CosteStdA 90 with CambioA
                ' 1.5 give Precio 100 and CosteUnitario 60.
                If monInfo.CambioA <> 0 Then
                    data.Current("Precio") = ppto.Rows(0)("PVPA") / monInfo.CambioA
                    data.Current("CosteUnitario") = ppto.Rows(0)("CosteStdA") / monInfo.CambioA
                End If

                'Calcular importe
                params = New Calculos.DatosCalcularImporte(data)
                ' The amount is recalculated from the budget price and cost now on Current.
                ProcessServer.ExecuteTask(Of Calculos.DatosCalcularImporte)(AddressOf Calculos.CalcularImporte, params, services)
            Else
                ' Reached when the number matches no budget. The column keeps the typed value,
                ' because it was written before the lookup.
                ApplicationService.GenerateError("El Nº. Presupuesto no existe.")
            End If
        End If

    End Sub

    <Task()> Public Shared Sub CambioArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dt As DataTable

        ' An empty article is ignored entirely: the column is not written and no article data is
        ' fetched.
        If Length(data.Value) > 0 Then

            data.Current(data.ColumnName) = data.Value

            ' The customer block check runs before any article data is loaded and reads the
            ' customer from data.Context.
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf BloqueoArticuloCliente, data, services)
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GetDatosArticulo, data, services)

            'CABECERA: Referencia del cliente
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GetDatosRefCliente, data, services)

            'COD. IVA VENTA
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ProcesoComercial.ObtenerIvaArticuloCliente, data, services)

            'INFORMACION ENTIDAD 'OfertaComercialTipo': Update de campos ActualizarCliente, LanzarCompra, LanzarVenta

            If data.Context.ContainsKey("IDTipoOferta") AndAlso Length(data.Context("IDTipoOferta")) > 0 Then
                ' The offer type named in Context supplies the ActualizarCliente, LanzarCompra and
                ' LanzarVenta flags for the line. With no type in Context, or a type that is not
                ' found, the existing flags stay.
                Dim ent As New OfertaComercialTipo
                dt = ent.SelOnPrimaryKey(data.Context("IDTipoOferta"))
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    data.Current("ActualizarCliente") = dt.Rows(0)("ActualizarCliente")
                    data.Current("LanzarCompra") = dt.Rows(0)("LanzarCompra")
                    data.Current("LanzarVenta") = dt.Rows(0)("LanzarVenta")
                End If
            End If

        End If
    End Sub

    <Task()> Public Shared Sub BloqueoArticuloCliente(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim params As Negocio.Cliente.DataBloqArtClie

        ' IDCliente comes from Context. Appending String.Empty turns a null customer into an empty
        ' string before the block check.
        If Length(data.Current("IDArticulo")) > 0 Then

            params = New Negocio.Cliente.DataBloqArtClie
            params.IDArticulo = data.Current("IDArticulo")
            params.IDCliente = data.Context("IDCliente") & String.Empty

            ' A True result from ComprobarBloqueoArticuloCliente raises the error, with the
            ' article ID in the | placeholder.
            If ProcessServer.ExecuteTask(Of Negocio.Cliente.DataBloqArtClie, Boolean)(AddressOf Negocio.Cliente.ComprobarBloqueoArticuloCliente, params, services) Then
                ApplicationService.GenerateError("El Artículo '|' está bloqueado para este Cliente.", data.Current("IDArticulo"))
            End If

        End If
    End Sub

    <Task()> Public Shared Sub GetDatosArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim artInfo As ArticuloInfo
        Dim propInfo As ProveedorInfo

        ' The article is looked up by data.Value, not by Current("IDArticulo"), so callers must
        ' pass the new article ID as the rule value. CambioArticulo writes it to Current first, so
        ' both agree there.
        artInfo = services.GetService(Of Business.General.EntityInfoCache(Of ArticuloInfo)).GetEntity(data.Value)

        ' A Nothing IDArticulo on the cached info means no article was found, and the line is left
        ' unchanged. Non-sale articles are rejected before inactive ones.
        If Not artInfo.IDArticulo Is Nothing Then
            If Not artInfo.Venta Then
                'ha seleccionado un artículo que no es de venta, error
                ApplicationService.GenerateError("El Artículo | no es de tipo Venta.", Quoted(data.Current("IDArticulo")))

            ElseIf Not artInfo.Activo Then
                'ha seleccionado un artículo que no es activo, error
                ApplicationService.GenerateError("El Artículo | no está Activo.", Quoted(data.Current("IDArticulo")))

            Else

                ' Only a valid sale article has its defaults copied onto the line: the
                ' configurable flag, description, sales unit, valuation unit and default supplier.
                data.Current("Configurable") = artInfo.Configurable

                'DESCRIPCION DEL ARTICULO
                data.Current("DescDetalle") = artInfo.DescArticulo

                'UD. VENTA
                data.Current("IDUDVenta") = artInfo.IDUDVenta

                'UD. VALORACION
                data.Current("UDValoracion") = artInfo.UDValoracion

                'PROVEEDOR PREDETERMINADO DEL ARTICULO
                data.Current("IDProveedor") = ProcessServer.ExecuteTask(Of String, String)(AddressOf ArticuloProveedor.ProveedorPredeterminadoArticulo, data.Value, services)

                'INICIALIZAR PRECIO Y COSTE
                data.Current("Precio") = 0
                ' Price and cost are zeroed so that nothing from the previous article survives if
                ' the tariff lookups below find nothing.
                data.Current("CosteUnitario") = 0

                'Calcular moneda del proveedor
                If Length(data.Current("IDProveedor")) > 0 Then
                    ' The supplier's currency is set here; GetTarifaProveedor may later overwrite
                    ' it with the tariff's own currency.
                    propInfo = services.GetService(Of Business.General.EntityInfoCache(Of ProveedorInfo)).GetEntity(data.Current("IDProveedor"))
                    data.Current("IDMonedaProveedor") = propInfo.IDMoneda
                End If

                'OBTENER Precio y Coste
                If Nz(data.Current("QEstimadaConsumo"), 0) <> 0 Then
                    ' Supplier unit costs are fetched only when a quantity other than 0 or null is
                    ' already on the line.
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Calculos.GetUDCostesProveedor, data, services)
                End If

                'OBTENER PRECIO DE LA TARIFA DE VENTA PARA EL CLIENTE
                data.Context("Fecha") = data.Context("FechaOferta")
                ' Context("Fecha") is copied from FechaOferta just before this call, and
                ' GetTarifaProveedor passes it to the currency conversion, so the offer date
                ' drives it. The closing CambioPrecio call reuses this data, whose ColumnName is
                ' IDArticulo. It therefore only rewrites the article ID and recalculates the
                ' amount, leaving CosteProveedor alone.
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Calculos.GetTarifaCliente, data, services)

                'OBTENER COSTE DE LA TARIFA DE COMPRA DEL PROVEEDOR
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GetTarifaProveedor, data, services)

                'CALCULAR IMPORTE ( PVP )
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioPrecio, data, services)

            End If
        End If

    End Sub

    <Task()> Public Shared Sub GetDatosRefCliente(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' The customer reference is looked up by customer, article and company. A null customer or
        ' company becomes an empty string.
        Dim valores As New DataCliArtEmp(data.Context("IDCliente") & String.Empty, _
                                                     data.Current("IDArticulo"), _
                                                     data.Context("IDEmpresa") & String.Empty)
        Dim dtRefCliente As DataTable = ProcessServer.ExecuteTask(Of DataCliArtEmp, DataTable)(AddressOf Datos.fRefCliente, valores, services)

        ' Only the first row is used. When none is found, the reference fields keep whatever they
        ' held, including values from a previous article.
        If Not dtRefCliente Is Nothing AndAlso dtRefCliente.Rows.Count > 0 Then
            data.Current("RefCliente") = dtRefCliente.Rows(0)("RefCliente")
            data.Current("DescRefCliente") = dtRefCliente.Rows(0)("DescRefCliente")
            data.Current("Revision") = dtRefCliente.Rows(0)("Revision")
        End If

        ' When no customer description is present and the offer has a customer, the article
        ' description in the customer's language is used, if that translation exists.
        If Length(data.Current("DescRefCliente")) = 0 AndAlso Length(data.Context("IDCliente")) > 0 Then
            Dim clienteInfo As ClienteInfo = services.GetService(Of Business.General.EntityInfoCache(Of ClienteInfo)).GetEntity(data.Context("IDCliente") & String.Empty)

            If Length(clienteInfo.Idioma) > 0 Then
                Dim dtArticuloIdioma As DataTable = New ArticuloIdioma().SelOnPrimaryKey(data.Current("IDArticulo"), clienteInfo.Idioma)
                If Not IsNothing(dtArticuloIdioma) AndAlso dtArticuloIdioma.Rows.Count > 0 Then
                    data.Current("DescRefCliente") = dtArticuloIdioma.Rows(0)("DescArticuloIdioma")
                End If
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioIDUDVenta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim factor As Double
        Dim factorCoste As Double
        Dim artIfo As ArticuloInfo
        Dim artPrvInfo As ArticuloProveedorInfo
        Dim UdConv As ArticuloUnidadAB.DatosFactorConversion
        Dim UdConvCom As ArticuloUnidadAB.DatosFactorConversion
        Dim params As Calculos.DatosCalcularImporte

        ' An empty unit is ignored, and nothing is written or recalculated.
        If Length(data.Value) > 0 Then

            artIfo = services.GetService(Of Business.General.EntityInfoCache(Of ArticuloInfo)).GetEntity(data.Current("IDArticulo"))

            ' Article info supplies the internal unit. The article-supplier info, keyed on
            ' supplier and article, supplies the purchase unit for the cost factor below.
            artPrvInfo = services.GetService(Of Business.General.EntityInfoCache(Of ArticuloProveedorInfo)).GetEntity(data.Current("IDProveedor"), data.Current("IDArticulo"))

            'calculamos el factor de conversión desde la unidad de la ud. de venta a la ud. de uso, por ahora bidireccional
            UdConv = New ArticuloUnidadAB.DatosFactorConversion(data.Current("IDArticulo"), data.Value, Nz(data.Current("IDUDVenta"), artIfo.IDUDInterna), True)
            ' The factor is requested between the new unit (data.Value) and the unit still on the
            ' line, or the internal unit when none is set. It must be computed before the column
            ' is overwritten, which would make both units equal. Example: Precio 2.5 with a factor
            ' of 12 gives 30; a factor of 0 or less leaves the price as it was.
            factor = ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf ArticuloUnidadAB.FactorDeConversion, UdConv, services)

            If factor > 0 Then data.Current("Precio") = data.Current("Precio") * factor

            'Establecemos el valor del nuevo campo
            data.Current(data.ColumnName) = data.Value

            ' Supplier unit costs are refreshed for the new unit before the cost conversion.
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Calculos.GetUDCostesProveedor, data, services)

            UdConvCom = New ArticuloUnidadAB.DatosFactorConversion(data.Current("IDArticulo"), artIfo.IDUDInterna, artPrvInfo.IDUDCompra, True)
            ' This factor goes from the article's internal unit to the supplier's purchase unit.
            ' Only a positive factor sets CosteUdInterna to CosteUnitario times the factor and
            ' recalculates the amount, so a missing conversion leaves the amount unchanged.
            factorCoste = ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf ArticuloUnidadAB.FactorDeConversion, UdConvCom, services)

            If factorCoste > 0 Then

                data.Current("CosteUdInterna") = data.Current("CosteUnitario") * factorCoste

                params = New Calculos.DatosCalcularImporte(data)
                ProcessServer.ExecuteTask(Of Calculos.DatosCalcularImporte)(AddressOf Calculos.CalcularImporte, params, services)

            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioCantidad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim params As Calculos.DatosCalcularImporte
        Dim monedaInterna As String
        Dim cambioMoneda As DataCambioMoneda
        Dim bo As BusinessData
        Dim dt As DataTable
        Dim monInfo As MonedaInfo

        ' An empty quantity is ignored. Otherwise the quantity is stored and costs are refreshed
        ' by one of two paths. Lines without a budget use the article tariffs, and budget lines
        ' reload the budget values. Lines with neither an article nor a budget only get the final
        ' recalculation.
        If Length(data.Value) > 0 Then

            data.Current(data.ColumnName) = data.Value

            'PARA ARTICULO:
            'Obtenemos el coste prov. y la tarifa para las unidades actualizada
            If Length(data.Current("NPresupuesto")) = 0 Then

                If Length(data.Current("IDArticulo")) > 0 Then

                    'CALCULAR COSTE Y TARIFA PARA LAS NUEVAS CANTIDADES
                    'con unidades de venta
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Calculos.GetUDCostesProveedor, data, services)
                    ' Fecha must be set before GetTarifaProveedor and the currency conversion
                    ' below, both of which read it from Context.
                    data.Context("Fecha") = data.Context("FechaOferta")
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Calculos.GetTarifaCliente, data, services)
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GetTarifaProveedor, data, services)

                    ' With no supplier, CosteUnitario is converted from the internal currency to
                    ' the offer currency when the two differ, through a one-field BusinessData. A
                    ' null date becomes Date.MinValue.
                    If Length(data.Current("IDProveedor")) = 0 Then 'Obtener Coste Unitario a partir de la Tarifa de Compra

                        If Length(data.Context("IDMoneda")) > 0 Then
                            monedaInterna = New Business.General.Parametro().MonedaInternaA
                            If monedaInterna <> data.Context("IDMoneda") Then
                                bo = New BusinessData
                                bo("CosteUnitario") = data.Current("CosteUnitario")
                                cambioMoneda = New DataCambioMoneda(bo, monedaInterna, data.Context("IDMoneda"), Nz(data.Context("Fecha"), Date.MinValue))
                                ProcessServer.ExecuteTask(Of DataCambioMoneda)(AddressOf NegocioGeneral.CambioMoneda, cambioMoneda, services)
                                data.Current("CosteUnitario") = cambioMoneda.Row("CosteUnitario")
                            End If
                        End If
                    End If

                End If

            Else

                If Length(data.Current("NPresupuesto")) > 0 Then

                    'CALCULAR COSTE Y TARIFA PARA LAS NUEVAS CANTIDADES
                    'con unidades valoradas segun informacion del presupuesto
                    dt = New PresupuestoCosteEstandar().Filter(New StringFilterItem("NPresupuesto", data.Current("NPresupuesto")))

                    ' Budget lines reload the margin, price and cost from the first matching
                    ' budget row, dividing by CambioA when it is not zero. CosteUdInterna is set
                    ' equal to the unit cost, with no unit factor applied.
                    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                        data.Current("MargenOfertaTrabajo") = dt.Rows(0)("PorcentajeBeneficio")

                        monInfo = ProcessServer.ExecuteTask(Of BusinessRuleData, MonedaInfo)(AddressOf Datos.GetDatosMonedaOferta, data, services)

                        If monInfo.CambioA <> 0 Then
                            data.Current("Precio") = dt.Rows(0)("PVPA") / monInfo.CambioA
                            data.Current("CosteUnitario") = dt.Rows(0)("CosteStdA") / monInfo.CambioA
                            data.Current("CosteUdInterna") = data.Current("CosteUnitario")
                        End If
                    End If

                End If

            End If

            ' Runs for every non-empty quantity, whichever branch ran above.
            params = New Calculos.DatosCalcularImporte(data)
            ProcessServer.ExecuteTask(Of Calculos.DatosCalcularImporte)(AddressOf Calculos.CalcularImporte, params, services)

        End If

    End Sub

    <Task()> Public Shared Sub CambioIDProveedor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim propInfo As ProveedorInfo
        Dim detCot As OfertaComercialDetalle

        'Cuando cambia el proveedor:
        '-obtenemos la moneda del proveedor
        'NO Calculamos el coste y tarifa para las unidades UDValoracion
        'NO Obtenemos el coste unitario a partir de la tarifa de compra y de la divias
        'NO Calculamos el importe: Neto y total

        data.Current(data.ColumnName) = data.Value

        ' The supplier's currency is set before GetTarifaProveedor. That task replaces the
        ' currency only when the tariff carries one, and does nothing without an article and a
        ' positive quantity.
        If Length(data.Current("IDProveedor")) > 0 Then
            propInfo = services.GetService(Of Business.General.EntityInfoCache(Of ProveedorInfo)).GetEntity(data.Current("IDProveedor"))

            'Calcular moneda del proveedor
            data.Current("IDMonedaProveedor") = propInfo.IDMoneda

            data.Context("Fecha") = data.Context("FechaOferta")
            'Calcular la nueva tarifa del proveedor
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GetTarifaProveedor, data, services)

            ' If the field is still empty after the tariff step, it falls back to the supplier's
            ' currency.
            If Length(data.Current("IDMonedaProveedor")) = 0 Then data.Current("IDMonedaProveedor") = propInfo.IDMoneda

        Else

            ' Clearing the supplier resets its currency and cost, then reruns the quantity rule
            ' with the current quantity. CambioCantidad then recomputes costs, converting from the
            ' internal currency since no supplier is left, and recalculates the amount. With an
            ' empty quantity that rule does nothing.
            data.Current("IDMonedaProveedor") = DBNull.Value
            data.Current("CosteProveedor") = 0  ' Inicializamos el coste

            detCot = New OfertaComercialDetalle
            detCot.ApplyBusinessRule("QEstimadaConsumo", data.Current("QEstimadaConsumo"), data.Current, data.Context)

        End If

    End Sub

    ''' <summary>
    ''' Also runs when IDMonedaProveedor changes. The new column value is stored first, then
    ''' CosteProveedor is copied again into CosteUnitario and converted from the supplier currency.
    ''' A new currency therefore reconverts the same supplier cost.
    ''' </summary>
    <Task()> Public Shared Sub CambioCosteProveedor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim params As Calculos.DatosCalcularImporte
        Dim bo As BusinessData
        Dim cambioMoneda As DataCambioMoneda

        'Cuando cambia el coste del proveedor:
        'la moneda del proveedor o la moneda introducida en cabecera se debe calcular:
        '   -el coste unitario 
        '   -Si el coste unitario es mayor que 0, se calcula el coste unidad interna
        '   -el importe: Neto y total

        'NO Se calcula la tarifa del proveedor

        data.Current(data.ColumnName) = data.Value

        data.Current("CosteUnitario") = data.Current("CosteProveedor")

        ' Appending String.Empty lets null currencies compare as empty strings, and conversion
        ' needs both currencies present and different. Example: CosteProveedor 10 with equal
        ' supplier and offer currencies keeps CosteUnitario at 10.
        If data.Context("IDMoneda") & String.Empty <> data.Current("IDMonedaProveedor") & String.Empty Then
            If Length(data.Current("IDMonedaProveedor")) > 0 _
                AndAlso Length(data.Context("IDMoneda")) > 0 Then
                bo = New BusinessData
                bo("CosteUnitario") = data.Current("CosteUnitario")
                cambioMoneda = New DataCambioMoneda(bo, data.Current("IDMonedaProveedor"), data.Context("IDMoneda"), Nz(data.Context("Fecha"), Date.MinValue))
                ProcessServer.ExecuteTask(Of DataCambioMoneda)(AddressOf NegocioGeneral.CambioMoneda, cambioMoneda, services)
                data.Current("CosteUnitario") = cambioMoneda.Row("CosteUnitario")
            End If
        End If

        ' A positive cost gets the unit conversion into CosteUdInterna, while zero or a negative
        ' cost sets it to 0. The amount is recalculated either way.
        If data.Current("CosteUnitario") > 0 Then
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Calculos.AplicarFactorConversionCoste, data, services)
        Else
            data.Current("CosteUdInterna") = 0
        End If

        params = New Calculos.DatosCalcularImporte(data)
        ProcessServer.ExecuteTask(Of Calculos.DatosCalcularImporte)(AddressOf Calculos.CalcularImporte, params, services)

    End Sub

    <Task()> Public Shared Sub GetTarifaProveedor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim PO As DataCalculoTarifaCompra
        Dim cambio As DataCambioMoneda
        Dim bo As BusinessData
        ' Nz turns a null quantity into 0, which fails the positive-quantity test below.
        Dim qEstimada As Double = Nz(data.Current("QEstimadaConsumo"), 0)

        ' Article, positive quantity and supplier are all required. Otherwise the supplier cost
        ' and the three purchase discounts are zeroed, and CosteUnitario is left as it was.
        If Length(data.Current("IDArticulo")) > 0 _
            And qEstimada > 0 _
                And Length(data.Current("IDProveedor")) > 0 Then

            ' After TarifaCompra runs, the tariff is read from PO.DatosTarifa; the task's return
            ' value is not kept.
            PO = New DataCalculoTarifaCompra(data.Current("IDArticulo"), data.Current("IDProveedor"), qEstimada)

            'OBTENER LA TARIFA DEL PROVEEDOR PARA EL ARTICULO
            ProcessServer.ExecuteTask(Of DataCalculoTarifaCompra, DataTarifaCompra)(AddressOf ProcesoCompra.TarifaCompra, PO, services)

            data.Current("CosteProveedor") = PO.DatosTarifa.Precio
            data.Current("DtoComp1") = PO.DatosTarifa.Dto1
            data.Current("DtoComp2") = PO.DatosTarifa.Dto2
            data.Current("DtoComp3") = PO.DatosTarifa.Dto3

            ' The tariff's currency replaces the supplier currency only when it is set.
            If Length(PO.DatosTarifa.IDMoneda) > 0 Then data.Current("IDMonedaProveedor") = PO.DatosTarifa.IDMoneda

            ' CosteUnitario starts as the supplier cost and is converted to the offer currency on
            ' the same terms as in CambioCosteProveedor.
            data.Current("CosteUnitario") = data.Current("CosteProveedor")

            'CONVERTIR A MONEDA LOCAL SI FUERA NECESARIO: CosteUnitario
            If data.Context("IDMoneda") & String.Empty <> data.Current("IDMonedaProveedor") & String.Empty Then
                If Length(data.Current("IDMonedaProveedor")) > 0 _
                    AndAlso Length(data.Context("IDMoneda")) > 0 Then
                    bo = New BusinessData
                    bo("CosteUnitario") = data.Current("CosteUnitario")
                    cambio = New DataCambioMoneda(bo, data.Current("IDMonedaProveedor"), data.Context("IDMoneda"), Nz(data.Context("Fecha"), Date.MinValue))
                    ProcessServer.ExecuteTask(Of DataCambioMoneda)(AddressOf NegocioGeneral.CambioMoneda, cambio, services)
                    data.Current("CosteUnitario") = cambio.Row("CosteUnitario")
                End If
            End If

            ' A positive cost gets the unit factor; otherwise CosteUdInterna is 0. This task
            ' itself does not recalculate the amount.
            If data.Current("CosteUnitario") > 0 Then
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Calculos.AplicarFactorConversionCoste, data, services)
            Else
                data.Current("CosteUdInterna") = 0
            End If
        Else
            data.Current("CosteProveedor") = 0
            data.Current("DtoComp1") = 0
            data.Current("DtoComp2") = 0
            data.Current("DtoComp3") = 0
        End If

    End Sub

    <Task()> Public Shared Sub CambioPrecio(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim params As Calculos.DatosCalcularImporte

        ' Handles Precio and CosteUnitario, and is also called from GetDatosArticulo. An empty
        ' value leaves the line and its amount unchanged.
        If Length(data.Value) > 0 Then

            data.Current(data.ColumnName) = data.Value

            ' A typed unit cost clears CosteProveedor; a price change leaves it as it is.
            If data.ColumnName = "CosteUnitario" Then
                data.Current("CosteProveedor") = 0
            End If

            params = New Calculos.DatosCalcularImporte(data)
            ProcessServer.ExecuteTask(Of Calculos.DatosCalcularImporte)(AddressOf Calculos.CalcularImporte, params, services)

        End If

    End Sub

    <Task()> Public Shared Sub CambioDescuentos(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim params As Calculos.DatosCalcularImporte

        'Modificamos el valor del campo
        If Length(data.Value) > 0 Then
            ' Non-empty values must be numeric; otherwise an error is raised and nothing is
            ' stored.
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value
                ' A valuation unit of 0 is raised to 1 before the amount is recalculated,
                ' whichever column changed.
                If data.Current("UDValoracion") = 0 Then data.Current("UDValoracion") = 1
                'CALCULAR EL IMPORTE
                params = New Calculos.DatosCalcularImporte(data)
                ProcessServer.ExecuteTask(Of Calculos.DatosCalcularImporte)(AddressOf Calculos.CalcularImporte, params, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        Else
            ' Clearing a field stores 1 for UDValoracion and 0 for any discount column, but this
            ' branch does not recalculate the amount.
            If data.ColumnName = "UDValoracion" Then
                data.Current(data.ColumnName) = 1
            Else
                data.Current(data.ColumnName) = 0
            End If
        End If

    End Sub

    <Task()> Public Shared Sub RecalcularImporteVenta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim params As Comunes.datosAplicarMargen
        Dim datosVM As Comunes.DatosValidarMargen

        'Modificamos el valor del campo
        If Length(data.Value) > 0 Then

            ' Triggered by a new cost: the margin is validated against the cost, then applied to
            ' it to get the sale amount.
            data.Current(data.ColumnName) = data.Value

            'validamos los valores del margen
            datosVM = New Comunes.DatosValidarMargen(data.Current("MargenOfertaTrabajo"), data.Current("ImpCosteOferta"))
            ProcessServer.ExecuteTask(Of Comunes.DatosValidarMargen)(AddressOf Comunes.ValidarMargen, datosVM, services)

            'aplicamos el margen para obtener el importe de venta
            params = New Comunes.datosAplicarMargen(data.Current("ImpCosteOferta"), data.Current("MargenOfertaTrabajo"))
            ProcessServer.ExecuteTask(Of Comunes.datosAplicarMargen)(AddressOf Comunes.AplicarMargen, params, services)

            ' If AplicarMargen sets Cancel, ImpOfertaVenta is left as it was and
            ' CalcularImportesAyB is skipped.
            If Not params.Cancel Then
                ' ImpOfertaVenta is written straight to Current, not through ApplyBusinessRule.
                data.Current("ImpOfertaVenta") = params.Venta

                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Datos.CalcularImportesAyB, data, services)

            End If
        End If
    End Sub

    <Task()> Public Shared Sub RecalcularMargen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim datosCM As Comunes.DatosCalculoMargen

        'Modificamos el valor del campo
        If Length(data.Value) > 0 Then

            data.Current(data.ColumnName) = data.Value

            ' The reverse of RecalcularImporteVenta: the margin is derived from the sale and cost
            ' amounts, with nulls treated as 0.
            datosCM = New Comunes.DatosCalculoMargen(Nz(data.Current("ImpOfertaVenta"), 0), Nz(data.Current("ImpCosteOferta"), 0))
            data.Current("MargenOfertaTrabajo") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, datosCM, services)

        End If
    End Sub

#End Region

#Region " Proceso de cambios masivos"

    ''' <summary>
    ''' Cambiamos el estado a todas las líneas seleccionadas
    ''' </summary>
    ''' <param name="data"></param>
    ''' <returns> Tabla con los valores modificados para actualizar el presupuesto</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function CambiarEstadoLineas(ByVal data As DataPrcComercial, ByVal services As ServiceProvider) As DataTable
        ' Sets each row's IDEstadoLineaOferta to the requested state. A Nothing or empty table is
        ' returned as it came in.
        If Not data.dt Is Nothing AndAlso data.dt.Rows.Count > 0 Then
            For Each Fila As DataRow In data.dt.Rows
                Fila("IDEstadoLineaOferta") = data.Estado
            Next
        End If
        Return data.dt
    End Function

    ''' <summary>
    ''' Cambiamos el precio final a todas las líneas seleccionadas teniendo en cuenta las unidades
    ''' </summary>
    ''' <param name="Data"></param>
    ''' <returns> Tabla con los valores modificados para actualizar la oferta</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function CambiarPrecioFinal(ByVal Data As DataPrcComercial, ByVal services As ServiceProvider) As DataTable
        ' For each line, the budget's PVPA rule is applied with the new final price and the budget
        ' is saved. The line's Precio rule then gets the same value, even when no budget row is
        ' found.
        If Not Data.dt Is Nothing AndAlso Data.dt.Rows.Count > 0 Then
            Dim ent As PresupuestoCosteEstandar
            Dim dw As DataTable
            For Each Fila As DataRow In Data.dt.Rows
                ent = New PresupuestoCosteEstandar
                dw = ent.SelOnPrimaryKey(Fila("IDPresupuesto"))
                If Not dw Is Nothing AndAlso dw.Rows.Count > 0 Then
                    ent.ApplyBusinessRule("PVPA", Data.dblPreciofinal, dw.Rows(0))
                    ent.Update(dw)
                End If
                ' Establecer Precio
                Fila = New OfertaComercialDetalle().ApplyBusinessRule("Precio", Data.dblPreciofinal, Fila)
            Next
        End If
        Return Data.dt
    End Function

    ''' <summary>
    ''' Sums costs for one budget. "Operaciones" adds CosteOperacionA over operations with
    ''' TipoOperacion 0, and "varios" adds CosteVariosA over all its miscellaneous rows. Any other
    ''' origin, or no rows, returns 0.
    ''' </summary>
    Public Overloads Shared Function CalcularImportePPto(ByVal Origen As String, ByVal Ppto As Integer) As Double
        Dim operacion As PresupuestoCosteOperacion
        Dim filtro As Filter
        Dim DtOperacion As DataTable
        Dim DtVarios As DataTable

        If Origen = "Operaciones" Then
            filtro = New Filter
            filtro.Add(New NumberFilterItem("IDPresupuesto", Ppto))
            filtro.Add(New NumberFilterItem("TipoOperacion", 0))

            operacion = New Negocio.PresupuestoCosteOperacion
            DtOperacion = operacion.Filter(filtro)

            ' Compute with an empty filter sums every row that Filter returned, and the Object
            ' result is converted to Double on return.
            If DtOperacion.Rows.Count > 0 Then Return DtOperacion.Compute("SUM(CosteOperacionA)", "")

        ElseIf Origen = "varios" Then
            ' Under Option Compare Text, the "Varios" passed by CambiarCostePrograma matches this
            ' "varios" test.
            Dim varios As New Negocio.PresupuestoCosteVarios
            DtVarios = varios.Filter(New NumberFilterItem("IDPresupuesto", Ppto))
            If DtVarios.Rows.Count > 0 Then Return DtVarios.Compute("SUM(CosteVariosA)", "")
        End If

        Return 0

    End Function

    ''' <summary>
    ''' Cambiamos el precio hora a todas las operaciones de las líneas seleccionadas.
    ''' </summary>
    ''' <param name="Data"></param>
    ''' <returns> Tabla con los valores modificados para actualizar la oferta</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function CambiarPrecioHora(ByVal Data As DataPrcComercial, ByVal services As ServiceProvider) As DataTable
        ' Runs for each line whose budget has operations. The hourly rate is set on the operations
        ' whose IDOperacion equals Parametro.OperacionRecuperacionPorDefecto, and the operations
        ' are saved. The budget's CosteOpeStdA is then recomputed from the saved rows, and the
        ' line's Precio is set to the budget's PVPA.
        If Not Data.dt Is Nothing AndAlso Data.dt.Rows.Count > 0 Then
            Dim entEst As New Negocio.PresupuestoCosteEstandar
            Dim entOpe As New Negocio.PresupuestoCosteOperacion
            Dim dtOperaciones As DataTable
            For Each Fila As DataRow In Data.dt.Rows
                dtOperaciones = entOpe.Filter(New NumberFilterItem("IDPresupuesto", Fila("IDPresupuesto")))
                If Not dtOperaciones Is Nothing AndAlso dtOperaciones.Rows.Count > 0 Then
                    ' Actualizar Precio Horario de las operaciones
                    Dim param As New Business.General.Parametro
                    ' The parameter is read once per line, outside the loop over operations.
                    Dim OperacionRecuperacionPorDefecto As String = param.OperacionRecuperacionPorDefecto
                    For Each operac As DataRow In dtOperaciones.Rows
                        If operac("IDOperacion") = OperacionRecuperacionPorDefecto Then
                            entOpe.ApplyBusinessRule("TasaEjecucionA", Data.dblPrecioHora, operac)
                        End If
                    Next
                    ' The operations are saved before the sum, because CalcularImportePPto filters
                    ' them again instead of using this table.
                    entOpe.Update(dtOperaciones)

                    ' Actualizar Coste de las operaciones del Presupuesto Estándar
                    Dim dtEstimado As DataTable = entEst.Filter(New NumberFilterItem("IDPresupuesto", Fila("IDPresupuesto")))
                    If Not dtEstimado Is Nothing AndAlso dtEstimado.Rows.Count > 0 Then
                        Dim dblCosteOp As Double = CalcularImportePPto("Operaciones", Fila("IDPresupuesto"))

                        ' CosteOpeStdA gets the new operations total, and PVPA is then read from
                        ' this same row for the line price.
                        entEst.ApplyBusinessRule("CosteOpeStdA", dblCosteOp, dtEstimado.Rows(0))

                        entEst.Update(dtEstimado)
                    End If

                    'Actualizar Precio Final de la línea
                    Fila = New OfertaComercialDetalle().ApplyBusinessRule("Precio", dtEstimado.Rows(0)("PVPA"), Fila)
                End If
            Next
        End If
        Return Data.dt
    End Function

    ''' <summary>
    ''' Cambiamos el margen a todas las líneas seleccionadas.
    ''' </summary>
    ''' <param name="Data"></param>
    ''' <returns> Tabla con los valores modificados para actualizar la oferta </returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function CambiarMargen(ByVal Data As DataPrcComercial, ByVal services As ServiceProvider) As DataTable
        ' PorcentajeBeneficio is applied and the budget saved. The line's Precio then takes PVPA
        ' from that row, so whatever the margin rule recomputed flows into the line. Lines without
        ' a budget row are left alone.
        If Not Data.dt Is Nothing AndAlso Data.dt.Rows.Count > 0 Then
            Dim entEst As New Negocio.PresupuestoCosteEstandar
            Dim dt As DataTable
            For Each Fila As DataRow In Data.dt.Rows
                ' Actualizar Margen del Presupuesto Estándar
                dt = entEst.Filter(New NumberFilterItem("IDPresupuesto", Fila("IDPresupuesto")))
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    entEst.ApplyBusinessRule("PorcentajeBeneficio", Data.dblMargen, dt.Rows(0))
                    entEst.Update(dt)

                    ' Actualizar Precio Final
                    Fila = New OfertaComercialDetalle().ApplyBusinessRule("Precio", dt.Rows(0)("PVPA"), Fila)
                End If
            Next
        End If
        Return Data.dt
    End Function

    ''' <summary>
    ''' Cambiamos el coste programado a todas las líneas seleccionadas.
    ''' </summary>
    ''' <param name="Data"></param>
    ''' <returns> Tabla con los valores modificados para actualizar la oferta  </returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function CambiarCostePrograma(ByVal Data As DataPrcComercial, ByVal services As ServiceProvider) As DataTable
        ' Miscellaneous rows whose Idvarios equals Parametro.VariosProy get both Valor and
        ' CosteVariosA set to the new cost. After saving, CosteVarStdA is recomputed from all the
        ' budget's miscellaneous rows, and the line price follows PVPA.
        If Not Data.dt Is Nothing AndAlso Data.dt.Rows.Count > 0 Then
            Dim entEst As New Negocio.PresupuestoCosteEstandar
            For Each Fila As DataRow In Data.dt.Rows
                Dim entVar As New Negocio.PresupuestoCosteVarios
                Dim DtVarios As DataTable = entVar.Filter(New NumberFilterItem("IDPresupuesto", Fila("IDPresupuesto")))
                If Not DtVarios Is Nothing AndAlso DtVarios.Rows.Count > 0 Then
                    ' Actualizar Coste de un Varios
                    Dim param As New Business.General.Parametro
                    Dim VariosProgramado As String = param.VariosProy
                    For Each varios As DataRow In DtVarios.Rows
                        If varios("Idvarios") = VariosProgramado Then
                            entVar.ApplyBusinessRule("Valor", Data.dblCosteProg, varios)
                            entVar.ApplyBusinessRule("CosteVariosA", Data.dblCosteProg, varios)
                        End If
                    Next
                    entVar.Update(DtVarios)

                    ' Actualizar Coste de los "Varios" del Presupuesto Estándar
                    Dim dteVarios As DataTable = entEst.Filter(New NumberFilterItem("IDPresupuesto", Fila("IDPresupuesto")))
                    If Not dteVarios Is Nothing AndAlso dteVarios.Rows.Count > 0 Then
                        ' "Varios" matches the "varios" branch of CalcularImportePPto only because
                        ' Option Compare Text is in force.
                        Dim dblCosteVar As Double = CalcularImportePPto("Varios", Fila("IDPresupuesto"))
                        entEst.ApplyBusinessRule("CosteVarStdA", dblCosteVar, dteVarios.Rows(0))

                        entEst.Update(dteVarios)
                    End If

                    ' Actualiza el Precio Final
                    Fila = New OfertaComercialDetalle().ApplyBusinessRule("Precio", dteVarios.Rows(0)("PVPA"), Fila)
                End If

            Next
        End If
        Return Data.dt
    End Function

    ''' <summary>
    ''' Cambiamos el margen subcontratado a todas las líneas seleccionadas
    ''' </summary>
    ''' <param name="Data"></param>
    ''' <returns> Tabla con los valores modificados para actualizar la oferta</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function CambiarMargenSub(ByVal Data As DataPrcComercial, ByVal services As ServiceProvider) As DataTable
        ' Same pattern as CambiarMargen, applied to PorcentajeExt.
        If Not Data.dt Is Nothing AndAlso Data.dt.Rows.Count > 0 Then
            Dim entEst As New Negocio.PresupuestoCosteEstandar
            For Each Fila As DataRow In Data.dt.Rows
                ' Actualizar % Beneficio Subcontratado del Presupuesto Estándar
                Dim dt As DataTable = entEst.Filter(New NumberFilterItem("IDPresupuesto", Fila("IDPresupuesto")))
                If dt.Rows.Count > 0 Then
                    entEst.ApplyBusinessRule("PorcentajeExt", Data.dblMargenSub, dt.Rows(0))
                    entEst.Update(dt)

                    ' Actualizar Precio Final de la línea
                    Fila = New OfertaComercialDetalle().ApplyBusinessRule("Precio", dt.Rows(0)("PVPA"), Fila)
                End If
            Next
        End If
        Return Data.dt
    End Function

    ''' <summary>
    ''' Runs each requested step in a fixed order, and each step replaces data.dt with its result.
    ''' The order is CambiarEstadoLineas, CambiarPrecioFinal, CambiarPrecioHora, CambiarMargen,
    ''' CambiarCostePrograma, CambiarMargenSub. A value of 0 means not requested, while Estado
    ''' counts as requested from 0 upwards. The later steps reset Precio from PVPA, so when several
    ''' are given, the last one applied decides the line price.
    ''' </summary>
    <Task()> Public Shared Sub CambiosMasivos(ByVal data As DataPrcComercial, ByVal services As ServiceProvider)

        If data.Estado >= 0 Then _
            data.dt = ProcessServer.ExecuteTask(Of DataPrcComercial, DataTable)(AddressOf CambiarEstadoLineas, data, services)

        If IsNumeric(data.dblPreciofinal) And data.dblPreciofinal <> 0 Then
            data.dt = ProcessServer.ExecuteTask(Of DataPrcComercial, DataTable)(AddressOf CambiarPrecioFinal, data, services)
        End If

        If IsNumeric(data.dblPrecioHora) And data.dblPrecioHora <> 0 Then
            data.dt = ProcessServer.ExecuteTask(Of DataPrcComercial, DataTable)(AddressOf CambiarPrecioHora, data, services)
        End If

        If IsNumeric(data.dblMargen) And data.dblMargen <> 0 Then
            data.dt = ProcessServer.ExecuteTask(Of DataPrcComercial, DataTable)(AddressOf CambiarMargen, data, services)
        End If

        If IsNumeric(data.dblCosteProg) And data.dblCosteProg <> 0 Then
            data.dt = ProcessServer.ExecuteTask(Of DataPrcComercial, DataTable)(AddressOf CambiarCostePrograma, data, services)
        End If

        If IsNumeric(data.dblMargenSub) And data.dblMargenSub <> 0 Then
            data.dt = ProcessServer.ExecuteTask(Of DataPrcComercial, DataTable)(AddressOf CambiarMargenSub, data, services)
        End If

        ' The lines are saved once, after all steps; the budget rows were already saved inside
        ' each step.
        BusinessHelper.UpdateTable(data.dt)

    End Sub

#End Region

End Class
