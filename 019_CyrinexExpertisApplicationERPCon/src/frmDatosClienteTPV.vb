' Lets the operator choose or enter the customer and address for a point-of-sale sales header,
' then writes the choice back into the caller's header row and line table. The caller sets
' SelDataTPV, DrCabecera and DtLineas before showing the form, and the Load handler then fills in
' the option buttons, card, payment descriptions and address. A customer is chosen in one of four
' ways: the client-address search, the loyalty-card search, a CIF or card typed and validated, or
' the new-address mode. After each search the header gets the customer, the AlbaranVentaCabecera
' IDCliente rule fills dependent fields, and the address is set. The address and payment boxes are
' then reloaded, and the line payment terms are applied again. Accepting runs CheckSaveData, which
' may insert a new ClienteDireccion before setting DialogResult OK, and EstadoDatos tells the
' caller which kind of change took place. Option Compare Text makes string comparisons, including
' the Select Case checks on control names, ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.TPV.ControlTPV
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class frmDatosClienteTPV

    ''' <summary>
    ''' Records how the dialog changed the address: SinCambios means untouched, NuevaDireccion is
    ''' set by Action_Nuevo and makes CheckSaveData insert a ClienteDireccion row, and
    ''' ModificadaDireccion is set whenever a search loads an existing address.
    ''' </summary>
    Public Enum enumEstadoDatosCliente
        SinCambios
        NuevaDireccion
        ModificadaDireccion
    End Enum

#Region "Propiedades"

    ''' <summary>
    ''' Session data for the point of sale; LoadButtons takes the customer option buttons from it
    ''' and CheckSaveData writes the chosen card number back into it, so it must be set before the
    ''' form loads.
    ''' </summary>
    Protected MSelDataTPV As DataTPV
    Public Property SelDataTPV() As DataTPV
        Get
            Return MSelDataTPV
        End Get
        Set(ByVal value As DataTPV)
            Me.MSelDataTPV = value
        End Set
    End Property

    ''' <summary>
    ''' The sales header row is edited in place (IDCliente, IDDireccion, payment fields,
    ''' RazonSocial, IDTarjetaFidelizacion), so the caller sees every change without copying it
    ''' back.
    ''' </summary>
    Protected MDrCabecera As DataRow
    Public Property DrCabecera() As DataRow
        Get
            Return Me.MDrCabecera
        End Get
        Set(ByVal value As DataRow)
            Me.MDrCabecera = value
        End Set
    End Property

    ''' <summary>
    ''' Sales lines; when this is Nothing or has no rows, ActualizarCondicionesPago leaves
    ''' everything untouched.
    ''' </summary>
    Protected MDtLineas As DataTable
    Public Property DtLineas() As DataTable
        Get
            Return Me.MDtLineas
        End Get
        Set(ByVal value As DataTable)
            Me.MDtLineas = value
        End Set
    End Property

    ''' <summary>
    ''' Only Action_Nuevo and the search paths change this value; callers can read it but not set
    ''' it.
    ''' </summary>
    Protected MEstadoDatos As enumEstadoDatosCliente = enumEstadoDatosCliente.SinCambios
    Public ReadOnly Property EstadoDatos() As enumEstadoDatosCliente
        Get
            Return Me.MEstadoDatos
        End Get
    End Property

    ''' <summary>
    ''' The text box that last lost focus or passed validation; the keypad types into it and
    ''' Action_BuscarPorTextbox picks the search type from its Name, and it stays Nothing until the
    ''' first tracked box loses focus.
    ''' </summary>
    Protected FocusedControl As Control

#End Region

    Protected Overridable Sub LoadData()
        ' Nz maps a null card number in the header to an empty string so the text box never
        ' receives DBNull.
        Me.TxtTarjeta.Text = Nz(MDrCabecera("IDTarjetaFidelizacion"), String.Empty)
        txtCifCliente.Focus()
    End Sub

#Region "Datos Pagos, Direccion"

    Protected Overridable Sub LoadDatosPagos()
        ' Each description comes from the first row of a primary-key lookup, so the header must
        ' already hold a payment method and condition that exist.
        Me.ULblDescFormaPago.Text = (New FormaPago).SelOnPrimaryKey(MDrCabecera("IDFormaPago")).Rows(0).Item("DescFormaPago")
        Me.ulbDescCondicionPago.Text = (New CondicionPago).SelOnPrimaryKey(MDrCabecera("IDCondicionPago")).Rows(0).Item("DescCondicionPago")
    End Sub

    Protected Overridable Sub LoadDatosDireccion()

        ' Reads the single address row whose IDDireccion matches the header, with no ordering or
        ' column list.
        Dim dtClienteDir As DataTable = (New ClienteDireccion).Filter( _
            New FilterItem("IDDireccion", FilterOperator.Equal, MDrCabecera("IDDireccion")) _
            , Nothing _
            , Nothing _
            )

        ' When no address row is found, the boxes keep whatever they showed before; clearing them
        ' is left to ClearDatosDireccion.
        If Not dtClienteDir Is Nothing AndAlso dtClienteDir.Rows.Count > 0 Then
            Me.txtCifCliente.Text = dtClienteDir.Rows(0).Item("CifCliente") & String.Empty
            ' The card box is re-enabled because Action_Nuevo disables it, while the address boxes
            ' are locked so an existing address is shown read-only.
            Me.TxtTarjeta.Enabled = True

            Me.txtRazonSocial.Text = dtClienteDir.Rows(0).Item("RazonSocial") & String.Empty
            Me.txtRazonSocial.Enabled = False

            Me.txtDireccion.Text = dtClienteDir.Rows(0).Item("Direccion") & String.Empty
            Me.txtDireccion.Enabled = False

            Me.txtCodPostal.Text = dtClienteDir.Rows(0).Item("CodPostal") & String.Empty
            Me.txtCodPostal.Enabled = False

            Me.txtPoblacion.Text = dtClienteDir.Rows(0).Item("Poblacion") & String.Empty
            Me.txtPoblacion.Enabled = False

            Me.txtProvincia.Text = dtClienteDir.Rows(0).Item("Provincia") & String.Empty
            Me.txtProvincia.Enabled = False

            ' The country box receives the raw IDPais value, and CheckSaveData writes this text
            ' back as IDPais; unlike the other boxes it is not disabled here.
            Me.txtDescPais.Text = dtClienteDir.Rows(0).Item("IDPais") & String.Empty

            Me.txtTelefono1.Text = dtClienteDir.Rows(0).Item("Telefono") & String.Empty
            Me.txtTelefono1.Enabled = False

            Me.txtEmail.Text = dtClienteDir.Rows(0).Item("Email") & String.Empty
            Me.txtEmail.Enabled = False

            Me.txtFax.Text = dtClienteDir.Rows(0).Item("Fax") & String.Empty
            Me.txtFax.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Blanks only the address text; the CIF, the card and the Enabled state of every box are left
    ''' as they are.
    ''' </summary>
    Protected Overridable Sub ClearDatosDireccion()
        txtRazonSocial.Text = String.Empty
        txtDireccion.Text = String.Empty
        txtCodPostal.Text = String.Empty
        txtPoblacion.Text = String.Empty
        txtProvincia.Text = String.Empty
        txtDescPais.Text = String.Empty
        txtTelefono1.Text = String.Empty
        txtFax.Text = String.Empty
        txtEmail.Text = String.Empty
    End Sub

#End Region

    ''' <summary>
    ''' Copies the header's payment method and condition onto each line that is not special and runs
    ''' the line business rules again. For example, with condition X and DtoProntoPago 2, each
    ''' normal line gets IDCondicionPago X, and then the DtoProntoPago rule runs with value 2 and
    ''' the IDTarifa rule runs with the header tariff.
    ''' </summary>
    Protected Overridable Sub ActualizarCondicionesPago()

        If Not Me.MDtLineas Is Nothing AndAlso Me.MDtLineas.Rows.Count > 0 Then
            Dim AlbaranVentaLinea As New AlbaranVentaLinea
            ' This rule context is built from the header and carries the customer, tariff and
            ' today's date, which the line rules use to work out derived values.
            Dim DataCondPagoTarifa As New BusinessData(Me.MDrCabecera)
            DataCondPagoTarifa("IDCliente") = Me.MDrCabecera("IDCliente")
            DataCondPagoTarifa("IDTarifa") = Me.MDrCabecera("IDTarifa")
            DataCondPagoTarifa("Fecha") = Today

            ' An Or filter keeps lines whose Especial is False or null, so lines marked special
            ' keep their own payment data.
            Dim fltNormal As New Filter(FilterUnionOperator.Or)
            fltNormal.Add(New BooleanFilterItem("Especial", False))
            fltNormal.Add(New IsNullFilterItem("Especial", True))

            ' The condition is loaded once, outside the loop; Rows(0) needs the header's
            ' IDCondicionPago to exist.
            Dim dtCondicionPago As DataTable = (New CondicionPago).SelOnPrimaryKey(Me.MDrCabecera("IDCondicionPago"))

            Dim mdrLineas() As DataRow = Me.MDtLineas.Select(fltNormal.Compose(New AdoFilterComposer))
            For Each drLinea As DataRow In mdrLineas
                drLinea("IDFormaPago") = Me.MDrCabecera("IDFormaPago")
                drLinea("IDCondicionPago") = Me.MDrCabecera("IDCondicionPago")

                Dim bdCondPago As BusinessData = New BusinessData(drLinea)
                ' An empty condition is passed to the rules as DBNull rather than as an empty
                ' string.
                If Length(Me.MDrCabecera("IDCondicionPago")) = 0 Then
                    bdCondPago("IDCondicionPago") = System.DBNull.Value
                Else
                    bdCondPago("IDCondicionPago") = Me.MDrCabecera("IDCondicionPago")
                End If

                Dim bdValue As Double
                ' If the condition has a non-zero prompt-payment discount, that value goes to the
                ' rule; otherwise 0 does.
                If dtCondicionPago.Rows(0).Item("DtoProntoPago") <> 0 Then
                    bdValue = dtCondicionPago.Rows(0).Item("DtoProntoPago")
                Else
                    bdValue = 0
                End If
                ' ApplyBusinessRule returns an updated BusinessData, and every column is copied
                ' back into the row so the table shows the fields the rule derived; this works
                ' because bdCondPago was built from the same row and has all its columns.
                bdCondPago = AlbaranVentaLinea.ApplyBusinessRule("DtoProntoPago", bdValue, bdCondPago, DataCondPagoTarifa)
                For Each dc As DataColumn In drLinea.Table.Columns
                    drLinea(dc.ColumnName) = bdCondPago(dc.ColumnName)
                Next

                ' Lines of the Tarifa type skip the tariff rule; all other lines get prices worked
                ' out again from the header's IDTarifa, starting from the data the discount rule
                ' already produced.
                If drLinea("tipoLineaAlbaran") <> enumavlTipoLineaAlbaran.Tarifa Then
                    bdCondPago = AlbaranVentaLinea.ApplyBusinessRule("IDTarifa", Me.MDrCabecera("IDTarifa"), bdCondPago, DataCondPagoTarifa)
                    For Each dc As DataColumn In drLinea.Table.Columns
                        drLinea(dc.ColumnName) = bdCondPago(dc.ColumnName)
                    Next
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Each enabled button is sized to the panel height minus 6 and to an equal share of the panel
    ''' width. For example, a panel 600 wide with 3 buttons gives each button Floor(600 / 3 - 6) =
    ''' 194. The count includes disabled buttons, so disabled ones still take up a share of the
    ''' width. The Click handler attached here is removed in FormClosing.
    ''' </summary>
    Protected Overridable Sub LoadButtons()

        For Each btn As Button In MSelDataTPV.OpcionesClienteButtons
            If btn.Enabled Then
                btn.Height = FlowOpcionesCliente.Height - 6
                btn.Width = Math.Floor((FlowOpcionesCliente.Width / MSelDataTPV.OpcionesClienteButtons.Count) - 6)
                FlowOpcionesCliente.Controls.Add(btn)
                AddHandler btn.Click, AddressOf Btn_Click
            End If
        Next

    End Sub

    ''' <summary>
    ''' Picks the action by the button's Name through a late-bound lookup; buttons with any other
    ''' name do nothing when clicked.
    ''' </summary>
    Protected Overridable Sub Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim name As Object = sender.name
        If name = "BtnNuevo" Then
            Me.Action_Nuevo()
        ElseIf name = "BtnBuscarCliente" Then
            Me.Action_BuscarCliente()
        ElseIf name = "BtnBuscarTarjeta" Then
            Me.Action_BuscarTarjeta()
        End If
    End Sub

    ''' <summary>
    ''' Switches to entering a new address: it clears the CIF and all address boxes and unlocks
    ''' them, and it clears and disables the card. The country box is neither cleared nor unlocked,
    ''' so its current value is the one CheckSaveData will store.
    ''' </summary>
    Protected Overridable Sub Action_Nuevo()
        MEstadoDatos = enumEstadoDatosCliente.NuevaDireccion

        Me.txtCifCliente.Text = String.Empty
        Me.TxtTarjeta.Enabled = False

        Me.TxtTarjeta.Text = String.Empty
        Me.txtRazonSocial.Enabled = True
        Me.txtRazonSocial.Text = String.Empty
        Me.txtDireccion.Enabled = True
        Me.txtDireccion.Text = String.Empty
        Me.txtPoblacion.Enabled = True
        Me.txtPoblacion.Text = String.Empty
        Me.txtProvincia.Enabled = True
        Me.txtProvincia.Text = String.Empty
        Me.txtCodPostal.Enabled = True
        Me.txtCodPostal.Text = String.Empty
        Me.txtTelefono1.Enabled = True
        Me.txtTelefono1.Text = String.Empty
        Me.txtFax.Enabled = True
        Me.txtFax.Text = String.Empty
        Me.txtEmail.Enabled = True
        Me.txtEmail.Text = String.Empty

        Me.txtCifCliente.Focus()
    End Sub

    ''' <summary>
    ''' Opens the client-address search over vfrmMntoClienteDireccion, with IDDireccion as the
    ''' reference field and hidden from view; on OK only the first row of Resultado is used.
    ''' </summary>
    Protected Overridable Sub Action_BuscarCliente()
        Dim frmBuscador As BuscadorTPV = New BuscadorTPV
        frmBuscador.EntityName = "ClienteDireccion"
        frmBuscador.ViewName = "vfrmMntoClienteDireccion"

        Dim gridCols As List(Of DataGrdColInfo) = New List(Of DataGrdColInfo)
        gridCols.Add(New DataGrdColInfo("IDDireccion", "IDDireccion", 100, False))
        gridCols.Add(New DataGrdColInfo("IDCliente", "Cliente", 150, True))
        gridCols.Add(New DataGrdColInfo("CifCliente", "Doc. Ident.", 100, True))
        gridCols.Add(New DataGrdColInfo("RazonSocial", "Desc. Cliente", 300, True))
        gridCols.Add(New DataGrdColInfo("Direccion", "Dirección", 300, True))
        gridCols.Add(New DataGrdColInfo("Telefono", "Teléfono", 75, True))
        gridCols.Add(New DataGrdColInfo("Email", "e-Mail", 100, True))
        frmBuscador.GridCols = gridCols

        Dim findCols As List(Of String) = New List(Of String)
        findCols.Add("IDCliente")
        findCols.Add("CifCliente")
        findCols.Add("RazonSocial")
        findCols.Add("Telefono")
        findCols.Add("Email")
        frmBuscador.FindCols = findCols
        frmBuscador.CampoReferencia = "IDDireccion"

        Dim res As DialogResult = frmBuscador.ShowDialog()
        If res = DialogResult.OK Then
            Dim dt As DataTable = frmBuscador.Resultado

            ' IDCliente is set before the header rule runs so that the rule fills the customer's
            ' dependent fields. Every column is then copied back from the rule result into the
            ' header.
            MDrCabecera("IDCliente") = dt.Rows(0).Item("IDCliente")

            Dim bdd As BusinessData = New BusinessData(MDrCabecera)
            Dim AlbaranVentaCabecera As New AlbaranVentaCabecera
            bdd = AlbaranVentaCabecera.ApplyBusinessRule("IDCliente", MDrCabecera("IDCliente"), bdd)
            For Each dc As DataColumn In MDrCabecera.Table.Columns
                MDrCabecera(dc.ColumnName) = bdd(dc.ColumnName)
            Next

            ' IDDireccion is assigned after the rule's values are copied back, so the address
            ' picked in the search overrides any address the rule set.
            MDrCabecera("IDDireccion") = dt.Rows(0).Item("IDDireccion")
            MEstadoDatos = enumEstadoDatosCliente.ModificadaDireccion
            ' The order matters: the address is loaded from the new IDDireccion, the lines then
            ' take the payment data the rule just put in the header, and finally the payment
            ' descriptions are refreshed.
            Me.LoadDatosDireccion()
            Me.ActualizarCondicionesPago()
            Me.LoadDatosPagos()

            ' Asks for the lowest card number belonging to the customer; if no row comes back, the
            ' card box keeps its previous text.
            Dim dtTarjeta As DataTable = (New TarjetaFidelizacion).Filter( _
                New FilterItem("IDCliente", FilterOperator.Equal, MDrCabecera("IDCliente")) _
                , Nothing _
                , "MIN(IdTarjetaFidelizacion) AS IdTarjetaFidelizacion" _
                )

            If Not dtTarjeta Is Nothing AndAlso dtTarjeta.Rows.Count > 0 Then
                Me.TxtTarjeta.Text = Nz(dtTarjeta.Rows(0).Item("IdTarjetaFidelizacion"), String.Empty)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The same flow as Action_BuscarCliente, but the search runs over loyalty cards. The chosen
    ''' card number goes straight into the header and the card box instead of being looked up
    ''' afterwards.
    ''' </summary>
    Protected Overridable Sub Action_BuscarTarjeta()
        Dim frmBuscador As BuscadorTPV = New BuscadorTPV
        frmBuscador.EntityName = "TarjetaFidelizacion"
        frmBuscador.ViewName = "advTarjetaFidelizacion"

        Dim gridCols As List(Of DataGrdColInfo) = New List(Of DataGrdColInfo)
        gridCols.Add(New DataGrdColInfo("IDCliente", "IDCliente", 100, False))
        gridCols.Add(New DataGrdColInfo("IDDireccion", "IDDireccion", 100, False))
        gridCols.Add(New DataGrdColInfo("IDTarjetaFidelizacion", "Num. Tarjeta", 150, True))
        gridCols.Add(New DataGrdColInfo("Nombre", "Nombre", 150, True))
        gridCols.Add(New DataGrdColInfo("PrimerApellido", "Primer Apel.", 100, True))
        gridCols.Add(New DataGrdColInfo("SegundoApellido", "Segundo Apel.", 100, True))
        gridCols.Add(New DataGrdColInfo("Direccion", "Dirección", 300, True))
        gridCols.Add(New DataGrdColInfo("Telefono", "Teléfono", 75, True))
        gridCols.Add(New DataGrdColInfo("Email", "e-Mail", 100, True))
        frmBuscador.GridCols = gridCols

        Dim findCols As List(Of String) = New List(Of String)
        findCols.Add("IDTarjetaFidelizacion")
        findCols.Add("Nombre")
        findCols.Add("PrimerApellido")
        findCols.Add("SegundoApellido")
        findCols.Add("Direccion")
        findCols.Add("Telefono")
        findCols.Add("Email")
        frmBuscador.FindCols = findCols
        frmBuscador.CampoReferencia = "IDTarjetaFidelizacion"

        Dim res As DialogResult = frmBuscador.ShowDialog()
        If res = DialogResult.OK Then
            Dim dt As DataTable = frmBuscador.Resultado

            MDrCabecera("IDCliente") = dt.Rows(0).Item("IDCliente")

            Dim bdd As BusinessData = New BusinessData(MDrCabecera)
            Dim AlbaranVentaCabecera As New AlbaranVentaCabecera
            bdd = AlbaranVentaCabecera.ApplyBusinessRule("IDCliente", MDrCabecera("IDCliente"), bdd)
            For Each dc As DataColumn In MDrCabecera.Table.Columns
                MDrCabecera(dc.ColumnName) = bdd(dc.ColumnName)
            Next

            MDrCabecera("IDDireccion") = dt.Rows(0).Item("IDDireccion")
            MDrCabecera("IDTarjetaFidelizacion") = dt.Rows(0).Item("IDTarjetaFidelizacion")
            Me.TxtTarjeta.Text = MDrCabecera("IDTarjetaFidelizacion")

            MEstadoDatos = enumEstadoDatosCliente.ModificadaDireccion
            Me.LoadDatosDireccion()
            Me.ActualizarCondicionesPago()
            Me.LoadDatosPagos()
        End If

    End Sub

    ''' <summary>
    ''' Runs the lookup for the CIF or card box named in FocusedControl; because comparisons ignore
    ''' case, "txtTarjeta" matches the TxtTarjeta control. BuscarClienteDireccion runs through
    ''' ExecuteTask, by CIF (ByCif) or by card (ByArr), and returns Nothing when no match is found.
    ''' </summary>
    Protected Overridable Sub Action_BuscarPorTextbox()
        Select Case Me.FocusedControl.Name
            Case "txtCifCliente"
                Dim dtcriteriosBuscar As BusinessData = New BusinessData(MDrCabecera)
                Dim objCriteriosBuscar As DataBuscarClieDirec = New DataBuscarClieDirec(enumTipoBusquedaClieDirec.ByCif, dtcriteriosBuscar, txtCifCliente.Text, String.Empty)
                dtcriteriosBuscar = UI.ExpertisApp.ExecuteTask( _
                    Of DataBuscarClieDirec, BusinessData)(AddressOf Business.TPV.ControlTPV.BuscarClienteDireccion, objCriteriosBuscar)

                If Not dtcriteriosBuscar Is Nothing Then
                    ' Only columns that the result contains are copied, so header fields that are
                    ' missing from the result keep their values.
                    For Each dc As DataColumn In MDrCabecera.Table.Columns
                        If dtcriteriosBuscar.ContainsKey(dc.ColumnName) Then
                            MDrCabecera(dc.ColumnName) = dtcriteriosBuscar.Item(dc.ColumnName)
                        End If
                    Next
                    ' The card found is filled in only when the card box is empty, so a card the
                    ' operator typed is never overwritten.
                    If Length(dtcriteriosBuscar.Item("IDTarjeta")) > 0 AndAlso Length(Me.TxtTarjeta.Text) = 0 Then
                        Me.TxtTarjeta.Text = dtcriteriosBuscar.Item("IDTarjeta")
                    End If
                    MEstadoDatos = enumEstadoDatosCliente.ModificadaDireccion
                    Me.LoadDatosDireccion()
                    Me.ActualizarCondicionesPago()
                    Me.LoadDatosPagos()
                Else
                    ' In new-address mode an unknown CIF is the expected case, so no message is
                    ' shown and the typed text stays. In any other mode the box is cleared, and
                    ' the address is cleared only if no card is entered, so an address loaded
                    ' through the card is kept.
                    If MEstadoDatos <> enumEstadoDatosCliente.NuevaDireccion Then
                        If Length(Me.txtCifCliente.Text) > 0 Then
                            UI.ExpertisApp.GenerateMessage("El CIF introducido no existe en la base de datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        Me.txtCifCliente.Text = String.Empty
                        If Length(Me.TxtTarjeta.Text) = 0 Then
                            Me.ClearDatosDireccion()
                        End If
                    End If
                End If
            ' Mirrors the CIF branch for the card box, except that a successful lookup does not
            ' touch the card text.
            Case "txtTarjeta"
                Dim dtcriteriosBuscar As BusinessData = New BusinessData(MDrCabecera)
                Dim objCriteriosBuscar As DataBuscarClieDirec = New DataBuscarClieDirec(enumTipoBusquedaClieDirec.ByArr, dtcriteriosBuscar, String.Empty, Me.TxtTarjeta.Text)
                dtcriteriosBuscar = UI.ExpertisApp.ExecuteTask( _
                    Of DataBuscarClieDirec, BusinessData)(AddressOf Business.TPV.ControlTPV.BuscarClienteDireccion, objCriteriosBuscar)

                If Not dtcriteriosBuscar Is Nothing Then
                    For Each dc As DataColumn In MDrCabecera.Table.Columns
                        If dtcriteriosBuscar.ContainsKey(dc.ColumnName) Then
                            MDrCabecera(dc.ColumnName) = dtcriteriosBuscar.Item(dc.ColumnName)
                        End If
                    Next
                    MEstadoDatos = enumEstadoDatosCliente.ModificadaDireccion
                    Me.LoadDatosDireccion()
                    Me.ActualizarCondicionesPago()
                    Me.LoadDatosPagos()
                Else
                    ' The fallback mirrors the CIF branch: the address is cleared only when the
                    ' CIF box is also empty.
                    If MEstadoDatos <> enumEstadoDatosCliente.NuevaDireccion Then
                        If Length(Me.TxtTarjeta.Text) > 0 Then
                            UI.ExpertisApp.GenerateMessage("La Tarjeta introducida no existe en la base de datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        Me.TxtTarjeta.Text = String.Empty
                        If Length(Me.txtCifCliente.Text) = 0 Then
                            Me.ClearDatosDireccion()
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Each Exit Sub leaves DialogResult unset, so a failed check keeps the dialog open for
    ''' correction; a CIF is always required, and a company name is required only for a new address.
    ''' </summary>
    Private Sub CheckSaveData()
        If Length(Me.txtCifCliente.Text) = 0 Then
            UI.ExpertisApp.GenerateMessage("Debe introducir un cif.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Me.MEstadoDatos = enumEstadoDatosCliente.NuevaDireccion Then
            If Length(Me.txtRazonSocial.Text) = 0 Then
                UI.ExpertisApp.GenerateMessage("Debe introducir una razón social.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' The new address is inserted under the header's current IDCliente and marked for
            ' delivery and invoicing; DomicilioFiscal is set only when the table has that column.
            Dim clienteDireccion As New ClienteDireccion
            Dim dt As DataTable = clienteDireccion.AddNew
            Dim dr As DataRow = dt.NewRow
            dr("IDCliente") = MDrCabecera("IDCliente")
            dr("RazonSocial") = Me.txtRazonSocial.Text
            dr("IDPais") = Me.txtDescPais.Text
            dr("Direccion") = Me.txtDireccion.Text
            dr("CodPostal") = Me.txtCodPostal.Text
            dr("Provincia") = Me.txtProvincia.Text
            dr("Poblacion") = Me.txtPoblacion.Text
            dr("Telefono") = Me.txtTelefono1.Text
            dr("Email") = Me.txtEmail.Text
            dr("Fax") = Me.txtFax.Text
            dr("CifCliente") = Me.txtCifCliente.Text
            dr("Envio") = True
            dr("Factura") = True
            If dr.Table.Columns.Contains("DomicilioFiscal") Then
                dr("DomicilioFiscal") = True
            End If
            dt.Rows.Add(dr)

            clienteDireccion.Update(dt)

            ' After Update, the customer's addresses are read back sorted by IDDireccion
            ' descending, and the first one is taken to be the row just inserted.
            Dim dtdireccion As DataTable = clienteDireccion.Filter( _
                New StringFilterItem("IDCliente", MDrCabecera("IDCliente")), "IDDireccion DESC", "IDDireccion")

            MDrCabecera("IDDireccion") = dtdireccion.Rows(0).Item("IDDireccion")
        End If

        ' Runs in every mode: the company name and card text, even when empty, go into the header,
        ' and the card also goes into SelDataTPV.
        MDrCabecera("RazonSocial") = Me.txtRazonSocial.Text
        MDrCabecera("IDTarjetaFidelizacion") = Me.TxtTarjeta.Text
        MSelDataTPV.IDTarjetaFidelizacion = Me.TxtTarjeta.Text

        ' Setting DialogResult closes the modal dialog and tells the caller to use DrCabecera and
        ' EstadoDatos.
        Me.DialogResult = DialogResult.OK
    End Sub

#Region "Eventos Formulario"

    ''' <summary>
    ''' The option buttons belong to SelDataTPV rather than the form, so the handler added in
    ''' LoadButtons is removed here and the buttons stop calling into this form.
    ''' </summary>
    Private Sub frmDatosClienteTPV_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        For Each btn As Button In FlowOpcionesCliente.Controls
            RemoveHandler btn.Click, AddressOf Btn_Click
        Next
    End Sub

    ''' <summary>
    ''' While Ctrl is held, each button gets a white label showing its ToolTipText as a shortcut
    ''' hint. The check for no child controls stops key repeat from stacking a second label on the
    ''' same button.
    ''' </summary>
    Protected Overridable Sub frmDatosClienteTPV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Modifiers = Keys.Control Then
            For Each Btn As Button In FlowOpcionesCliente.Controls
                If Btn.Controls.Count = 0 Then
                    Dim lbl As New Label
                    Btn.Controls.Add(lbl)
                    lbl.Text = Btn.ToolTipText
                    lbl.Font = New Font("Verdana", 14, FontStyle.Bold)
                    lbl.BackColor = Color.White
                    lbl.BorderStyle = BorderStyle.FixedSingle
                    ' Centres the label on the button. For example, a 120x80 button with a new
                    ' label of the default 100x23 gives (10, 28.5), and converting to Integer
                    ' rounds the 28.5 half to even, giving 28.
                    lbl.Location = New System.Drawing.Point((Btn.Width / 2) - (lbl.Width / 2), _
                                                            (Btn.Height / 2) - (lbl.Height / 2))
                    lbl.BringToFront()
                End If
            Next
            For Each Btn As Button In PnlButtons.Controls
                If Btn.Controls.Count = 0 Then
                    Dim lbl As New Label
                    Btn.Controls.Add(lbl)
                    lbl.Text = Btn.ToolTipText
                    lbl.Font = New Font("Verdana", 14, FontStyle.Bold)
                    lbl.BackColor = Color.White
                    lbl.BorderStyle = BorderStyle.FixedSingle
                    lbl.Location = New System.Drawing.Point((Btn.Width / 2) - (lbl.Width / 2), _
                                                            (Btn.Height / 2) - (lbl.Height / 2))
                    lbl.BringToFront()
                End If
            Next
        End If
        ' Function keys repeat the toolbar actions, and F11/F12 go through PerformClick so that
        ' accepting and cancelling use the same Click handlers as the mouse.
        Select Case e.KeyCode
            Case Keys.Escape
                DialogResult = Windows.Forms.DialogResult.Cancel
            Case Keys.F1
                Action_Nuevo()
            Case Keys.F2
                Action_BuscarCliente()
            Case Keys.F3
                Action_BuscarTarjeta()
            Case Keys.F11
                BtnAceptar.PerformClick()
            Case Keys.F12
                BtnCancelar.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' When Ctrl is released, the hint labels are removed; Controls.Clear puts the child count back
    ''' to zero so the next Ctrl press can add labels again.
    ''' </summary>
    Protected Overridable Sub frmDatosClienteTPV_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.ControlKey Then
            For Each Btn As Button In FlowOpcionesCliente.Controls
                If Btn.Controls.Count > 0 Then
                    QuitarEtiquetas(Btn)
                    Btn.Controls.Clear()
                End If
            Next
            For Each Btn As Button In PnlButtons.Controls
                If Btn.Controls.Count > 0 Then
                    QuitarEtiquetas(Btn)
                    Btn.Controls.Clear()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Skipped in the designer. The order is buttons, then card, then payment descriptions, then
    ''' address, because each load reads the header row that the caller set.
    ''' </summary>
    Protected Overridable Sub frmDatosClienteTPV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then

            Me.LoadButtons()

            Me.LoadData()

            Me.LoadDatosPagos()

            Me.LoadDatosDireccion()

        End If
    End Sub

    Protected Overridable Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        Me.CheckSaveData()
    End Sub

    Protected Overridable Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

#End Region

#Region "Numping"

    ''' <summary>
    ''' The on-screen keypad acts on FocusedControl: a digit tag appends that digit, C deletes the
    ''' last character, CE empties the box, and ACEPTAR runs the lookup for the CIF or card box
    ''' before sending TAB to move on. Focus() is called again because clicking a keypad button
    ''' takes the focus away from the box.
    ''' </summary>
    Private Sub BtnNumPad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum0.Click, BtnNum8.Click, BtnNum9.Click, BtnNum4.Click, BtnNum5.Click, BtnNum6.Click, BtnNum1.Click, BtnNum2.Click, BtnNum3.Click, BtnNum7.Click, BtnClearE.Click, BtnClear.Click, BtnAceptarDatos.Click
        Select Case CType(sender, Button).Tag
            Case "1", "2", "3", "4", "5", "6", "7", "8", "9", "0"
                FocusedControl.Text = FocusedControl.Text & CType(sender, Button).Tag
                FocusedControl.Focus()
            Case "C"
                If FocusedControl.Text.Length > 0 Then
                    ' Left keeps all but the last character; for example, "12345" becomes "1234".
                    FocusedControl.Text = Microsoft.VisualBasic.Left(FocusedControl.Text, (FocusedControl.Text.Length - 1))
                End If
                FocusedControl.Focus()
            Case "CE"
                FocusedControl.Text = String.Empty
                FocusedControl.Focus()
            Case "ACEPTAR"
                Select Case FocusedControl.Name
                    ' The case labels differ in case from the names used in
                    ' Action_BuscarPorTextbox; Option Compare Text makes both match the same
                    ' controls.
                    Case "TxtCifCliente", "TxtTarjeta"
                        Call Action_BuscarPorTextbox()
                End Select
                SendKeys.Send("{TAB}")
        End Select
    End Sub

    ''' <summary>
    ''' Validated fires after the CIF or card box loses focus and passes validation. The sender is
    ''' stored first because Action_BuscarPorTextbox chooses what to do from FocusedControl.Name.
    ''' </summary>
    Private Sub txtCifCliente_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCifCliente.Validated, TxtTarjeta.Validated
        Me.FocusedControl = CType(sender, Control)
        Call Action_BuscarPorTextbox()
    End Sub

    ''' <summary>
    ''' Tracks the last entry box to lose focus so the keypad knows where to type; the country box
    ''' is not in this list, so the keypad can never target it.
    ''' </summary>
    Private Sub txtCifCliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCifCliente.LostFocus, TxtTarjeta.LostFocus, txtFax.LostFocus, txtTelefono1.LostFocus, TxtCodPostal.LostFocus, TxtPoblacion.LostFocus, TxtProvincia.LostFocus, TxtDireccion.LostFocus, TxtEmail.LostFocus, TxtRazonSocial.LostFocus
        Me.FocusedControl = CType(sender, Control)
    End Sub

#End Region

End Class
