' Event handlers for a sales delivery-note form that react to header edits by updating the header
' row, its grid lines and dependent controls. Changes to payment condition, payment method and
' header discount are pushed only to grid lines whose IDLineaPedido is null. Shipping condition,
' note type, management centre and client changes enable, clear, default or renumber fields. The
' handlers share CurrentRow, the grid's DataTable, RecordsState and the mblnValidatingClte flag;
' most header handlers exit while browsing. Client checks depend on SelectionChanged running
' ValidarCambioCliente before it sets that flag.
Option Compare Text
#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

#End Region

#Region " Code - Implements "
Partial Public Class MntoAlbaranVenta
    Inherits SimpleMnto


#Region "Controls"
#End Region

#Region "Table Events Manager"

#Region " Historial "

#Region "AdvCondicionEnvio"
    ''' <summary>
    ''' When a shipping condition is selected, its FacturaPortes, FacturaDespacho and FacturaOtros
    ''' flags decide which of the three invoice lookups are enabled. With no selection all three are
    ''' disabled. If a selection exists but SelOnPrimaryKey returns no rows, the lookups keep their
    ''' previous enabled state.
    ''' </summary>
    Private Sub AdvCondicionEnvio_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvCondicionEnvio.SelectionChanged

        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then

            ' Proceso obtener los parametros. '
            Dim objCondicionEnvio As New CondicionEnvio
            Dim dtCondiciones As DataTable = objCondicionEnvio.SelOnPrimaryKey(AdvCondicionEnvio.Value)

            ' Parametrizar la Factura de Portes '
            If Not dtCondiciones Is Nothing AndAlso dtCondiciones.Rows.Count > 0 Then
                ' Each flag column is converted implicitly to Boolean, so these columns must hold
                ' non-null values.
                AdvFacturaPortes.Enabled = dtCondiciones.Rows(0).Item("FacturaPortes")
                AdvFacturaDespacho.Enabled = dtCondiciones.Rows(0).Item("FacturaDespacho")
                AdvFacturaOtros.Enabled = dtCondiciones.Rows(0).Item("FacturaOtros")
            End If

        Else
            AdvFacturaPortes.Enabled = False
            AdvFacturaDespacho.Enabled = False
            AdvFacturaOtros.Enabled = False

        End If

        ' Every disabled lookup is emptied in the control and in CurrentRow, so the saved header
        ' never keeps an invoice ID the user can no longer see or edit.
        If AdvFacturaPortes.Enabled = False Then
            AdvFacturaPortes.Value = DBNull.Value
            AdvFacturaPortes.Text = String.Empty
            CurrentRow("IDFacturaPortes") = System.DBNull.Value
        End If
        If AdvFacturaDespacho.Enabled = False Then
            AdvFacturaDespacho.Value = DBNull.Value
            AdvFacturaDespacho.Text = String.Empty
            CurrentRow("IDFacturaDespacho") = System.DBNull.Value
        End If
        If AdvFacturaOtros.Enabled = False Then
            AdvFacturaOtros.Value = DBNull.Value
            AdvFacturaOtros.Text = String.Empty
            CurrentRow("IDFacturaOtros") = System.DBNull.Value
        End If
    End Sub
