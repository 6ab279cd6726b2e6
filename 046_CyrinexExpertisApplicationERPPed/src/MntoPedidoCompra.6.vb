' Purchase-order maintenance form logic. It shows the sales orders linked to the current order and
' builds a tree of delivery notes with their invoices. It also copies header field values into the
' line grid as column defaults and steps in around business-rule calls on lines. mDataBases is a
' lazily loaded database list shared by SeguimientoCompraVenta and BaseDatos. BusinessCalling
' saves the line price and a manual-edit flag that BusinessCalled reads afterwards, so the two
' handlers work as a pair. Option Compare Text makes the file's string comparisons with =
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DatosSituacion
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports System.Data.SqlTypes
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessHelperExtensions
Imports Cyrinex.Expertis.Engine.PeriodosGestion

#Region "      MNTO PEDIDO "

Partial Public Class MntoPedidoCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Propiedades"

    Private Sub SeguimientoCompraVenta()
        ' Work is done only while the "Seguimiento2" tab is selected. Both labels are cleared
        ' first, so an order with no linked sales orders shows empty labels instead of data left
        ' from the previously viewed record.
        If Me.TabPedidos.SelectedTab.Key = "Seguimiento2" Then
            ullPedidoVentaOrigen.Text = Nothing
            ullPedidoVentaBDSecundaria.Text = Nothing
            Dim oTS As DataTable
            oTS = (New PedidoCompraCabecera).SeguimientoPedidoVenta(CurrentRow("IDPedido"))
            ' Only the first returned row is used, even if the query yields several.
            If oTS.Rows.Count > 0 Then
                Dim cLugar As String
                Dim cCliente As String
                Dim cOrigen As String
                Dim cSeg As String
                Dim oRow As DataRow
                Dim index As Integer
                oRow = oTS.Rows(0)
                ' The database list is loaded once and then reused by BaseDatos. The sort on
                ' IDBaseDatos is required because DataView.Find searches the sort key and fails on
                ' an unsorted view.
                If mDataBases Is Nothing Then
                    mDataBases = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Proveedor.ObtenerXDataBase, New Object)
                    mDataBases.DefaultView.Sort = "IDBaseDatos"
                End If
                cLugar = "Pedido Nº "
                cCliente = " - Cliente: "
                cOrigen = ", generado en la base de datos "

                ' For example, NPVPrincipal 123 for client C01 "Acme" gives "Pedido Nº 123 -
                ' Cliente: C01 - Acme".
                If Length(oTS.Rows(0).Item("NPVPrincipal")) > 0 Then
                    ullPedidoVentaOrigen.Text = cLugar & (oRow.Item("NPVPrincipal")) & cCliente & oRow.Item("IDCliente") & " - " & oRow.Item("DescCliente")
                End If

                If Length(oRow.Item("NPVSecundaria")) > 0 Then
                    ' This placeholder stays when the list is empty or the secondary database ID
                    ' is not found (Find returns -1).
                    cSeg = "#sin descripción#"
                    If Not mDataBases Is Nothing AndAlso mDataBases.Rows.Count > 0 Then
                        ' Find returns the row position within the sorted DefaultView, so the
                        ' description is read through the view and not through mDataBases.Rows.
                        index = mDataBases.DefaultView.Find(oRow.Item("IDBDSecundaria"))
                        If index >= 0 Then
                            cSeg = Quoted(mDataBases.DefaultView(index).Item("DescBaseDatos"))
                        End If
                    End If
                    ullPedidoVentaBDSecundaria.Text = cLugar & (oRow.Item("NPVSecundaria")) & cOrigen & cSeg
                End If
            End If
        End If
    End Sub

    Public Sub CargarSeguimiento()
        ' The tree is rebuilt from scratch on each call. Each delivery note becomes a top-level
        ' node (image 0), and its invoices become child nodes (image 1).
        Dim oTreeMAlbaran As System.Windows.Forms.TreeNode = Nothing
        Dim oTreeMFactura As System.Windows.Forms.TreeNode = Nothing
        TreGenerados.Nodes.Clear()

        TreGenerados.ImageList = ImageList1
        Dim oDT1 As DataTable
        Dim ODE As New DataEngine
        ' The selection returns distinct delivery-note number and ID pairs for the current order.
        oDT1 = ODE.Filter("TreeViewPedidoAlbaranCompra", New FilterItem("IDPedido", CurrentRow("IDPedido")), "Distinct NAlbaran, IdAlbaran")


        If oDT1.Rows.Count > 0 Then
            TreGenerados.Visible = True
            For Each oRow1 As DataRow In oDT1.Rows
                ' A new node is created only when the ID differs from the last node's Tag.
                ' Consecutive rows with the same IDAlbaran therefore reuse one node instead of
                ' duplicating it.
                If oTreeMAlbaran Is Nothing Then
                    oTreeMAlbaran = TreGenerados.Nodes.Add(ExpertisApp.Traslate("Albarán") & ": " & oRow1("NAlbaran"))
                    oTreeMAlbaran.Tag = oRow1("IDAlbaran")
                    oTreeMAlbaran.ImageIndex = 0
                    oTreeMAlbaran.SelectedImageIndex = 0

                ElseIf Not Equals(oTreeMAlbaran.Tag, oRow1("IDAlbaran")) Then
                    oTreeMAlbaran = TreGenerados.Nodes.Add(ExpertisApp.Traslate("Albarán") & ": " & oRow1("NAlbaran"))
                    oTreeMAlbaran.Tag = oRow1("IDAlbaran")
                    oTreeMAlbaran.ImageIndex = 0
                    oTreeMAlbaran.SelectedImageIndex = 0

                End If

                ' Invoices are filtered by both the delivery note and the current order, so only
                ' invoices tied to this order appear under each note.
                Dim lStrSelFact As String = "Distinct NFactura, IdFactura,FechaFactura"
                Dim oFilterFact As New Filter
                oFilterFact.Add(New NumberFilterItem("IdAlbaran", oRow1("IDAlbaran")))
                oFilterFact.Add(New NumberFilterItem("IdPedido", CurrentRow("IDPedido")))
                Dim oDT2 As DataTable = ODE.Filter("vFrmMntoAlbaranCompraFacturasGeneradas", oFilterFact, lStrSelFact)
                ' Reset per delivery note so the first invoice of each note always gets a fresh
                ' child node under the current oTreeMAlbaran.
                oTreeMFactura = Nothing


                If Not IsNothing(oDT2) Then
                    If oDT2.Rows.Count > 0 Then

                        For Each oRow2 As DataRow In oDT2.Rows
                            If oTreeMFactura Is Nothing Then
                                oTreeMFactura = oTreeMAlbaran.Nodes.Add(ExpertisApp.Traslate("Factura") & ": " & oRow2("NFactura"))
                                oTreeMFactura.Tag = oRow2("IDFactura")
                                oTreeMFactura.ImageIndex = 1
                                oTreeMFactura.SelectedImageIndex = 1
                            ElseIf Not Equals(oTreeMFactura.Tag, oRow2("IDFactura")) Then
                                oTreeMFactura = oTreeMAlbaran.Nodes.Add(ExpertisApp.Traslate("Factura") & ": " & oRow2("NFactura"))
                                oTreeMFactura.Tag = oRow2("IDFactura")
                                oTreeMFactura.ImageIndex = 1
                                oTreeMFactura.SelectedImageIndex = 1
                            End If
                        Next
                    End If

                End If

            Next
        Else
            ' With no delivery notes the tree is hidden rather than shown empty.
            TreGenerados.Visible = False
        End If
        TreGenerados.ExpandAll()
        TreGenerados.Refresh()
    End Sub

