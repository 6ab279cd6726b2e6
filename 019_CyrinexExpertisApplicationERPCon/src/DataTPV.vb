' Holds the working state of a point-of-sale screen and builds its four lists of function-key
' buttons: main actions, payment methods, customer options and stock options. The fields cover the
' document header, the customer, the payment and VAT tables, the ticket text being built and the
' cash amounts. The constructor fetches the default line type and then runs one overridable loader
' per list, so a derived class can reshape any list by overriding its loader. Every button stores
' its shortcut as a Keys value in Tag, and each list keeps the order in which the buttons are
' added. Option Compare Text makes string comparisons with =, < and Like in this file
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI.WinControls
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports System.Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero

Public Class DataTPV

    ' Alias con el que se conoce el TPV desconectado
#Region "Constantes"

    ''' <summary>
    ''' Being a Const, this alias is copied into any assembly that references it at compile time, so
    ''' changing it needs those assemblies rebuilt.
    ''' </summary>
    Public Const ALIAS_TPV_DESCONECTADO As String = "TPVDESC"

    ''' <summary>
    ''' Only two distinct values exist here: Graphic is 0 and NoGraphic is 1.
    ''' </summary>
    Public Enum EnumStatusForm
        Graphic
        NoGraphic
        ' The names of the other version of the screens: a sale with its category buttons, and
        ' a customer's card or history without them.
        CobroNormal = Graphic
        Venta = Graphic
        ''' <summary>
        ''' TarjetaCliente, Historico and NoGraphic all equal 1, so no comparison can tell which of
        ''' the three was assigned.
        ''' </summary>
        TarjetaCliente = NoGraphic
        Historico = NoGraphic
    End Enum
#End Region

#Region "Propiedades"
    ''' <summary>
    ''' A single As clause at the end types all five names, so each is a String field that starts as
    ''' Nothing.
    ''' </summary>
    Public IDVendedor, _
            DescVendedor, _
            IDMaquina, _
            IDCentroGestion, _
            DescCentroGestion As String
    Public IDCierre As Integer
    ''' <summary>
    ''' As above, one As clause makes all four counter fields Strings starting as Nothing.
    ''' </summary>
    Public IDContadorProvisional, _
            IDContadorAlbaranVentaTPV, _
            IDContadorFacturaVentaTPV, _
            IDContadorFacturaVentaOriginTPV As String   ' Variable con el contador origen de la tienda.
    Public IDAlbaran As Integer
    Public IDMoneda As String
    Public NDecimalesImporte As Integer
    Public NDecimalesImporteOrigen As Integer
    Public FechaAlbaran As Date
    Public NAlbaran As String
    Public Estado As enumavcEstadoFactura
    Public IDCliente As String 'Cliente asignado a la cabecera
    Public IDTarifa As String 'Tarifa asignada a la cabecera
    Public IDTarjetaFidelizacion As String
    ''' <summary>
    ''' Created empty when the object is built, so it is not Nothing unless reassigned; its columns
    ''' come from whatever code fills it.
    ''' </summary>
    Public HeaderNewRow As New DataTable
    ''' <summary>
    ''' Not created here: this list stays Nothing until assigned, as do MActualCateg,
    ''' MFormasPagoDevolTPV and MTiposIVA, so callers must assign them before use.
    ''' </summary>
    Public MLstArtCateg As List(Of DataArticleCategories)
    Public MActualCateg As DataArticleCategories
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string methods can be called on it before
    ''' any category has been chosen.
    ''' </summary>
    Public MActualCategID As String = String.Empty
    ''' <summary>
    ''' Starts in NoGraphic, the same value as TarjetaCliente and Historico.
    ''' </summary>
    Public StatusForm As EnumStatusForm = EnumStatusForm.NoGraphic

    ''' <summary>
    ''' One builder serves the whole object, so appended ticket text accumulates until some caller
    ''' clears it.
    ''' </summary>
    Public Ticket As New StringBuilder
    Public LogoEmpresa As Byte()
    Public RutaLogoTicket As String

    Public MIDInfo As Guid
    Public MTipoLinea As String
    Public MFormasPagoTPV As New DataTable
    Public MFormasPagoLoadedTPV As New DataTable ' Tabla que contine las formas de pago del documento que hay cargado
    Public MFormasPagoDevolTPV As DataTable
    Public MLineasPedidoComp As New DataTable
    Public MTiposIVA As DataTable
    Public VisorCajonTPVOPOS As Boolean = False
    Public TicketTPVOPOS As Boolean = False
    Public TiempoCambioTPV As Integer = 0
    Public DevolucionCompleta As Boolean = False 'Indica si el documento que estoy devolviendo es la devolución total o parcial
    Public TPVDESCONECTADO As Boolean = False
    Public LimiteVentaTPV As Double = 0.0
    ''' <summary>
    ''' All three amounts start at zero when the object is created.
    ''' </summary>
    Public PagoTotal As Double = 0.0
    Public PagoEntregado As Double = 0.0
    Public PagoCambio As Double = 0.0
