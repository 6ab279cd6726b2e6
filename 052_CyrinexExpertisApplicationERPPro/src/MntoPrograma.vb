' Maintains a program made of a header (customer, warehouse, management centre, currency, EDI
' flag) and a grid of dated lines, and can generate an open sales order header from it. Grid
' events enforce the line rules: a delivery date is required, confirmed lines are locked,
' IDOrdenLinea is numbered, and in EDI mode lines must share one article and may not repeat a
' delivery date. The Navigated, RecordUpdated and grid focus handlers refresh the grid's column
' defaults from a blank ProgramaLinea row, then apply fixed values on top. The Seguimiento tab
' shows a tree of the orders, delivery notes and invoices linked to the program; double-clicking a
' node opens the matching form. Option Compare Text makes the file's string comparisons
' case-insensitive, including the tab-name check and the article comparison in CanChangeToEDI.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' Header and lines maintenance screen. CurrentRow and CurrentData hold the header, gridLineas
''' holds the lines, and chkEDI switches on the EDI-only validations.
''' </summary>
Public Class MntoPrograma
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' Stored in each TreeNode.Tag by the Pintar methods, so TreeGenerados_DoubleClick knows which
    ''' form to open and with which ID.
    ''' </summary>
    Private Class TagNodo
        Public ID As Integer
        Public Tipo As TipoNodo
        Public Sub New(ByVal ID As Integer, ByVal Tipo As TipoNodo)
            Me.ID = ID
            Me.Tipo = Tipo
        End Sub
        Public Enum TipoNodo
            Pedido
            Albaran
            Factura
        End Enum
    End Class

    ''' <summary>
    ''' Both searches are created in LoadAdvancedSearchSettings. They are declared WithEvents so
    ''' that the SetPredefinedFilter and SelectionChanged handlers below attach to them. They stay
    ''' Nothing until Load runs outside design mode.
    ''' </summary>
    Private WithEvents AdvBusquedaDireccion As Cyrinex.Expertis.Engine.UI.AdvancedSearch
    Private WithEvents AdvOfertaComercial As Cyrinex.Expertis.Engine.UI.AdvancedSearch


    ''' <summary>
    ''' The Requery button is clicked in code only when RecordsState is DataLoaded. In any other
    ''' record state the form's data is left untouched.
    ''' </summary>
    Protected Overridable Sub MntoPrograma_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If Me.RecordsState = Engine.UI.RecordsState.DataLoaded Then
            Me.Requery.InvokeOnClick()
        End If
    End Sub


    ''' <summary>
    ''' The design-mode guard keeps the designer from running the application calls below.
    ''' txtIDPrograma is disabled so the user cannot type the program key.
    ''' </summary>
    Protected Overridable Sub MntoPrograma_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.LoadToolbarActions()
            Me.LoadGridActions()
            LoadEnums()
            Me.LoadAdvancedSearchSettings()
            txtIDPrograma.Enabled = False
        End If
    End Sub

    'Carga de acciones de la barra estándar
    Protected Overridable Sub LoadToolbarActions()
        ' Action order sets toolbar order: shipping address search, order header generation, then
        ' the delivery plan dialog, each split by a separator.
        Me.FormActions.Add("Dirección de Envío", AddressOf Me.AccionBusquedaDireccion, ExpertisApp.GetIcon("find_again.ico", Nothing))
        Me.AddSeparator()
        Me.FormActions.Add("Generar Cabecera Pedido", AddressOf Me.AccionGenerarCabeceraPedido, ExpertisApp.GetIcon("xPedidosVenta.ico", Nothing))
        Me.AddSeparator()
        Me.FormActions.Add("Ver Plan de Entregas", AddressOf Me.AccionVerPlanEntrega, ExpertisApp.GetIcon("package_view.ico", Nothing))
    End Sub

    'Carga de acciones en la barra de controles del grid de datos
    Protected Overridable Sub LoadGridActions()
        Me.gridLineas.AddSeparator()
        Me.gridLineas.Actions.Add("Ver Disponibilidad", AddressOf Me.AccionGridVerDisponibilidad, ExpertisApp.GetIcon("xDisponibilidad.ico", Nothing))
        Me.gridLineas.AddSeparator()
        Me.gridLineas.Actions.Add("Abrir Ficha Artículo", AddressOf Me.AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
    End Sub

    'Carga de lista de valores.
    Protected Overridable Sub LoadEnums()
        ' Fills the value list of the Confirmada column from the enumplEstadoLinea enumeration, so
        ' the grid shows names instead of raw values.
        EnumData.PopulateValueList("enumplEstadoLinea", Me.gridLineas.Columns("Confirmada"))
    End Sub

    'Establecimiento de las propiedades de las búsquedas avanzadas
    Protected Overridable Sub LoadAdvancedSearchSettings()
        ' Búsqueda avanzada para las Ofertas comerciales
        Me.AdvOfertaComercial = New AdvancedSearch
        ' The offer search is opened from the NumOferta column button in
        ' gridLineas_ColumnButtonClick. Its results are written into the current line.
        AdvOfertaComercial.EntityName = "OfertaComercialDetalle"
        AdvOfertaComercial.ViewName = "vFrmOfertaComercialDetalle"
        ' Búsqueda avanzada para la Dirección de Envío
        Me.AdvBusquedaDireccion = New AdvancedSearch
        ' Only the entity is set here; the client and Envio filters are added each time the search
        ' opens, in AdvBusquedaDireccion_SetPredefinedFilter.
        AdvBusquedaDireccion.EntityName = "ClienteDireccion"
    End Sub


    'Búsqueda de dirección de envío
    Protected Overridable Sub AccionBusquedaDireccion()
        ' Opening the search raises AdvBusquedaDireccion_SetPredefinedFilter first, then
        ' AdvBusquedaDireccion_SelectionChanged once the user picks a row.
        Me.AdvBusquedaDireccion.Open()
    End Sub

    'ACCIONES
    Protected Overridable Sub AccionGenerarCabeceraPedido()
        ' The header is generated only while no order is linked. Once advIDPedido has text, the
        ' action does nothing.
        If Length(Me.advIDPedido.Text) = 0 Then
            Me.GenerarCabeceraPedidoVenta()
        End If
    End Sub

    ''' <summary>
    ''' Client and management centre are required. Warehouse, currency and program text are joined
    ''' with String.Empty so a Nothing value becomes an empty string. The shipping address comes
    ''' from the header row, with Nz turning null into 0. The order's internal ID goes into
    ''' advIDPedido.Value and its visible number into Text.
    ''' </summary>
    Protected Overridable Sub GenerarCabeceraPedidoVenta()
        Dim bValidados As Boolean

        If Length(Me.advIDCliente.Text) > 0 AndAlso _
           Length(Me.advIDCentroGestion.Text) > 0 Then bValidados = True

        If bValidados Then
            Dim dtsPedidoAbierto As ProcesoPedidoVenta.DataGeneraPedidoVentaAbierto
            dtsPedidoAbierto = New ProcesoPedidoVenta.DataGeneraPedidoVentaAbierto(Me.advIDCliente.Text, Me.advIDAlmacen.Text & String.Empty, Me.cbxIDMoneda.Value & String.Empty, Me.advIDCentroGestion.Text, Me.txtProgramaCliente.Text & String.Empty, Me.chkEDI.Checked, Nz(Me.CurrentRow("IDDireccionEnvio"), 0))

            Dim dtcElement As CreateElement
            dtcElement = ExpertisApp.ExecuteTask(Of ProcesoPedidoVenta.DataGeneraPedidoVentaAbierto, CreateElement)(AddressOf ProcesoPedidoVenta.GeneraPedidoVentaAbierto, dtsPedidoAbierto)

            ' When the task returns Nothing, advIDPedido keeps its previous contents and no
            ' message is shown.
            If Not dtcElement Is Nothing Then
                Me.advIDPedido.Value = dtcElement.IDElement
                Me.advIDPedido.Text = dtcElement.NElement
            End If
        Else
            ExpertisApp.GenerateMessage("El Cliente y el Centro de Gestión son datos obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' The plan dialog needs a saved program, so it opens only when the program ID text is not
    ''' empty.
    ''' </summary>
    Protected Overridable Sub AccionVerPlanEntrega()
        If Length(txtIDPrograma.Text) > 0 Then
            Dim dlg As New frmPlanEntrega
            dlg.IDPrograma = txtIDPrograma.Text
            dlg.DescPrograma = txtDescPrograma.Text
            dlg.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Availability is asked for the current line's article, but for the warehouse typed in the
    ''' header rather than any warehouse on the line.
    ''' </summary>
    Protected Overridable Sub AccionGridVerDisponibilidad()
        Dim htDatos As Hashtable
        With Me.gridLineas
            htDatos = New Hashtable
            htDatos("IDArticulo") = .GetValue("IdArticulo")
            htDatos("DescArticulo") = .GetValue("DescArticulo")
            htDatos("IDAlmacen") = Me.advIDAlmacen.Text ' Pedimos disponibilidad en el Almacén de la Cabecera
            ExpertisApp.OpenForm("DISP", Nothing, htDatos, Nothing)
        End With
    End Sub

    Protected Overridable Sub AccionAbrirArticulo()

        ' The article form opens only when the current line has an article, filtered to exactly
        ' that IDArticulo.
        If Length(Me.gridLineas.GetValue("IDArticulo")) > 0 Then
            ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Me.gridLineas.GetValue("IDArticulo")), Nothing, Nothing)
        End If
    End Sub

    '------TRIGGERS-----

    ' carga información adicional mas allá del simple volcado de Cabecera/Líneas
    Public Sub MntoPrograma_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles Me.Navigated
        ' Habilitamos/Deshabilitamos el buscador "Cliente" en función de las líneas
        advIDCliente.ReadOnly = gridLineas.RowCount > 0

        ' The tree is redrawn here only when the Seguimiento tab is already selected. Otherwise it
        ' is drawn when the user clicks that tab, in TabPrograma_Click.
        If Not IsNothing(Me.CurrentData) AndAlso Not IsNothing(Me.CurrentData.Rows) AndAlso Me.CurrentData.Rows.Count > 0 Then
            If Me.TabPrograma.SelectedTab.Index = TabPrograma.TabPages("Seguimiento").Index Then
                PintarTreeViewElementosGenerados()
            End If
        End If

        ' The order search is enabled or disabled on every navigation. Grid defaults are
        ' recomputed for every action except AddNew.
        ComprobarCliente()
        If Not e.Action = Cyrinex.Expertis.Engine.DataProviderActions.AddNew Then
            LoadDefaultValues()
        End If
    End Sub

    ''' <summary>
    ''' Asks ProgramaLinea for a blank line, then applies the IDArticulo business rule with the
    ''' header article and the client as context. Each resulting value becomes the default of the
    ''' grid column with the same name. IDLineaPrograma is skipped so new lines do not share a key.
    ''' SettingsDefaultValue runs last, so its fixed values override the business-rule ones.
    ''' </summary>
    Protected Overridable Sub LoadDefaultValues()
        Dim datanIDArticulo As Cyrinex.Expertis.Engine.BusinessData

        Dim dtRowLineas As Cyrinex.Expertis.Engine.BusinessData
        Dim objPrograma As New ProgramaLinea
        ' AddNewForm is expected to return at least one row; the next line reads Rows(0) without a
        ' check.
        Dim dttLineas As DataTable = objPrograma.AddNewForm()

        dtRowLineas = New Cyrinex.Expertis.Engine.BusinessData(dttLineas.Rows(0))
        datanIDArticulo = New Cyrinex.Expertis.Engine.BusinessData
        datanIDArticulo.Add("IDCliente", Me.advIDCliente.Value)
        dtRowLineas = objPrograma.ApplyBusinessRule("IDArticulo", Me.advIDArticulo.Value, dtRowLineas, datanIDArticulo)

        For Each dtcColumnLineas As DataColumn In dttLineas.Columns
            ' Asignamos el valor por defecto
            If Me.gridLineas.Columns.Contains(dtcColumnLineas.ColumnName) AndAlso _
                dtcColumnLineas.ColumnName <> "IDLineaPrograma" Then
                Me.gridLineas.Columns(dtcColumnLineas.ColumnName).DefaultValue = dtRowLineas.Item(dtcColumnLineas.ColumnName)
            End If
        Next

        SettingsDefaultValue()
    End Sub

    ''' <summary>
    ''' Reads the committed header row, not the control text. The order search becomes enabled once
    ''' the client value has reached CurrentRow.
    ''' </summary>
    Protected Overridable Sub ComprobarCliente()

        ' Habilitamos/Deshabilitamos el buscador "Pedido" en función del Cliente
        Me.advIDPedido.Enabled = IIf(Length(Me.CurrentRow("IDCliente")) > 0, True, False)
    End Sub

    ''' <summary>
    ''' Re-evaluates the order search's enabled state after the client field loses focus with a
    ''' valid value.
    ''' </summary>
    Protected Overridable Sub advIDCliente_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDCliente.Validated
        ComprobarCliente()
    End Sub

    ''' <summary>
    ''' Compares the visible tab text with "Seguimiento", which is case-insensitive under Option
    ''' Compare Text. The Navigated handler compares tab indexes instead.
    ''' </summary>
    Protected Overridable Sub TabPrograma_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPrograma.Click

        Dim strNameTab As String
        strNameTab = Me.TabPrograma.SelectedTab.Text

        If strNameTab = "Seguimiento" Then
            ' The tree is drawn only for a saved program, because PintarPedidos filters order
            ' lines by this ID.
            If Length(Me.txtIDPrograma.Text) > 0 Then
                PintarTreeViewElementosGenerados()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the check direction is validated. If the lines hold several articles the box is cleared
    ''' again; that raises this event a second time, which then does nothing because the box is
    ''' unchecked.
    ''' </summary>
    Protected Overridable Sub chkEDI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEDI.CheckedChanged
        If Me.chkEDI.Checked Then
            'Comprobamos que es posible convertir el programa a EDI verificando que las líneas son homogéneas.
            If Not CanChangeToEDI() Then
                ExpertisApp.GenerateMessage("Un programa con líneas de artículos diferentes no puede ser EDI", MessageBoxButtons.OK, MessageBoxIcon.Information)
                chkEDI.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works on a copy of the grid table, so sorting does not reorder the rows on screen. After
    ''' sorting by IDArticulo, each change of value counts one new article. For example, lines A, B,
    ''' A sort to A, A, B: the count is 2 and the result is False. An empty grid gives 0 and returns
    ''' True.
    ''' </summary>
    Protected Overridable Function CanChangeToEDI() As Boolean
        Dim strCodArticulo As String = String.Empty
        Dim intCantidadArticulosDistintos As Integer = 0

        'clonación de la colección con el objetivo de poder ordenarla correctamente
        Dim dttClone As DataTable = CType(gridLineas.DataSource, DataTable).Copy
        dttClone.DefaultView.Sort = "IDArticulo"

        For Each dtrLinea As DataRowView In dttClone.DefaultView
            If strCodArticulo <> dtrLinea("IDArticulo") Then
                strCodArticulo = dtrLinea("IDArticulo")
                intCantidadArticulosDistintos += 1
            End If
        Next

        If intCantidadArticulosDistintos > 1 Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' When the box is left unchecked the user confirms. Answering No re-checks it. Validation is
    ''' never cancelled, so focus always moves on.
    ''' </summary>
    Protected Overridable Sub chkActivo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles chkActivo.Validating
        If Not Me.chkActivo.Checked Then
            Dim intMSG As System.Windows.Forms.DialogResult
            intMSG = ExpertisApp.GenerateMessage("El programa dejará de estar activo. Pulse Sí para continuar y guardar todos los cambios. Pulse No para mantener activo el programa y guardar el resto de modificaciones.", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)

            If intMSG = System.Windows.Forms.DialogResult.No Then
                Me.chkActivo.Checked = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Replaces any existing filter so the header article search lists only active articles that
    ''' are sold.
    ''' </summary>
    Protected Overridable Sub advIDArticulo_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advIDArticulo.SetPredefinedFilter
        e.Filter.Clear()
        e.Filter.Add(New BooleanFilterItem("Activo", True))
        e.Filter.Add(New BooleanFilterItem("Venta", True))
    End Sub

    ''' <summary>
    ''' The filter is cleared first. The order search is then limited to the entered client, or left
    ''' unfiltered when there is no client.
    ''' </summary>
    Protected Overridable Sub advIDPedido_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advIDPedido.SetPredefinedFilter
        e.Filter.Clear()
        If Length(Me.advIDCliente.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDCliente", Me.advIDCliente.Text))
        End If
    End Sub

    ''' <summary>
    ''' Looks up the order by ID, and also by client when one is entered. If nothing matches, focus
    ''' is kept on the field and a message is shown. The client-specific message text is built only
    ''' when a client is entered.
    ''' </summary>
    Protected Overridable Sub fwiIDPedido_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles advIDPedido.Validating
        If Length(Me.advIDPedido.Value) > 0 Then
            Dim pvCabecera As PedidoVentaCabecera
            Dim dttPedidoVenta As DataTable, sMessage As String
            Dim objFiltros As Filter
            sMessage = String.Empty

            objFiltros = New Filter()
            objFiltros.Add(New NumberFilterItem("IDPedido", Me.advIDPedido.Value))
            If Length(Me.advIDCliente.Text) > 0 Then
                objFiltros.Add(New StringFilterItem("IDCliente", Me.advIDCliente.Text))
                sMessage = "El Pedido no existe para el Cliente " & Me.advIDCliente.Text & "."
            End If

            pvCabecera = New PedidoVentaCabecera
            dttPedidoVenta = pvCabecera.Filter(objFiltros, Nothing, Nothing)

            If IsNothing(dttPedidoVenta) OrElse dttPedidoVenta.Rows.Count = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage(sMessage, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Choosing a warehouse copies its management centre into the header. When the warehouse has
    ''' none, the default management centre from Parametro is used.
    ''' </summary>
    Protected Overridable Sub advIDAlmacen_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIDAlmacen.SelectionChanged
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            Me.advIDCentroGestion.Text = e.Selected.Rows(0).Item("IDCentroGestion") & String.Empty
            If Length(advIDCentroGestion.Text) = 0 Then
                advIDCentroGestion.Text = New Cyrinex.Expertis.Business.General.Parametro().CGestionPredet()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Choosing a management centre selects the first warehouse that is active and principal for
    ''' that centre, filling both the value and the text. If no such warehouse exists, the warehouse
    ''' field keeps its current value.
    ''' </summary>
    Protected Overridable Sub advIDCentroGestion_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIDCentroGestion.SelectionChanged
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            Dim clsAlmacen As New Cyrinex.Expertis.Business.Negocio.Almacen
            Dim filtros As Filter = New Filter
            Dim dttAlmacen As DataTable

            filtros.Add("IDCentroGestion", FilterOperator.Equal, e.Selected.Rows(0).Item("IDCentroGestion"))
            filtros.Add("Activo", FilterOperator.Equal, True)
            filtros.Add("Principal", FilterOperator.Equal, True)

            dttAlmacen = clsAlmacen.Filter(filtros, Nothing, Nothing)

            If Not dttAlmacen Is Nothing AndAlso Not dttAlmacen.Rows.Count <= 0 Then
                Me.advIDAlmacen.Value = dttAlmacen.Rows(0).Item("IDAlmacen")
                Me.advIDAlmacen.Text = dttAlmacen.Rows(0).Item("IDAlmacen")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults are recomputed each time the grid gets focus, so IDOrdenLinea reflects lines added
    ''' since the last refresh.
    ''' </summary>
    Protected Overridable Sub gridLineas_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridLineas.GotFocus
        SettingsDefaultValue()
    End Sub

    Protected Overridable Sub SettingsDefaultValue()

        Dim drArrFilas() As DataRow
        Dim dttLinea As DataTable
        With gridLineas
            .Columns.Item("QPrevista").DefaultValue = 0
            .Columns.Item("QInterna").DefaultValue = 0
            .Columns.Item("UdValoracion").DefaultValue = 1
            .Columns.Item("QServida").DefaultValue = 0
            .Columns.Item("Confirmada").DefaultValue = 0
            .Columns.Item("QConfirmada").DefaultValue = 0
            .Columns.Item("FechaConfirmacion").DefaultValue = DBNull.Value
            .Columns.Item("Precio").DefaultValue = 0
            .Columns.Item("Importe").DefaultValue = 0
            .Columns.Item("Dto1").DefaultValue = 0
            .Columns.Item("Dto2").DefaultValue = 0
            .Columns.Item("Dto3").DefaultValue = 0
            .Columns.Item("FechaEntrega").DefaultValue = DBNull.Value
            .Columns.Item("SeguimientoTarifa").DefaultValue = "RUTA PARA OBTENER EL PRECIO Y LOS DTOS:Tarifa Cliente-Artículo"

            If Me.gridLineas.RecordCount >= 1 Then
                dttLinea = CType(gridLineas.DataSource, DataTable)
                drArrFilas = dttLinea.Select("", "IDOrdenLinea DESC")
                .Columns.Item("IDOrdenLinea").DefaultValue = Nz(drArrFilas(0).Item("IDOrdenLinea"), 0) + 1
            ElseIf Me.gridLineas.RecordCount <= 0 Then
                .Columns.Item("IDOrdenLinea").DefaultValue = 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fills in a missing VAT type from the client and article using ProcesoComercial.GetIva. It
    ''' then requires a delivery date, checks EDI date uniqueness when an article is present, and
    ''' checks the EDI single-article rule. IDOrdenLinea is assigned last and is set even when the
    ''' add is being cancelled.
    ''' </summary>
    Protected Overridable Sub gridLineas_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridLineas.AddingRecord
        Dim drArrFilas() As DataRow
        Dim dttLinea As DataTable

        With gridLineas
            ' The value is joined with String.Empty so that a null VAT type counts as empty.
            If Length(.GetValue("IDTipoIVA") & String.Empty) = 0 Then

                Dim dtsCalcIva As ProcesoComercial.DataIvaArticuloCliente
                dtsCalcIva = New ProcesoComercial.DataIvaArticuloCliente(Me.advIDCliente.Text, .GetValue("IDArticulo"))
                .SetValue("IDTipoIVA", ExpertisApp.ExecuteTask(Of ProcesoComercial.DataIvaArticuloCliente, String)(AddressOf ProcesoComercial.GetIva, dtsCalcIva))

            End If

            If Length(.GetValue("FechaEntrega")) = 0 Then
                ExpertisApp.GenerateMessage("La Fecha de Entrega es un campo obligatorio.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                e.Cancel = True
            Else
                If Length(.GetValue("IDArticulo")) > 0 Then
                    If Me.chkEDI.Checked Then
                        ' The date check applies only to EDI programs; a False result cancels the
                        ' add.
                        e.Cancel = Not Me.ValidarFechaEntrega(.GetValue("IDArticulo"), .GetValue("FechaEntrega"))
                    End If
                End If
            End If

            If Not e.Cancel Then
                ' The article check runs only when no earlier check has cancelled the add. It
                ' always passes when EDI is unchecked.
                e.Cancel = Not Me.ValidarProgramaEDI(gridLineas.GetValue("IDArticulo"))
            End If

            ' Next order number is the highest IDOrdenLinea plus one. If that top value is null,
            ' the row count is used instead: with 4 rows, the new line gets 5.
            If gridLineas.RecordCount >= 1 Then
                dttLinea = CType(gridLineas.DataSource, DataTable)
                drArrFilas = dttLinea.Select("", "IDOrdenLinea DESC")
                .SetValue("IDOrdenLinea", Nz(drArrFilas(0).Item("IDOrdenLinea"), dttLinea.Rows.Count) + 1)
            ElseIf gridLineas.RecordCount <= 0 Then
                .SetValue("IDOrdenLinea", 1)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same date and EDI checks as on add, except that the date check runs even with no article.
    ''' Neither the VAT type nor IDOrdenLinea is touched, so an edited line keeps its position.
    ''' </summary>
    Protected Overridable Sub gridLineas_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridLineas.UpdatingRecord
        With gridLineas
            If Length(.GetValue("FechaEntrega")) = 0 Then
                ExpertisApp.GenerateMessage("La Fecha de Entrega es un campo obligatorio.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                e.Cancel = True
            Else
                If Me.chkEDI.Checked Then
                    e.Cancel = Not Me.ValidarFechaEntrega(.GetValue("IDArticulo"), .GetValue("FechaEntrega"))
                End If
            End If

            If Not e.Cancel Then
                e.Cancel = Not Me.ValidarProgramaEDI(gridLineas.GetValue("IDArticulo"))
            End If

        End With
    End Sub
    ''' <summary>
    ''' Deletion is refused when the current line's Confirmada value is true, and focus returns to
    ''' the grid.
    ''' </summary>
    Protected Overridable Sub gridLineas_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridLineas.DeletingRecords
        If Me.gridLineas.GetValue("Confirmada") Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("No se permite eliminar el registro. La línea está confirmada.")
            gridLineas.Focus()
        End If
    End Sub
    ''' <summary>
    ''' QPrevista can always be edited. Every other cell is locked on a confirmed line. The button
    ''' style of IDArticulo, RefCliente and SeguimientoTarifa is removed on confirmed lines and
    ''' restored otherwise. It is a column-wide setting, so it is reset on each edit to match the
    ''' current row.
    ''' </summary>
    Protected Overridable Sub gridLineas_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles gridLineas.EditingCell
        If e.Column.Key <> "QPrevista" Then
            With Me.gridLineas
                ' Nz turns a null Confirmada into 0, so lines that were never confirmed stay
                ' editable.
                e.Cancel = CBool(Nz(Me.gridLineas.GetValue("Confirmada"), 0))

                If e.Cancel Then
                    Select Case e.Column.Index
                        Case .Columns("IDArticulo").Index, .Columns("RefCliente").Index, .Columns("SeguimientoTarifa").Index
                            e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    End Select
                Else
                    Select Case e.Column.Index
                        Case .Columns("IDArticulo").Index, .Columns("RefCliente").Index
                            e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.ButtonCell
                        Case .Columns("SeguimientoTarifa").Index
                            e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    End Select
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' In EDI mode, builds an ADO filter for lines whose article differs from the given one and
    ''' counts the current rows of a DataView over the grid data. For example, existing lines A, A
    ''' and a line with article B give a count of 2, so the result is False. Non-EDI programs always
    ''' return True.
    ''' </summary>
    Protected Overridable Function ValidarProgramaEDI(ByVal strIDArticulo As String) As Boolean
        Dim dtvProgramaLinea As DataView
        Dim filtros As Filter
        Dim blnTodoCorrecto As Boolean = True

        If Me.chkEDI.Checked Then
            filtros = New Filter
            filtros.Add(New StringFilterItem("IDArticulo", FilterOperator.NotEqual, strIDArticulo))
            dtvProgramaLinea = New DataView(Me.gridLineas.DataSource, filtros.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)

            If Not IsNothing(dtvProgramaLinea) AndAlso dtvProgramaLinea.Count > 0 Then
                ExpertisApp.GenerateMessage("En un programa EDI solo pueden ser agregadas líneas de un mismo artículo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                blnTodoCorrecto = False
            End If
        End If

        Return blnTodoCorrecto
    End Function

    ''' <summary>
    ''' Selects rows in the grid table that have the same article and delivery date. One match is
    ''' tolerated; two or more fail and show a message, with the date passed as an extra argument to
    ''' the message call.
    ''' </summary>
    Protected Overridable Function ValidarFechaEntrega(ByVal strIDArticulo As String, ByVal dFechaEntrega As Date) As Boolean
        'Proceso para controlar que en un programa EDI no haya dos líneas con la misma fecha de entrega
        Dim drFilter() As DataRow
        Dim filtros As Filter
        Dim blnTodoCorrecto As Boolean = True

        With gridLineas
            filtros = New Filter()
            filtros.Add(New StringFilterItem("IDArticulo", strIDArticulo))
            filtros.Add(New DateFilterItem("FechaEntrega", dFechaEntrega))
            drFilter = CType(gridLineas.DataSource, DataTable).Select(filtros.Compose(New AdoFilterComposer))
            If Not IsNothing(drFilter) AndAlso drFilter.Length > 1 Then
                blnTodoCorrecto = False
                ExpertisApp.GenerateMessage("Ya existe una línea en el programa con fecha de entrega |, debe escoger otra", MessageBoxButtons.OK, MessageBoxIcon.Information, dFechaEntrega)
            End If
        End With
        Return blnTodoCorrecto
    End Function

    ''' <summary>
    ''' Finds the column under the pointer and acts only when a cell or record area was clicked.
    ''' Modificacion opens its dialog only when RecordsState is DataLoaded. Texto opens a text
    ''' editor and writes the result back only when it differs from the stored text (ordinal
    ''' comparison).
    ''' </summary>
    Protected Overridable Sub gridLineas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridLineas.Click
        With Me.gridLineas
            Dim objColumna As Janus.Windows.GridEX.GridEXColumn
            'Asignamos a la variable "objColumna", la columna que se ha hecho click.
            objColumna = .ColumnFromPoint
            If Not IsNothing(objColumna) Then
                'Si ha hecho click sobre la celda
                Select Case .HitTest
                    Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.Record
                        Select Case objColumna.Key
                            Case "Modificacion"
                                If RecordsState = Engine.UI.RecordsState.DataLoaded Then
                                    Dim dlgMod As New FrmMod
                                    dlgMod.IDLineaPrograma = Nz(.GetValue("IdLineaPrograma"), String.Empty)
                                    dlgMod.ShowDialog()
                                End If
                            Case "Texto"
                                Dim dlgFormularioTexto As FormularioTexto
                                dlgFormularioTexto = New FormularioTexto()
                                dlgFormularioTexto.Texto = Nz(.GetValue("Texto"), String.Empty)
                                dlgFormularioTexto.ShowDialog()
                                If Not String.Equals(Nz(.GetValue("Texto"), String.Empty), dlgFormularioTexto.Texto, System.StringComparison.Ordinal) Then
                                    .SetValue(.Columns("Texto").Index, dlgFormularioTexto.Texto)
                                End If
                                dlgFormularioTexto.Dispose()
                            Case "BotonCaracteristica"
                                Me.BuscarArticuloCaracteristica()
                        End Select
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs only when the grid's Row is -1. After the characteristics dialog returns OK, the chosen
    ''' article is written into the line. Business rules are then invoked with the new and old
    ''' values so dependent columns are refreshed.
    ''' </summary>
    Protected Overridable Sub BuscarArticuloCaracteristica()
        With Me.gridLineas
            If .Row = -1 Then
                Dim dlg As CIBusquedaCaracteristicas
                Dim strValorOriginal As String
                dlg = New CIBusquedaCaracteristicas
                dlg.AccAnadirArticulo = True
                If dlg.ShowDialog() = DialogResult.OK Then
                    strValorOriginal = .GetValue("IDArticulo")
                    .SetValue("IDArticulo", dlg.IDArticulo)
                    .InvokeBusinessRules("IDArticulo", dlg.IDArticulo, strValorOriginal)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The NumOferta button opens the offer search, whose selection fills the line. The
    ''' SeguimientoTarifa button shows the column's text with the column caption as the dialog
    ''' title.
    ''' </summary>
    Protected Overridable Sub gridLineas_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles gridLineas.ColumnButtonClick
        With Me.gridLineas
            Select Case e.Column.Index
                Case .Columns("NumOferta").Index
                    ' Búsqueda de Oferta Comercial
                    Me.AdvOfertaComercial.Open()
                Case .Columns("SeguimientoTarifa").Index
                    CargarSeguimientoTarifa(Nz(.GetValue(e.Column.Index), String.Empty), gridLineas.Columns(e.Column.Index).Caption)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Shows the text in a dialog. Nothing is read back, so edits made in the dialog are not
    ''' stored.
    ''' </summary>
    Public Sub CargarSeguimientoTarifa(ByVal strTexto As String, ByVal strLabel As String)
        Dim dlgFormularioTexto As FormularioTexto
        dlgFormularioTexto = New FormularioTexto()
        dlgFormularioTexto.Text = strLabel
        dlgFormularioTexto.Texto = strTexto

        dlgFormularioTexto.ShowDialog()
    End Sub

    ''' <summary>
    ''' Filters the grid's own lookups. Warehouses must be active; articles must be active and sold
    ''' and, in EDI mode, equal to the header article; customer references are limited to the header
    ''' client.
    ''' </summary>
    Protected Overridable Sub gridLineas_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles gridLineas.AdvSearchSetPredefinedFilter
        With gridLineas
            Select Case e.Key
                Case "IDAlmacen"
                    e.Filter.Add(New BooleanFilterItem("Activo", FilterOperator.Equal, True))
                Case "IDArticulo"
                    e.Filter.Add(New BooleanFilterItem("Activo", FilterOperator.Equal, True))
                    e.Filter.Add(New BooleanFilterItem("Venta", FilterOperator.Equal, True))
                    If Me.chkEDI.Checked Then e.Filter.Add(New StringFilterItem("IDArticulo", FilterOperator.Equal, Me.advIDArticulo.Text))
                Case "RefCliente"
                    e.Filter.Add("IDCliente", FilterOperator.Equal, Me.advIDCliente.Text)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Enables the tree, attaches the image list and rebuilds it from scratch. Image indexes 0, 1
    ''' and 2 are used for orders, delivery notes and invoices respectively.
    ''' </summary>
    Public Sub PintarTreeViewElementosGenerados()

        With Me.TreeGenerados
            If Not .Enabled Then .Enabled = True
            .ImageList = ImageList1
            .Nodes.Clear()

            PintarPedidos()

            .Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Order lines carry the program ID, so one order can appear many times. Seen order IDs are
    ''' kept in a comma-separated string and checked with commas around both sides. For example,
    ''' with "12,7" the search for ",7," in ",12,7," finds it and skips the order, while ",70," is
    ''' not matched.
    ''' </summary>
    Protected Overridable Sub PintarPedidos()
        Dim dttPedidos As DataTable

        dttPedidos = New PedidoVentaLinea().Filter(New StringFilterItem("IDPrograma", Me.txtIDPrograma.Text), "IDPedido DESC", "IDPedido")

        'Si existe algún pedido
        If Not IsNothing(dttPedidos) AndAlso dttPedidos.Rows.Count > 0 Then

            Dim strAuxIDPedidos As String = String.Empty

            For Each dtrPedido As DataRow In dttPedidos.Rows
                'si no existe el pedido ya en el Treeview
                If InStr("," & strAuxIDPedidos & ",", "," & dtrPedido("IDPedido") & ",", CompareMethod.Text) = 0 Then
                    'añadimos el pedido
                    If Length(strAuxIDPedidos) > 0 Then
                        strAuxIDPedidos &= ","
                    End If

                    strAuxIDPedidos &= dtrPedido("IDPedido")

                    Dim dtbPedido As DataTable = New PedidoVentaCabecera().SelOnPrimaryKey(dtrPedido("IDPedido"))
                    Dim ndNodoPedido As TreeNode
                    Dim strMensaje As String
                    ' The header is read by primary key and its first row is used without a check,
                    ' so every linked order is expected to still exist.
                    strMensaje = "Pedido: " & dtbPedido.Rows(0).Item("NPedido")
                    ndNodoPedido = New TreeNode(strMensaje)
                    ndNodoPedido.ImageIndex = 0
                    ndNodoPedido.SelectedImageIndex = 0
                    ndNodoPedido.Tag = New TagNodo(dtrPedido("IDPedido"), TagNodo.TipoNodo.Pedido)
                    Me.TreeGenerados.Nodes.Add(ndNodoPedido)
                    ' buscamos sus albaranes
                    PintarAlbaranes(dtrPedido("IDPedido"), ndNodoPedido)
                End If
            Next
        Else
            ' With no linked orders the tree stays empty.
            Me.TreeGenerados.Nodes.Clear()
        End If
    End Sub

    ' buscamos los albaranes de un pedido y los pintamos en el treenode 
    Protected Overridable Sub PintarAlbaranes(ByVal IDPedido As Integer, ByRef ndNodoPedido As TreeNode)
        Dim dttAlbaranes As DataTable
        dttAlbaranes = New DataEngine().Filter("vFrmMntoProgramasAlbaranes", New NumberFilterItem("IDPedido", IDPedido), Nothing, Nothing, False, False)

        If Not IsNothing(dttAlbaranes) AndAlso dttAlbaranes.Rows.Count > 0 Then
            For Each dtrAlbaran As DataRow In dttAlbaranes.Rows
                Dim strMensaje As String = "Albarán: " & dtrAlbaran.Item("NAlbaran") & " - Fecha Albarán: " & dtrAlbaran.Item("FechaAlbaran")
                Dim ndNodoAlbaran As New TreeNode(strMensaje)
                ndNodoAlbaran.ImageIndex = 1
                ndNodoAlbaran.SelectedImageIndex = 1
                ndNodoAlbaran.Tag = New TagNodo(dtrAlbaran.Item("IDAlbaran"), TagNodo.TipoNodo.Albaran)
                ndNodoPedido.Nodes.Add(ndNodoAlbaran)
                ' buscamos sus facturas
                PintarFacturas(IDPedido, dtrAlbaran.Item("IDAlbaran"), ndNodoAlbaran)
            Next
        End If
    End Sub

    ' buscamos las facturas de un albaran y los pintamos en el treenode 
    Protected Overridable Sub PintarFacturas(ByVal IDPedido As Integer, ByVal IDAlbaran As Integer, ByRef ndNodoAlbaran As TreeNode)
        Dim filtros As Filter = New Filter
        filtros.Add(New NumberFilterItem("IDPedido", IDPedido))
        filtros.Add(New NumberFilterItem("IDAlbaran", IDAlbaran))
        Dim dttFacturas As DataTable = New DataEngine().Filter("vFrmMntoProgramasFacturas", filtros, Nothing, Nothing, False, False)

        If Not IsNothing(dttFacturas) AndAlso dttFacturas.Rows.Count > 0 Then
            For Each dtrFactura As DataRow In dttFacturas.Rows
                Dim strMensaje As String = "Factura: " & dtrFactura.Item("NFactura") & " - Fecha Factura: " & dtrFactura.Item("FechaFactura")
                Dim ndNodoFactura As New TreeNode(strMensaje)
                ndNodoFactura.ImageIndex = 2
                ndNodoFactura.SelectedImageIndex = 2
                ndNodoFactura.Tag = New TagNodo(dtrFactura.Item("IDFactura"), TagNodo.TipoNodo.Factura)
                ndNodoAlbaran.Nodes.Add(ndNodoFactura)
            Next
        End If
    End Sub

    'evento que lanzará el formulario que corresponda cuando se haga doble click 
    'en uno de los nodos del treeview
    Protected Overridable Sub TreeGenerados_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeGenerados.DoubleClick
        ' Every node created by the Pintar methods carries a TagNodo, whose type selects the
        ' order, delivery note or sales invoice form and whose ID becomes the filter.
        If TreeGenerados.GetNodeCount(True) > 0 Then
            Dim ndNodo As TreeNode = TreeGenerados.SelectedNode
            If Not ndNodo Is Nothing Then
                Select Case CType(ndNodo.Tag, TagNodo).Tipo
                    Case TagNodo.TipoNodo.Pedido
                        ExpertisApp.OpenForm("MPED", New NumberFilterItem("IDPedido", CType(ndNodo.Tag, TagNodo).ID), Nothing, Nothing)
                    Case TagNodo.TipoNodo.Albaran
                        ExpertisApp.OpenForm("MALB", New NumberFilterItem("IDAlbaran", CType(ndNodo.Tag, TagNodo).ID), Nothing, Nothing)
                    Case TagNodo.TipoNodo.Factura
                        ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IDFactura", CType(ndNodo.Tag, TagNodo).ID), Nothing, Nothing)
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the client's parent for the "Direccion" group and lists shipping addresses (Envio)
    ''' of that parent, or of the client itself when there is none. The filter is marked as forced.
    ''' </summary>
    Protected Overridable Sub AdvBusquedaDireccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvBusquedaDireccion.SetPredefinedFilter

        'Hay que buscar el cliente Padre
        Dim ideGrupoCliente As New Cyrinex.Expertis.Business.Negocio.Cliente.DataGrupoCliente
        Dim strClientePadre As String
        ideGrupoCliente.IDCliente = advIDCliente.Text
        ideGrupoCliente.TipoGrupo = "Direccion"
        strClientePadre = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.Cliente.DataGrupoCliente, String) _
                            (AddressOf Cyrinex.Expertis.Business.Negocio.Cliente.Grupo, ideGrupoCliente)


        If Length(strClientePadre) > 0 Then
            e.Filter.Add("IDCliente", FilterOperator.Equal, strClientePadre)
        Else 'si no tiene Padre, busco por el mismo cliente
            e.Filter.Add("IDCliente", FilterOperator.Equal, Me.advIDCliente.Text)
        End If


        e.Filter.Add("Envio", FilterOperator.Equal, True)
        e.ForcePredefinedFilter = True
    End Sub

    ''' <summary>
    ''' Writes the chosen address ID into the header's first data row; GenerarCabeceraPedidoVenta
    ''' later reads it from there. It also fills the shipping warehouse and the address labels, with
    ''' nulls shown as empty text. The selection is expected to contain at least one row.
    ''' </summary>
    Protected Overridable Sub AdvBusquedaDireccion_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvBusquedaDireccion.SelectionChanged
        Me.CurrentData.Rows(0).Item("IDDireccionEnvio") = e.Selected.Rows(0).Item("IDDireccion")

        If Length(e.Selected.Rows(0).Item("IDAlmacen")) > 0 Then
            Me.txtIDAlmacenEnvio.Text = e.Selected.Rows(0).Item("IDAlmacen")
        Else
            Me.txtIDAlmacenEnvio.Text = String.Empty
        End If

        Me.ulCIFCliente.Text = Nz(e.Selected.Rows(0).Item("CifCliente"), String.Empty)
        Me.ulCPCliente.Text = Nz(e.Selected.Rows(0).Item("CodPostal"), String.Empty)
        Me.ulDirCliente.Text = Nz(e.Selected.Rows(0).Item("Direccion"), String.Empty)
        Me.ulPoblacion.Text = Nz(e.Selected.Rows(0).Item("Poblacion"), String.Empty)
        Me.ulProvincia.Text = Nz(e.Selected.Rows(0).Item("Provincia"), String.Empty)
        Me.ulRazonSocialCliente.Text = Nz(e.Selected.Rows(0).Item("RazonSocial"), String.Empty)
    End Sub

    ''' <summary>
    ''' Offers are limited to the header client and, when the current line already has an article,
    ''' to that article.
    ''' </summary>
    Protected Overridable Sub AdvOfertaComercial_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvOfertaComercial.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("IDCliente", Me.advIDCliente.Text))

        With Me.gridLineas
            If Length(.GetValue("IDArticulo") & String.Empty) > 0 Then
                e.Filter.Add(New StringFilterItem("IdArticulo", .GetValue("IDArticulo")))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Stores the first selected offer detail's ID and number in the current line.
    ''' </summary>
    Protected Overridable Sub AdvOfertaComercial_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvOfertaComercial.SelectionChanged
        With Me.gridLineas
            .SetValue("IDLineaOfertaDetalle", e.Selected.Rows(0).Item("IDLineaOfertaDetalle"))
            .SetValue("NumOferta", e.Selected.Rows(0).Item("NumOferta"))
        End With
    End Sub

    ''' <summary>
    ''' The context is cleared for every entity. For the lines entity it is then filled with the
    ''' header's client, date and currency, so line business rules use the header values.
    ''' </summary>
    Protected Overridable Sub MntoPrograma_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles Me.BusinessCalling
        ' Limpiamos el contexto para evitar incongruencias.
        e.Data.Context.Clear()

        Select Case e.EntityName
            Case Me.gridLineas.EntityName
                ' Enviamos al contexto el cliente, la fecha y la moneda del Programa (Cabecera)
                e.Data.Context.Item("IDCliente") = Me.CurrentRow("IDCliente")
                e.Data.Context.Item("Fecha") = Me.CurrentRow("FechaPrograma")
                e.Data.Context.Item("IDMoneda") = Me.CurrentRow("IDMoneda")
        End Select
    End Sub

    ''' <summary>
    ''' After a save, the grid defaults are rebuilt from the saved header values.
    ''' </summary>
    Protected Overridable Sub MntoPrograma_RecordUpdated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.RecordUpdated
        LoadDefaultValues()
    End Sub

End Class