#End Region
#Region "AdvTipoPedido "
    ''' <summary>
    ''' An empty note type is skipped. A known type runs ControlDependeTipoAlbaran first. Facturable
    ''' is read from CurrentRow only after that call, both for the grid's default and for the status
    ''' text. An unknown type shows a warning with the typed value and returns focus to the lookup.
    ''' </summary>
    Private Sub AdvTipoAlbaran_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvTipoAlbaran.Leave
        Dim MensajeValidacion As String = String.Empty
        If Length(AdvTipoAlbaran.Value) > 0 Then
            Dim dtValidada As DataTable
            Dim objTipoPedido As New Negocio.TipoAlbaran
            dtValidada = objTipoPedido.SelOnPrimaryKey(AdvTipoAlbaran.Value)
            If Not dtValidada Is Nothing AndAlso dtValidada.Rows.Count > 0 Then
                ControlDependeTipoAlbaran(AdvTipoAlbaran.Value)
                Me.GridLineaAlbaran.Columns("Facturable").DefaultValue = CurrentRow("Facturable")

                ' IsNull is tested first and OrElse short-circuits, so Not is never applied to a
                ' DBNull. Null or False shows enumeration value 3; True shows value 0.
                If CurrentRow.IsNull("Facturable") OrElse Not CurrentRow("Facturable") Then
                    TxtEstadoCab.Text = CommonMembers.RecuperarDescripcionEnumerado("enumavcEstadoFactura", 3)
                Else
                    TxtEstadoCab.Text = CommonMembers.RecuperarDescripcionEnumerado("enumavcEstadoFactura", 0)
                End If

            Else
                MensajeValidacion = "El | no existe."
                ExpertisApp.GenerateMessage(MensajeValidacion, MessageBoxButtons.OK, MessageBoxIcon.Warning, AdvTipoAlbaran.Value)
                AdvTipoAlbaran.Focus()

            End If
        End If
    End Sub

#End Region
#Region "AdvCondicionPago"
    ''' <summary>
    ''' The header row is wrapped as BusinessData and passed as context, so the line rule for
    ''' IDCondicionPago can use header values when recalculating each line.
    ''' </summary>
    Private Sub AdvCondicionPago_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvCondicionPago.SelectionChanged
        If RecordsState = RecordsState.Browsing Then Exit Sub
        If Not GridLineaAlbaran.DataSource Is Nothing AndAlso _
           CType(GridLineaAlbaran.DataSource, DataTable).Rows.Count > 0 Then
            Dim albLin As New AlbaranVentaLinea
            Dim bDataCab As New BusinessData(CurrentRow)

            'Obtener solo líneas normales (no hereda del pedido)
            Dim filLineas As New Filter
            ' Lines with an IDLineaPedido are excluded, so lines taken from an order keep that
            ' order's payment condition.
            filLineas.Add(New IsNullFilterItem("IDLineaPedido"))
            Dim lineasAlbaran As DataRow()
            ' The Filter is composed into an ADO expression string for DataTable.Select, which
            ' returns the matching rows themselves. Edits to them therefore go straight into the
            ' grid's table.
            lineasAlbaran = CType(GridLineaAlbaran.DataSource, DataTable).Select(filLineas.Compose(New AdoFilterComposer))
            For Each drlinea As DataRow In lineasAlbaran
                Dim bData As New BusinessData(drlinea)
                bData = albLin.ApplyBusinessRule("IDCondicionPago", AdvCondicionPago.Value, bData, bDataCab)
                'Actualizo manualmente la linea porque la linea en el grid ya ha sido modificada con el valor anterior y debido al ReadOnly fast no se actualiza
                For Each dc As DataColumn In drlinea.Table.Columns
                    ' Every column of the row is overwritten from bData, so bData must expose each
                    ' column of the grid table, including those the rule did not change.
                    drlinea.Item(dc.ColumnName) = bData.Item(dc.ColumnName)
                Next dc
            Next drlinea

        End If
    End Sub
#End Region
#Region "AdvFormaPago"
    ''' <summary>
    ''' Unlike the payment-condition handler, no business rule is run. Only IDformaPago is written
    ''' on each non-order line, so no other line field is recalculated here.
    ''' </summary>
    Private Sub AdvFormaPago_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvFormaPago.SelectionChanged
        If RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Browsing Then Exit Sub
        If Not GridLineaAlbaran.DataSource Is Nothing AndAlso CType(GridLineaAlbaran.DataSource, DataTable).Rows.Count > 0 Then

            Dim filLineas As New Filter
            filLineas.Add(New IsNullFilterItem("IDLineaPedido"))
            Dim lineasAlbaran As DataRow()
            lineasAlbaran = CType(GridLineaAlbaran.DataSource, DataTable).Select(filLineas.Compose(New AdoFilterComposer))
            For Each drlinea As DataRow In lineasAlbaran
                drlinea.Item("IDformaPago") = AdvFormaPago.Value
            Next
        End If
    End Sub
#End Region
#Region "AdvEnvio "
    ''' <summary>
    ''' While browsing, the details dropdown is not reloaded; otherwise it is refreshed from the new
    ''' shipping method.
    ''' </summary>
    Private Sub advFormaEnvio_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvFormaEnvio.SelectionChanged
        If RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Browsing Then Exit Sub

        CargarDesplegableDetalles()

    End Sub

#End Region
#End Region

#Region "NtbDtoAlbaran"
    ''' <summary>
    ''' WinForms raises Validated only when NtbDtoAlbaran_Validating did not cancel, so the discount
    ''' here is at most 100. This handler has no browsing check. Its filter also skips lines with
    ''' Especial = True, so special lines and order lines keep their own discount.
    ''' </summary>
    Private Sub NtbDtoAlbaran_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbDtoAlbaran.Validated
        If Not GridLineaAlbaran.DataSource Is Nothing AndAlso _
           CType(GridLineaAlbaran.DataSource, DataTable).Rows.Count > 0 Then
            Dim albLin As New AlbaranVentaLinea
            Dim bDataCab As New BusinessData(CurrentRow)

            'Obtener solo líneas normales (no hereda del pedido)
            Dim filLineas As New Filter
            filLineas.Add(New IsNullFilterItem("IDLineaPedido"))
            filLineas.Add(New BooleanFilterItem("Especial", False))
            Dim lineasAlbaran As DataRow()
            lineasAlbaran = CType(GridLineaAlbaran.DataSource, DataTable).Select(filLineas.Compose(New AdoFilterComposer))
            For Each drlinea As DataRow In lineasAlbaran
                Dim bData As New BusinessData(drlinea)
                bData = albLin.ApplyBusinessRule("Dto", NtbDtoAlbaran.Value, bData, bDataCab)
                'Actualizo manualmente la linea porque la linea en el grid ya ha sido modificada con el valor anterior y debido al ReadOnly fast no se actualiza
                For Each dc As DataColumn In drlinea.Table.Columns
                    drlinea.Item(dc.ColumnName) = bData.Item(dc.ColumnName)
                Next dc
            Next drlinea
        End If
    End Sub