#End Region

#Region " Eventos "

    Private Sub fwiIdAlmacen_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles fwiIdAlmacen.SetPredefinedFilter
        ' The warehouse search offers only active warehouses of the management centre currently
        ' typed in the header.
        e.Filter.Add("Activo", FilterOperator.Equal, True)
        e.Filter.Add("IDCentroGestion", FilterOperator.Equal, fwiIdCentroGestion.Text)
    End Sub

    Private Sub fwiIdAlmacen_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiIdAlmacen.SelectionChanged
        ' The chosen warehouse becomes the default for new lines. When the grid has no current row
        ' (Row = -1), the value is also written to the new-row position so the pending line gets
        ' it immediately.
        If Length(fwiIdAlmacen.Value) > 0 Then
            jngLineaPedido.Columns("IDAlmacen").DefaultValue = fwiIdAlmacen.Value
            If jngLineaPedido.Row = -1 Then
                jngLineaPedido.SetValue("IDAlmacen", fwiIdAlmacen.Value)
            End If
        End If
    End Sub

    Private Sub fwiIdAlmacen_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiIdAlmacen.Validated
        ' Clearing the header warehouse removes the default, so later new lines start without a
        ' warehouse.
        If Length(fwiIdAlmacen.Text) = 0 Then
            jngLineaPedido.Columns("IdAlmacen").DefaultValue = DBNull.Value
        End If
    End Sub
    Private Sub TreGenerados_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreGenerados.DoubleClick
        ' Top-level nodes have no "\" separator in FullPath, so they are delivery notes. Any node
        ' with a separator is an invoice child, and each kind opens its own form filtered by the
        ' ID stored in Tag.
        If InStr(1, TreGenerados.SelectedNode.FullPath, "\") = 0 Then
            ExpertisApp.OpenForm("MALBC", New NumberFilterItem("IDAlbaran", FilterOperator.Equal, TreGenerados.SelectedNode.Tag))
        Else
            ExpertisApp.OpenForm("MFACC", New NumberFilterItem("IdFactura", FilterOperator.Equal, TreGenerados.SelectedNode.Tag))
        End If
    End Sub

    ''' <summary>
    ''' After a save, warns the user when the order is linked to sales orders in another company.
    ''' The base handler always runs afterwards, whether or not a message was shown.
    ''' </summary>
    Protected Overrides Sub OnRecordUpdated(ByVal e As System.EventArgs)
        Dim oDT As DataTable
        Dim mCadena As String
        oDT = (New GRPPedidoVentaCompraLinea).TrazaPCPrincipal(CurrentRow("IDPedido"))

        If oDT.Rows.Count > 0 Then
            ' The first message needs both sales-order IDs numeric and EntregaProveedor true.
            ' Otherwise a numeric secondary ID alone triggers the shorter message. Because And
            ' does not short-circuit, every operand is evaluated.
            If IsNumeric(oDT.Rows(0).Item("IDPVPrincipal")) And IsNumeric(oDT.Rows(0).Item("IDPVSecundaria")) And CurrentRow("EntregaProveedor") Then
                mCadena = "Este pedido proviene del pedido de venta original Nº " & oDT.Rows(0).Item("NPVPrincipal")
                mCadena = mCadena & " y se sirve con el pedido de venta Nº " & oDT.Rows(0).Item("NPVSecundaria")
                ' BaseDatos returns an empty string for an unknown ID, so the sentence then reads
                ' "de la empresa ." with no name.
                mCadena = mCadena & " de la empresa " & BaseDatos(oDT.Rows(0).Item("IDBDSecundaria")) & "."
                mCadena = mCadena & vbCrLf & "Deberá avisar de la modificación."

                MessageBox.Show(mCadena, "Compra-Venta entre empresas", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ElseIf IsNumeric(oDT.Rows(0).Item("IDPVSecundaria")) Then
                mCadena = "Este pedido está relacionado con el pedido de venta Nº " & oDT.Rows(0).Item("NPVSecundaria")
                mCadena = mCadena & " de la empresa " & BaseDatos(oDT.Rows(0).Item("IDBDSecundaria")) & "."
                mCadena = mCadena & vbCrLf & "Deberá avisar de la modificación."
                MessageBox.Show(mCadena, "Compra-Venta entre empresas", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        End If
        MyBase.OnRecordUpdated(e)
    End Sub

    ''' <summary>
    ''' Returns the quoted description of a database from the shared sorted list, or an empty string
    ''' when the list is empty or the ID is missing. It loads the list itself if
    ''' SeguimientoCompraVenta has not done so.
    ''' </summary>
    Private Function BaseDatos(ByVal IDBaseDatos As Guid) As String
        Dim index As Integer
        If mDataBases Is Nothing Then
            mDataBases = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Proveedor.ObtenerXDataBase, New Object)
            mDataBases.DefaultView.Sort = "IDBaseDatos"
        End If
        If Not mDataBases Is Nothing AndAlso mDataBases.Rows.Count > 0 Then
            index = mDataBases.DefaultView.Find(IDBaseDatos)
            If index >= 0 Then
                Return Quoted(mDataBases.DefaultView(index).Item("DescBaseDatos"))
            End If
        End If
        Return String.Empty
    End Function

    Private Sub MntoPedidoCompra_SetReportOptions(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles Me.SetReportExportOptions
        ' Under Option Compare Text this comparison ignores case, so the lowered alias still
        ' matches "LPED".
        If e.Alias.ToLower = "LPED" Then
            e.Options.PromptUser = True
        End If
        ' The mail export recipient is prefilled only when the order row has an email.
        If Length(CurrentRow("Email")) > 0 Then
            e.Options.ExportToMail.MailToList = CurrentRow("Email")
        End If

    End Sub

    Private Sub fwiFechaEntrega_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiFechaEntrega.Validated
        ' Only a non-empty value that parses as a date becomes the line default. Anything else
        ' resets the default to DBNull.
        If (Length(fwiFechaEntrega.Value) > 0) AndAlso IsDate(fwiFechaEntrega.Value) Then
            jngLineaPedido.Columns("FechaEntrega").DefaultValue = fwiFechaEntrega.Value
        Else
            jngLineaPedido.Columns("FechaEntrega").DefaultValue = DBNull.Value
        End If
    End Sub

    Private Sub FwOperario_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwOperario.Validated
        ' A filled operator becomes the default for new lines, and an empty one clears that
        ' default.
        If Length(FwOperario.Value) > 0 Then
            jngLineaPedido.Columns("IDOperario").DefaultValue = FwOperario.Value
        Else
            jngLineaPedido.Columns("IDOperario").DefaultValue = DBNull.Value
        End If
    End Sub

    Private Sub MntoPedidoCompra_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        ' The context is always replaced. Calls for other entities receive an empty BusinessData,
        ' while line calls receive header values from the first row of CurrentData.
        Dim oData As New BusinessData
        e.Data.Context.Clear()

        Select Case e.EntityName

            Case jngLineaPedido.EntityName

                ' A pending article in MDatArt overrides the article in both the current and new
                ' data before the line rule runs.
                If Not MDatArt Is Nothing AndAlso Length(MDatArt.IDArticulo) > 0 Then

                    e.Data.CurrentData("IDArticulo") = MDatArt.IDArticulo
                    e.Data.NewData("IDArticulo") = MDatArt.IDArticulo
                End If
                oData("IDEjercicio") = CurrentData.Rows(0).Item("IDEjercicio")
                oData("IDProveedor") = CurrentData.Rows(0).Item("IDProveedor")
                oData("Fecha") = CurrentData.Rows(0).Item("FechaPedido")
                oData("IDMoneda") = CurrentData.Rows(0).Item("IDMoneda")
                oData("CambioA") = CurrentData.Rows(0).Item("CambioA")
                oData("CambioB") = CurrentData.Rows(0).Item("CambioB")
                oData("IDAlmacen") = CurrentData.Rows(0).Item("IDAlmacen")
                ' The header's IDTipoCompra is passed under a different key, IDTipoCompraCabecera.
                oData("IDTipoCompraCabecera") = CurrentData.Rows(0).Item("IDTipoCompra")
                If MIDArticuloRef <> String.Empty Then
                    oData("IDArticuloRef") = MIDArticuloRef
                End If

                ' The price before the rule and whether the user typed the price are saved here
                ' for BusinessCalled. A call whose NewData contains Precio counts as a manual
                ' change.
                mblnCambioPrecioManual = False
                mPrecioAnterior = e.Data.CurrentData("Precio")
                If e.Data.NewData.Contains("Precio") Then
                    mblnCambioPrecioManual = True
                End If

        End Select

        e.Data.Context = oData
    End Sub

    Private Sub MntoPedidoCompra_BusinessCalled(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCalledEventArgs) Handles Me.BusinessCalled
        If Not IsNothing(e.Data) Then
            Select Case e.EntityName
                Case jngLineaPedido.EntityName
                    ' Only an existing row (Row not -1) whose price the rule changed on its own
                    ' triggers the question. For example, a price that moves from 10 to 12 after
                    ' an article change asks the user, while a typed price never does.
                    If (jngLineaPedido.Row <> -1) AndAlso (Not mblnCambioPrecioManual) AndAlso (mPrecioAnterior <> e.Data("Precio")) Then
                        If ExpertisApp.GenerateMessage("Ha cambiado el precio de manera automática. ¿Desea mantener el precio anterior?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            ' Re-running the Precio rule with the old value lets dependent fields
                            ' be recalculated from the kept price instead of simply overwriting
                            ' one column.
                            e.Data = (New PedidoCompraLinea).ApplyBusinessRule("Precio", mPrecioAnterior, e.Data, New BusinessData(CurrentRow))
                        End If
                    End If
                    ' The reference article applies to one line call only, whatever the outcome.
                    MIDArticuloRef = String.Empty
            End Select
        End If
    End Sub

    '"Observaciones"
    Private Sub fwiTextoPedido_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiTextoPedido.DoubleClick

        Dim frm As New CommonClasses.FormularioTexto
        ' Appending String.Empty turns a Nothing text into "", so the editor and the ordinal
        ' comparison always get a string. The field is assigned only when the text really changed.
        frm.Texto = fwiTextoPedido.Text & String.Empty
        If frm.ShowDialog() = DialogResult.OK Then
            If Not String.Equals(fwiTextoPedido.Text & String.Empty, frm.Texto, System.StringComparison.Ordinal) Then
                fwiTextoPedido.Text = frm.Texto
            End If
        End If
        ' The modal dialog is disposed explicitly, whichever button closed it.
        frm.Dispose()

    End Sub

    Private Sub MntoPedidoCompra_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding
        ' The order number can be edited while a new record is being added.
        fwiNPedido.ReadOnly = False
    End Sub

    Private Sub MntoPedidoCompra_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        ' Rebuilds the tree for the record now shown.
        CargarSeguimiento()
        ComprobarAlbaranesFacturas()
    End Sub

    Private Sub fwiIdCentroGestion_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiIdCentroGestion.SelectionChanged
        If Length(fwiIdCentroGestion.Value) > 0 Then
            Dim oAlmacen As New Almacen
            Dim oFilter As New Filter
            Dim oDT As DataTable
            ' The first active main warehouse of the selected centre fills the header warehouse.
            ' Value and Text are both set so the search control shows and holds the same ID.
            oFilter.Add("IDCentroGestion", FilterOperator.Equal, fwiIdCentroGestion.Value)
            oFilter.Add("Activo", FilterOperator.Equal, True)
            oFilter.Add("Principal", FilterOperator.Equal, True)
            oDT = oAlmacen.Filter(oFilter)
            If Not oDT Is Nothing AndAlso oDT.Rows.Count > 0 Then
                fwiIdAlmacen.Value = oDT.Rows(0).Item("IDAlmacen")
                fwiIdAlmacen.Text = oDT.Rows(0).Item("IDAlmacen")
            End If
            ' As with the warehouse, the centre becomes the default for new lines and is pushed to
            ' the pending new row when the grid has no current row.
            jngLineaPedido.Columns("IDCentroGestion").DefaultValue = fwiIdCentroGestion.Value
            If jngLineaPedido.Row = -1 Then
                jngLineaPedido.SetValue("IDCentroGestion", fwiIdCentroGestion.Value)
            End If
        End If
    End Sub

    Protected Overridable Sub fwiDto_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiDto.Validating
        ' Values up to 100 pass. Cancelling keeps focus in the field until a valid discount is
        ' entered.
        If fwiDto.Value > 100 Then
            ExpertisApp.GenerateMessage("El Descuento introducido no puede ser superior a 100%.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If
    End Sub

    Private Sub fwiDto_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiDto.ValueChanged
        ' Skipped while adding, so typing a discount on a new order does not touch any lines.
        If RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Adding Then
            Exit Sub
        End If
        If Not jngLineaPedido.DataSource Is Nothing AndAlso CType(jngLineaPedido.DataSource, DataTable).Rows.Count > 0 Then

            Dim oPLinea As New PedidoCompraLinea
            Dim oRow As DataRow
            Dim oBD As BusinessData
            Dim oBDPedido As New BusinessData(Me.CurrentRow)
            Dim oCol As DataColumn
            Dim ofilter As New Filter()

            ' Only non-special lines are selected (Especial = False), so special lines keep their
            ' own discount.
            ofilter.Add(New BooleanFilterItem("Especial", False))

            'Cogemos el contenido del grid
            Dim rows() As DataRow = CType(jngLineaPedido.DataSource, DataTable).Select(ofilter.Compose(New AdoFilterComposer))
            Dim lineas As Integer

            For lineas = 0 To rows.Length - 1
                oRow = rows(lineas)

                oBD = New BusinessData(oRow)
                ' Each line goes through the Dto business rule with the header row as context, and
                ' a null header discount counts as 0. Every grid column is then copied back from
                ' the rule's result, so any field the rule recalculated also updates the grid.
                oBD = oPLinea.ApplyBusinessRule("Dto", Nz(fwiDto.Value, 0), oBD, oBDPedido)
                For Each oCol In oRow.Table.Columns
                    oRow.Item(oCol.ColumnName) = oBD(oCol.ColumnName)
                Next
            Next

        End If
    End Sub

#End Region

End Class

#End Region