#End Region

#Region "Botones"
    ''' <summary>
    ''' Set from the list's Count as the last step of the matching loader, so it reads 0 until that
    ''' loader has run and does not follow later changes to the list.
    ''' </summary>
    Public TotalMainButtons As Integer
    Public TotalFormasPagoButtons As Integer

    ''' <summary>
    ''' Field initializers run before the constructor body, so these lists already exist when the
    ''' loaders add to them; the customer and stock lists have no matching total field.
    ''' </summary>
    Public MainButtons As New List(Of Expertis.Engine.UI.Button)
    Public FormasPagoButtons As New List(Of Expertis.Engine.UI.Button)
    Public OpcionesClienteButtons As New List(Of Expertis.Engine.UI.Button)
    Public OpcionesStockButtons As New List(Of Expertis.Engine.UI.Button)

    Public Const CnHeightMinus As Integer = 6
    Public Const CnWidthMinus As Integer = 5
    Public Const CnWidthFPMinus As Integer = 6
    Public Const CnWidthOpClieMinus As Integer = 6
    Public Const CnImageSizeMinus As Integer = 10
    Public Const CnSpaceIncrement As Integer = 5
    Public Const CnScrollCatIncrement As Integer = 60
    Public Const CnScrollArtIncrement As Integer = 60
    Public Const CnTotalColsFP As Integer = 3
    ''' <summary>
    ''' Builds the main toolbar in display order on F2 to F12. An override replaces the whole list
    ''' unless it calls this base method, and since the constructor calls it, a derived override
    ''' runs before the derived class's own field initializers.
    ''' </summary>
    Protected Overridable Sub LoadMainButtons()
        ''''''''''Botón Nueva venta
        Dim NuevaVenta As New Expertis.Engine.UI.Button
        With NuevaVenta
            .TabStop = False
            .Name = "BtnNuevaVenta"
            .Icon = GetIcon("add2.ico")
            .Text = "Nuevo"
            ' Tag holds the shortcut as a Keys value while the tooltip shows the same key as text;
            ' keep the two in step when changing a key.
            .Tag = Keys.F2
            .ToolTipText = "F2"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
            .ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
            .ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Middle
        End With
        MainButtons.Add(NuevaVenta)

        ''''''''''''búsqueda de facturas
        Dim Buscar As New Expertis.Engine.UI.Button
        With Buscar
            .TabStop = False
            .Name = "BtnBuscar"
            .Icon = GetIcon("find.ico")
            .Text = "Buscar"
            .Tag = Keys.F3
            .ToolTipText = "F3"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
            .ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
            .ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Middle
        End With
        MainButtons.Add(Buscar)

        ''''''''''''''cancelar la venta de artículos
        Dim Cancelar As New Expertis.Engine.UI.Button
        With Cancelar
            .TabStop = False
            .Name = "BtnCancelar"
            .Icon = GetIcon("delete.ico")
            .Text = "Cancelar"
            .Tag = Keys.F4
            .ToolTipText = "F4"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
            .ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
            .ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Middle
        End With
        MainButtons.Add(Cancelar)

        ''''''''''''''cobrar la venta de artículos
        Dim Cobrar As New Expertis.Engine.UI.Button
        With Cobrar
            .TabStop = False
            .Name = "BtnCobrar"
            .Icon = GetIcon("cashier.ico")
            .Text = "Cobrar"
            .Tag = Keys.F5
            .ToolTipText = "F5"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
            .ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
            .ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Middle
        End With
        MainButtons.Add(Cobrar)

        ''''''''''''''imprimir la factura cargada
        Dim Imprimir As New Expertis.Engine.UI.Button
        With Imprimir
            .TabStop = False
            .Name = "BtnImprimir"
            .Icon = GetIcon("printer.ico")
            .Text = "Imprimir"
            .Tag = Keys.F6
            ' Drop-down style adds an arrow part to the button that opens the menu attached
            ' further down.
            .ButtonStyle = Janus.Windows.EditControls.ButtonStyle.DropDown
            .ToolTipText = "F6"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
            .ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
            .ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Middle

            ' Images get indexes in the order they are added, so 0 is the gift ticket icon and 1
            ' the voucher icon; the commands below pick their images by those indexes.
            Dim images As New ImageList()
            images.Images.Add("TicketRegalo", GetIcon("form_green.ico"))
            images.Images.Add("TicketVale", GetIcon("form_yellow.ico"))
            Dim UICommandManager1 As New Janus.Windows.UI.CommandBars.UICommandManager
            UICommandManager1.ImageList = images

            ' Only one context menu is added to this manager, which is why the following lines
            ' reach it as ContextMenus(0).
            UICommandManager1.ContextMenus.Add(New Janus.Windows.UI.CommandBars.UIContextMenu("CTxtCommands"))
            UICommandManager1.ContextMenus(0).PopupSettings.StateStyles.FormatStyle.Font = New Font( _
                "Verdana", CType(14, Single), System.Drawing.FontStyle.Regular)
            UICommandManager1.ContextMenus(0).Commands.Add(New Janus.Windows.UI.CommandBars.UICommand("BtnTicketRegalo", "Ticket Regalo", 0))
            ' The separator sits between the two ticket commands, so the menu shows gift ticket, a
            ' divider, then voucher ticket.
            UICommandManager1.ContextMenus(0).Commands.Add(New Janus.Windows.UI.CommandBars.UICommand("BtnSeparator", "-", Janus.Windows.UI.CommandBars.CommandType.Separator))
            Dim c As New Janus.Windows.UI.CommandBars.UICommand("BtnTicketVale", "Ticket Vale", 1)
            UICommandManager1.ContextMenus(0).Commands.Add(c)

            ' The button keeps a reference to this menu; the command names BtnTicketRegalo and
            ' BtnTicketVale are what a handler would see.
            .DropDownContextMenu = UICommandManager1.ContextMenus(0)
        End With
        MainButtons.Add(Imprimir)

        ''''''''aparcar la factura cargada
        Dim Aparcar As New Expertis.Engine.UI.Button
        With Aparcar
            .TabStop = False
            .Name = "BtnAparcar"
            .Icon = GetIcon("box_into.ico")
            .Text = "Aparcar"
            .Tag = Keys.F7
            .ToolTipText = "F7"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
            .ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
            .ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Middle
        End With
        MainButtons.Add(Aparcar)

        ''''''''''asignar puntos de fidelización
        Dim AsigPuntos As New Expertis.Engine.UI.Button
        With AsigPuntos
            .TabStop = False
            .Name = "BtnAsigPuntos"
            .Icon = GetIcon("chest_out.ico")
            .Text = "Asig. Puntos"
            .Tag = Keys.F8
            .ToolTipText = "F8"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
            .ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
            .ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Middle
        End With
        MainButtons.Add(AsigPuntos)

        ' The parameter is read each time this loader runs; when TPVCambioVendedor is true the
        ' seller button takes F9 and the list grows from 10 to 11, shifting every later button by
        ' one index (Mvto. Caja moves from 7 to 8, Salir from 9 to 10).
        Dim oParam As New Lornezo.Business.General.Parametro
        If (oParam.TPVCambioVendedor) Then
            ' Cambio de vendedor
            Dim BtnVendedor As New Expertis.Engine.UI.Button
            With BtnVendedor
                .TabStop = False
                .Name = "BtnVendedor"
                .Icon = GetIcon("businessman_preferences.ico")
                .Text = "Cambio Vend."
                .Tag = Keys.F9
                .ToolTipText = "F9"
                .UseThemes = True
                .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
                .ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
                .ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Middle
            End With
            MainButtons.Add(BtnVendedor)
        End If

        ''''''''''realizar movimiento manual de caja
        Dim MovimientoCaja As New Expertis.Engine.UI.Button
        With MovimientoCaja
            .TabStop = False
            .Name = "BtnMvtoCaja"
            .Icon = GetIcon("form_green.ico")
            .Text = "Mvto. Caja"
            .Tag = Keys.F10
            .ToolTipText = "F10"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
            .ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
            .ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Middle
        End With
        MainButtons.Add(MovimientoCaja)

        ''''''''''apertura de caja
        Dim AperturaCaja As New Expertis.Engine.UI.Button
        With AperturaCaja
            .TabStop = False
            .Name = "BtnAperturaCaja"
            .Icon = GetIcon("cabinet.ico")
            .Text = "Aper. Caja"
            .Tag = Keys.F11
            .ToolTipText = "F11"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
            .ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
            .ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Middle
        End With
        MainButtons.Add(AperturaCaja)

        'Salir
        Dim Salir As New Expertis.Engine.UI.Button
        With Salir
            .TabStop = False
            .Name = "BtnSalir"
            .Icon = GetIcon("document_out.ico")
            .Text = "Salir"
            .Tag = Keys.F12
            .ToolTipText = "F12"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
            .ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
            .ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Middle
        End With
        MainButtons.Add(Salir)

        ' Records 10 or 11 depending on the seller-change parameter, or whatever count an override
        ' leaves.
        TotalMainButtons = MainButtons.Count
    End Sub

    ''' <summary>
    ''' Four payment buttons on F1 to F4, so TotalFormasPagoButtons ends at 4 unless a derived class
    ''' changes the list; F2 to F4 also appear in the main toolbar, so a Keys value in Tag
    ''' identifies a button only within one list.
    ''' </summary>
    Protected Overridable Sub LoadFormasPagoButtons()
        Dim BtnEfectivo As New Expertis.Engine.UI.Button
        With BtnEfectivo
            .TabStop = False
            .Name = "BtnEfectivo"
            .Icon = GetIcon("money.ICO")
            .Text = "Efectivo"
            ' Unlike the main toolbar, these buttons set no image alignment and keep the control's
            ' default.
            .Tag = Keys.F1
            .ToolTipText = "F1"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        End With
        FormasPagoButtons.Add(BtnEfectivo)

        Dim BtnTarjeta As New Expertis.Engine.UI.Button
        With BtnTarjeta
            .TabStop = False
            .Name = "BtnTarjeta"
            .Icon = GetIcon("creditcards.ico")
            .Text = "Tarjeta"
            .Tag = Keys.F2
            .ToolTipText = "F2"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        End With
        FormasPagoButtons.Add(BtnTarjeta)

        Dim BtnVale As New Expertis.Engine.UI.Button
        With BtnVale
            .TabStop = False
            .Name = "BtnVale"
            .Icon = GetIcon("documents.ico")
            .Text = "Tarjeta / Vale"
            .Tag = Keys.F3
            .ToolTipText = "F3"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        End With
        FormasPagoButtons.Add(BtnVale)

        Dim BtnSegunCliente As New Expertis.Engine.UI.Button
        With BtnSegunCliente
            .TabStop = False
            .Name = "BtnSegunCliente"
            .Icon = GetIcon("xClientes.ico")
            .Text = "Según Cliente"
            .Tag = Keys.F4
            .ToolTipText = "F4"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        End With
        FormasPagoButtons.Add(BtnSegunCliente)

        TotalFormasPagoButtons = FormasPagoButtons.Count
    End Sub

    ''' <summary>
    ''' Three customer buttons on F1 to F3; no count field is updated for this list, so read
    ''' OpcionesClienteButtons.Count when the number is needed.
    ''' </summary>
    Protected Overridable Sub LoadOpcionesClienteButtons()
        ''''''''''''nuevo cliente
        Dim NuevoCliente As New Expertis.Engine.UI.Button
        With NuevoCliente
            .TabStop = False
            .Name = "BtnNuevo"
            .Icon = GetIcon("user1_information.ico")
            .Text = "Nuevo Cliente"
            .Tag = Keys.F1
            .ToolTipText = "F1"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        End With
        OpcionesClienteButtons.Add(NuevoCliente)

        ''''''''''''buscador de cliente
        Dim BuscadorCliente As New Expertis.Engine.UI.Button
        With BuscadorCliente
            .TabStop = False
            .Name = "BtnBuscarCliente"
            .Icon = GetIcon("user1_find.ico")
            .Text = "Buscar Cliente"
            .Tag = Keys.F2
            .ToolTipText = "F2"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        End With
        OpcionesClienteButtons.Add(BuscadorCliente)

        ''''''''''''buscador de tarjetas
        Dim BuscadorTarjeta As New Expertis.Engine.UI.Button
        With BuscadorTarjeta
            .TabStop = False
            .Name = "BtnBuscarTarjeta"
            .Icon = GetIcon("id_card.ico")
            .Text = "Buscar Tarjeta"
            .Tag = Keys.F3
            .ToolTipText = "F3"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        End With
        OpcionesClienteButtons.Add(BuscadorTarjeta)
    End Sub

    ''' <summary>
    ''' Four stock buttons: F1 to F3 for the stock actions and F12 for exit, matching the main
    ''' toolbar's exit key.
    ''' </summary>
    Protected Overridable Sub LoadOpcionesStockButtons()
        ''''''''solicitud de transferencia
        Dim Solicitud As New Expertis.Engine.UI.Button
        With Solicitud
            .TabStop = False
            .Name = "BtnSolicitud"
            .Icon = GetIcon("text_code_colored.ico")
            .Text = "Solicitud Transferencia"
            .Tag = Keys.F1
            .ToolTipText = "F1"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        End With
        OpcionesStockButtons.Add(Solicitud)

        ''''''''búsqueda de stock por referencia
        Dim BuscarStock As New Expertis.Engine.UI.Button
        With BuscarStock
            .TabStop = False
            ' Same Name as the main toolbar's search button, and the exit button below repeats the
            ' main exit button's name, so button names are unique only within a single list.
            .Name = "BtnBuscar"
            .Icon = GetIcon("find_again.ico")
            .Text = "Buscar"
            .Tag = Keys.F2
            .ToolTipText = "F2"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        End With
        OpcionesStockButtons.Add(BuscarStock)

        ''''''''limpiar filtros de stock
        Dim LimpiarFiltros As New Expertis.Engine.UI.Button
        With LimpiarFiltros
            .TabStop = False
            .Name = "BtnLimpiarFiltros"
            .Icon = GetIcon("funnel_delete.ico")
            .Text = "Limpiar Filtros"
            .Tag = Keys.F3
            .ToolTipText = "F3"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        End With
        OpcionesStockButtons.Add(LimpiarFiltros)

        ''''''''Salir
        Dim Salir As New Expertis.Engine.UI.Button
        With Salir
            .TabStop = False
            .Name = "BtnSalir"
            .Icon = GetIcon("document_out.ico")
            .Text = "Salir"
            .Tag = Keys.F12
            .ToolTipText = "F12"
            .UseThemes = True
            .VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        End With
        OpcionesStockButtons.Add(Salir)
    End Sub
#End Region

#Region "New"

    ''' <summary>
    ''' Each new instance builds fresh button lists, so buttons are not shared between instances.
    ''' </summary>
    Public Sub New()
        ' The default line type is fetched through ExecuteTask with Nothing as its argument before
        ' any button is built; none of the loaders read MTipoLinea, so its value does not affect
        ' the buttons.
        MTipoLinea = ExecuteTask(Of Object, String)(AddressOf TipoLinea.TipoLineaPorDefecto, Nothing)
        ' The four loaders each fill a separate list, so their order affects only the order of the
        ' icon lookups through GetIcon.
        LoadMainButtons()
        LoadFormasPagoButtons()
        LoadOpcionesClienteButtons()
        LoadOpcionesStockButtons()
    End Sub

#End Region

End Class