#End Region

#Region "AdvidCliente"

    ''' <summary>
    ''' The client search is blocked for notes in either TPV state, or whenever IDTPV holds any
    ''' value. For example, a note with IDTPV "T1" cannot open the search whatever its Estado.
    ''' </summary>
    Private Sub AdvIDCliente_OpenningAdvSearch(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AdvIDCliente.OpenningAdvSearch
        e.Cancel = (CurrentRow("Estado") = enumavlEstadoFactura.enumAvlTPV OrElse _
            CurrentRow("Estado") = enumavlEstadoFactura.enumAvlPendienteTPV OrElse _
            Length(CurrentRow("IDTPV")) > 0)
    End Sub
    Private Sub AdvIDCliente_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvIDCliente.Validated

        ' Grid defaults are refreshed before the risk check and the details reload, so new lines
        ' pick up values derived from the new client.
        LoadGridDefaultValues()

        'Que lanze el método al validar el cliente para que se comprueben los riesgos.
        ComprobarRiesgoCliente()
        CargarDesplegableDetalles()
    End Sub
#End Region

#Region "AdvCondicionPago"
    Private Sub AdvCondicionPago_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCondicionPago.Validated
        ' Refreshes grid defaults so lines added afterwards use the newly validated payment
        ' condition.
        LoadGridDefaultValues()
    End Sub
#End Region

#Region "AdvFormaPago"
    Private Sub AdvFormaPago_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvFormaPago.Validated
        ' Refreshes grid defaults so lines added afterwards use the newly validated payment
        ' method.
        LoadGridDefaultValues()
    End Sub
#End Region
#Region "TabAlbarannes"
    Private Sub TabAlbaranes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabAlbaranes.Click
        ' A note counts as saved when IDAlbaran is non-empty. Only saved notes get the currency
        ' label on the Lines tab and the generated-invoice list on the Seguimiento tab.
        Dim blnGrabado As Boolean = False
        If Length(CurrentRow("IDAlbaran")) > 0 Then blnGrabado = True

        Select Case TabAlbaranes.SelectedTab.Key
            Case "Lineas"
                If blnGrabado Then
                    LblDescMonedaA.Text = AdvMoneda.Text
                End If

            Case "DatosEconomicos"
                ' Economic data is refreshed on every visit to this tab, whether or not the note
                ' is saved.
                DatosMonedasAB()

            Case "Seguimiento"
                If blnGrabado Then FacturasGeneradas()

        End Select

    End Sub
#End Region

#End Region


    Private Sub TvFacturasGeneradas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TvFacturasGeneradas.DoubleClick

        ' Nothing happens on an empty tree or with no selected node. Otherwise the selected node's
        ' Tag is passed on to open the invoice maintenance.
        If TvFacturasGeneradas.GetNodeCount(True) > 0 Then
            If Not TvFacturasGeneradas.SelectedNode Is Nothing Then
                Me.CargarMantenimientoFacturas(TvFacturasGeneradas.SelectedNode.Tag)
            End If
        End If

    End Sub

    Private Sub TxtTextoAlbaran_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)


        ' Appending String.Empty turns a Nothing text into an empty string before it reaches the
        ' editor and the comparison.
        Dim f As New FormularioTexto
        f.Texto = TxtTextoAlbaran.Text + String.Empty
        If f.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The ordinal comparison means the text box is written only when the edited text
            ' really differs, so an unchanged dialog raises no TextChanged.
            If Not String.Equals(TxtTextoAlbaran.Text + String.Empty, f.Texto, System.StringComparison.Ordinal) Then
                TxtTextoAlbaran.Text = f.Texto
            End If
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        f.Dispose()


    End Sub

    Private Sub CmbCentroGestion_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCentroGestion.Validated
        'asigna el primer almacen por CentroGestion

        If Length(CmbCentroGestion.Value) > 0 Then
            Dim dtAlmacen As DataTable
            Dim mftrAlmacen As New Filter
            ' Only active, principal warehouses of the chosen centre are looked up. If several
            ' match, the first returned row is used for both header and grid. If none match,
            ' IDAlmacen stays unchanged.
            mftrAlmacen.Add("IDCentroGestion", FilterOperator.Equal, CmbCentroGestion.Value)
            mftrAlmacen.Add("Activo", FilterOperator.Equal, True)
            mftrAlmacen.Add("Principal", FilterOperator.Equal, True)
            Dim objNegAlmacen As New Negocio.Almacen

            dtAlmacen = objNegAlmacen.Filter(mftrAlmacen, Nothing, Nothing)
            If Not dtAlmacen Is Nothing AndAlso dtAlmacen.Rows.Count > 0 Then
                Me.CurrentData.Rows(0)("IDAlmacen") = dtAlmacen.Rows(0)("IDAlmacen")
                GridLineaAlbaran.SetValue("IDAlmacen", dtAlmacen.Rows(0)("IDAlmacen"))
            End If
            ' The default applies to grid lines added later. With no current grid row (Row = -1),
            ' the value is also set directly.
            Me.GridLineaAlbaran.Columns("IDCentroGestion").DefaultValue = CmbCentroGestion.Value

            If GridLineaAlbaran.Row = -1 Then
                GridLineaAlbaran.SetValue("IDCentroGestion", CmbCentroGestion.Value)
            End If

            CambiarContador()
        End If
    End Sub

    ''' <summary>
    ''' Runs only while a new note is being added. The centre's IDContadorAlbaranVenta is looked up
    ''' among the counters for AlbaranVentaCabecera. A match sets IDContador and shows the counter's
    ''' ValorProvisional as NAlbaran. With no match the header is left as it was.
    ''' </summary>
    Private Sub CambiarContador()

        If RecordsState = RecordsState.Adding Then
            If Length(CmbCentroGestion.Value) > 0 Then
                If Length(CmbCentroGestion.SelectedItem("IDContadorAlbaranVenta")) > 0 Then
                    Dim rowCount() As DataRow
                    Dim dtTmpValida As DataTable

                    Dim strcontador As String
                    strcontador = CType(CmbCentroGestion.SelectedItem("IDContadorAlbaranVenta"), String)
                    dtTmpValida = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDt, GetType(AlbaranVentaCabecera).Name)
                    ' Single quotes are doubled for the Select expression. For example, a counter
                    ' AV'1 becomes IDContador = 'AV''1'.
                    rowCount = dtTmpValida.Select("IDContador = '" & strcontador.Replace("'", "''") & "'")

                    If Not IsNothing(rowCount) AndAlso rowCount.Length > 0 Then
                        CurrentRow("IDContador") = strcontador
                        CurrentRow("NAlbaran") = rowCount(0)("ValorProvisional")
                    End If
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Declared Overridable so a derived form can replace the check. A value of exactly 100 is
    ''' accepted; anything above it cancels validation and keeps focus in the control.
    ''' </summary>
    Protected Overridable Sub NtbDtoAlbaran_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NtbDtoAlbaran.Validating
        If NtbDtoAlbaran.Value > 100 Then
            ExpertisApp.GenerateMessage("El Descuento introducido no puede ser superior a 100%.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Same limit as the header discount: 100 passes, higher values cancel validation.
    ''' </summary>
    Private Sub NtbDtoProntoPago_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NtbDtoProntoPago.Validating
        If NtbDtoProntoPago.Value > 100 Then
            ExpertisApp.GenerateMessage("El Descuento introducido no puede ser superior a 100%.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Warns only when the note already has a client, the flag is not set, the lookup differs from
    ''' the stored client and the grid has lines. Appending String.Empty makes null values compare
    ''' as empty strings. The message is informational and never cancels the change.
    ''' </summary>
    Private Sub ValidarCambioCliente()
        If Length(CurrentRow("IDCliente")) > 0 AndAlso Not mblnValidatingClte Then
            If (AdvIDCliente.Value & String.Empty <> CurrentRow("IDCliente") & String.Empty AndAlso GridLineaAlbaran.RowCount > 0) Then
                ExpertisApp.GenerateMessage("La modificación del cliente no afectará a la información de las líneas")
            End If
        End If
    End Sub

    Private Sub advIDCliente_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AdvIDCliente.Validating
        Me.ValidarCambioCliente()
    End Sub
    Private Sub advIDCliente_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDCliente.SelectionChanged
        ' The check runs before the flag is set. While the flag stays True, later checks from
        ' Validating show no further warning.
        Me.ValidarCambioCliente()
        mblnValidatingClte = True
    End Sub
    Private Sub AdvVendedor_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvVendedor.SetPredefinedFilter
        ' Restricts the salesperson search to records with VendedorTPV = True.
        e.Filter.Add("VendedorTPV", FilterOperator.Equal, True)
    End Sub



    Private Sub GridLineaAlbaran_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles GridLineaAlbaran.AdvSearchSelectionChanged
        ' Only the RefCliente column is handled. Its selection writes the chosen article into the
        ' line's IDArticulo and keeps a copy in MIDArticuloRef. An empty selection changes
        ' nothing.
        Select Case e.Key
            Case "RefCliente"
                If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
                    GridLineaAlbaran.SetValue("IDArticulo", e.Selected.Rows(0)("IDArticulo"))
                    MIDArticuloRef = e.Selected.Rows(0)("IDArticulo")
                End If
        End Select
    End Sub


End Class
#End Region
