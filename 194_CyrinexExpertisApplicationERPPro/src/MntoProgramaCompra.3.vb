' Maintains the lines of a purchase programme and shows the documents generated from it. Grid
' events check the current line's required fields, style component rows, open the text and history
' dialogs from cell clicks, and on right-click show only the "open" commands whose linked document
' IDs are filled. Header fields (warehouse, operator) become the defaults for new grid lines, and
' the address and warehouse searches are narrowed to the current supplier and management centre.
' The "Seguimiento" tab rebuilds a tree of orders, then their delivery notes, then their invoices,
' and each node carries a TagSeguimiento that double-click uses to open the matching form. Option
' Compare Text makes the `=` and Select Case string comparisons here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class MntoProgramaCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' Checks the current grid line field by field in a fixed order and stops at the first failure:
    ''' it shows one exclamation message and returns False. It returns True only when every check
    ''' passes, so the order of the checks decides which message the user sees when several fields
    ''' are wrong.
    ''' </summary>
    Private Function ValidarRegistro() As Boolean

        With jngLineaPrograma
            If Length(.Value("IdArticulo")) = 0 Then
                ExpertisApp.GenerateMessage("El Artículo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            If Length(.Value("DescArticulo")) = 0 Then
                ExpertisApp.GenerateMessage("La descripción del Artículo es obligatoria", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            ' OrElse makes the zero comparison run only for numeric values, so "abc" fails on
            ' IsNumeric and never reaches "= 0". Only zero is rejected here; a negative quantity
            ' is not caught by this test.
            If Not IsNumeric(.Value("QPrevista")) OrElse .Value("QPrevista") = 0 Then
                ExpertisApp.GenerateMessage("Cantidad no válida.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            If Length(.Value("CContable")) = 0 Then
                ExpertisApp.GenerateMessage("La Cuenta Contable es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            If Length(.Value("FechaEntrega")) = 0 Then
                ExpertisApp.GenerateMessage("La Fecha de Entrega es un campo obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            If Length(.Value("IDAlmacen")) = 0 Then
                ExpertisApp.GenerateMessage("El Almacén es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            If Length(.Value("IDTipoIva")) = 0 Then
                ExpertisApp.GenerateMessage("El Tipo IVA es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            If Length(.Value("IDUdMedida")) = 0 Then
                ExpertisApp.GenerateMessage("La unidad de medida es obligatoria", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            ' Unlike QPrevista, the valuation unit and the conversion factor below must be
            ' strictly positive: 0 and negative values are both rejected.
            If .Value("UdValoracion") <= 0 Then
                ExpertisApp.GenerateMessage("Valor no válido.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            If .Value("Factor") <= 0 Then
                ExpertisApp.GenerateMessage("El Factor de conversión no es válido.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            Return True
        End With
    End Function
#Region " Métodos de grid "

    ''' <summary>
    ''' Runs for every row as it loads. Only rows whose TipoLineaCompra equals the Componente value
    ''' get the "FmtComponente" style; all other rows keep the grid's normal style.
    ''' </summary>
    Private Sub jngLineaPrograma_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles jngLineaPrograma.FormattingRow
        With jngLineaPrograma
            If e.Row.Cells("TipoLineaCompra").Value = enumavlTipoLineaAlbaran.Componente Then e.Row.RowStyle = .FormatStyles("FmtComponente")
        End With
    End Sub

    ''' <summary>
    ''' SettingsDefaultValues runs on every click, before the hit test. The dialogs open only when
    ''' the click lands on a cell in the "Texto" or "Modificacion" column and the grid's Row is not
    ''' -1.
    ''' </summary>
    Private Sub jngLineaPrograma_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngLineaPrograma.Click
        Me.SettingsDefaultValues()

        With jngLineaPrograma
            Dim ea As Janus.Windows.GridEX.GridArea = .HitTest

            If ea = Janus.Windows.GridEX.GridArea.Cell Then
                'Si es en el campo Observaciones, mostrar el formulario donde están las observaciones del registro como si fuese un memo
                Dim col As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()

                If Not IsNothing(col) Then
                    Dim strColumnKey As String = col.Key
                    Select Case strColumnKey
                        Case "Texto"
                            If Not .Row = -1 Then
                                AbrirFormularioObservaciones()
                            End If
                        Case "Modificacion"
                            If Not .Row = -1 Then
                                AbrirHistorico()
                            End If
                    End Select
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Shows the line's Texto in a modal text form and writes the edited text back to the grid. A
    ''' null cell becomes "" through the concatenation with String.Empty. The Using block disposes
    ''' the form only after its Texto has been read.
    ''' </summary>
    Private Sub AbrirFormularioObservaciones()
        Dim strObservaciones As String
        With jngLineaPrograma
            Using frm As New FormularioTexto
                frm.Texto = .Value("Texto") & String.Empty
                frm.ShowDialog()
                strObservaciones = frm.Texto
            End Using
            ' The ordinal comparison ignores Option Compare Text, so a change of case alone still
            ' counts as an edit. When the text is identical, SetValue is not called and the cell
            ' is left untouched.
            If Not String.Equals(.Value("Texto") & String.Empty, strObservaciones, System.StringComparison.Ordinal) Then
                .SetValue("Texto", strObservaciones)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Passes the current line's IdLineaPrograma to FrmMod as a string (null becomes "") and shows
    ''' that form modally.
    ''' </summary>
    Private Sub AbrirHistorico()
        Dim frm As New FrmMod
        frm.IDLineaPrograma = jngLineaPrograma.Value("IdLineaPrograma") & String.Empty
        frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' On right-click, sets the visibility of each document-opening command on the grid's command
    ''' manager from the current row. Each command is shown only when its ID field is non-empty. For
    ''' example, a row with IDContrato filled and IDOferta empty shows the contract command and
    ''' hides the offer command.
    ''' </summary>
    Private Sub jngLineaPrograma_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles jngLineaPrograma.MouseUp

        If e.Button = MouseButtons.Right Then

            ' The RowCount guard means no row values are read when the grid is empty; in that case
            ' the commands keep whatever visibility they had before.
            If Not IsNothing(jngLineaPrograma) AndAlso jngLineaPrograma.RowCount > 0 Then
                With jngLineaPrograma

                    If Length(.Value("IDContrato")) > 0 Then
                        .UiCommandManager1.Commands(cnABRIRCONTRATOCOMPRA).Visible = Janus.Windows.UI.InheritableBoolean.True
                    Else
                        .UiCommandManager1.Commands(cnABRIRCONTRATOCOMPRA).Visible = Janus.Windows.UI.InheritableBoolean.False
                    End If

                    If Length(.Value("IDOferta")) > 0 Then
                        .UiCommandManager1.Commands(cnABRIROFERTACOMPRA).Visible = Janus.Windows.UI.InheritableBoolean.True
                    Else
                        .UiCommandManager1.Commands(cnABRIROFERTACOMPRA).Visible = Janus.Windows.UI.InheritableBoolean.False
                    End If

                    If Length(.Value("IDSolicitud")) > 0 Then
                        .UiCommandManager1.Commands(cnABRIRSOLICITUDCOMPRA).Visible = Janus.Windows.UI.InheritableBoolean.True
                    Else
                        .UiCommandManager1.Commands(cnABRIRSOLICITUDCOMPRA).Visible = Janus.Windows.UI.InheritableBoolean.False
                    End If

                    If Length(.Value("IDObra")) > 0 Then
                        .UiCommandManager1.Commands(cnABRIROBRA).Visible = Janus.Windows.UI.InheritableBoolean.True
                    Else
                        .UiCommandManager1.Commands(cnABRIROBRA).Visible = Janus.Windows.UI.InheritableBoolean.False
                    End If

                    If Length(.Value("IDOrden")) > 0 Then
                        .UiCommandManager1.Commands(cnABRIRORDENFABRICACION).Visible = Janus.Windows.UI.InheritableBoolean.True
                    Else
                        .UiCommandManager1.Commands(cnABRIRORDENFABRICACION).Visible = Janus.Windows.UI.InheritableBoolean.False
                    End If

                    If Length(.Value("IDOT")) > 0 Then
                        .UiCommandManager1.Commands(cnABRIRORDENTRABAJO).Visible = Janus.Windows.UI.InheritableBoolean.True
                    Else
                        .UiCommandManager1.Commands(cnABRIRORDENTRABAJO).Visible = Janus.Windows.UI.InheritableBoolean.False
                    End If
                End With
            End If


        End If
    End Sub
    ''' <summary>
    ''' Each time the grid gains focus, the line type default is reset to Producto, so new lines
    ''' start as product lines.
    ''' </summary>
    Private Sub jngLineaPrograma_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngLineaPrograma.GotFocus
        LoadGridDefaultValues()
    End Sub

    Private Sub LoadGridDefaultValues()
        jngLineaPrograma.Columns("TipoLineaCompra").DefaultValue = enumaclTipoLineaAlbaran.Producto
    End Sub


#End Region

#Region "Events"

    ''' <summary>
    ''' Limits the address search to addresses of the supplier currently in fwiIdProveedor whose
    ''' Tipo is the Direccion value.
    ''' </summary>
    Private Sub AdvBusquedaDireccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvBusquedaDireccion.SetPredefinedFilter
        e.Filter.Add("IDProveedor", FilterOperator.Equal, fwiIdProveedor.Text)
        e.Filter.Add("Tipo", FilterOperator.Equal, enumpdTipoDireccion.Direccion)
    End Sub

    Private Sub AdvBusquedaDireccion_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvBusquedaDireccion.SelectionChanged
        ' Only the first selected address is used, and its ID is written into the
        ' IDDireccionPedido field of the header row (row 0 of CurrentData).
        Me.CurrentData.Rows(0)("IDDireccionPedido") = e.Selected.Rows(0)("IDDireccion")
    End Sub

    Private Sub fwiIdAlmacen_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles fwiIdAlmacen.SetPredefinedFilter
        ' Clear drops any filter already in place, so the warehouse search shows only active
        ' warehouses of the management centre typed in fwiIdCentroGestion.
        e.Filter.Clear()
        e.Filter.Add(New BooleanFilterItem("Activo", True))
        e.Filter.Add(New StringFilterItem("IdCentroGestion", fwiIdCentroGestion.Text))
    End Sub

    Private Sub fwiIdAlmacen_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiIdAlmacen.Validated
        ' The validated warehouse becomes the default IdAlmacen for grid lines added afterwards;
        ' existing lines are not changed.
        jngLineaPrograma.Columns("IdAlmacen").DefaultValue = fwiIdAlmacen.Text
    End Sub

    Private Sub TabProgramas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabProgramas.Click
        Dim seleccion As String = TabProgramas.SelectedTab.Text

        ' Under Option Compare Text this match is case-insensitive. The tree is rebuilt on every
        ' click of the tab, and only when a programme ID is present.
        Select Case seleccion
            Case "Seguimiento"
                If Length(fwiIdPrograma.Text) > 0 Then
                    Me.PintarTreeViewElementosGenerados()
                End If

        End Select

    End Sub

    Private Sub FwOperario_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwOperario.Validated

        With jngLineaPrograma
            ' Same pattern as the warehouse: the validated operator becomes the default for new
            ' grid lines.
            .Columns("IdOperario").DefaultValue = FwOperario.Text
        End With

    End Sub

    Private Sub fwiFechaPrograma_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiFechaPrograma.Validated
        Me.DigitosCContable()
    End Sub

    ''' <summary>
    ''' Stored in each tracking tree node's Tag. It pairs a document ID with its kind, so the
    ''' double-click handler knows which form to open and which key to filter on. TipoSeguimiento
    ''' holds the enum value as an Integer.
    ''' </summary>
    Private Class TagSeguimiento
        Public ID As Integer
        Public TipoSeguimiento As Integer

        Public Enum enumTipoSeguimiento
            Pedido = 0
            Albaran = 1
            Factura = 2
        End Enum

        Public Sub New(ByVal intID As Integer, ByVal tipo As enumTipoSeguimiento)
            Me.ID = intID
            Me.TipoSeguimiento = tipo
        End Sub
    End Class

    ''' <summary>
    ''' Does nothing when no node is selected. Otherwise it reads the node's TagSeguimiento and
    ''' opens the order, delivery note or invoice form filtered on the stored ID. The cast relies on
    ''' every node carrying a TagSeguimiento, which holds for all nodes this class adds.
    ''' </summary>
    Private Sub TreeGenerados_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeGenerados.DoubleClick
        Dim Tipo As Integer
        Dim intID As Integer
        Dim ndSelectNode As TreeNode = TreeGenerados.SelectedNode
        If ndSelectNode Is Nothing Then Return
        Tipo = CType(ndSelectNode.Tag, TagSeguimiento).TipoSeguimiento
        intID = CType(ndSelectNode.Tag, TagSeguimiento).ID

        Select Case Tipo
            Case TagSeguimiento.enumTipoSeguimiento.Pedido
                ExpertisApp.OpenForm("MPEDC", New NumberFilterItem("IDPedido", intID), Nothing, Nothing)
            Case TagSeguimiento.enumTipoSeguimiento.Albaran
                ExpertisApp.OpenForm("MALBC", New StringFilterItem("IDAlbaran", intID), Nothing, Nothing)
            Case TagSeguimiento.enumTipoSeguimiento.Factura
                ExpertisApp.OpenForm("MFACC", New NumberFilterItem("IDFactura", intID), Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' The tree is hidden while it is rebuilt and shown again at the end. Clearing the nodes first
    ''' keeps repeated tab clicks from duplicating entries. Image indexes 0, 1 and 2 from ImageList1
    ''' mark orders, delivery notes and invoices.
    ''' </summary>
    Public Sub PintarTreeViewElementosGenerados()

        With TreeGenerados
            .Visible = False
            .ImageList = ImageList1
            .Nodes.Clear()

            Me.PintarPedidos()

            .Refresh()
            .Visible = True
        End With
    End Sub
    ''' <summary>
    ''' Reads the purchase order lines linked to the programme, newest IdPedido first. Several lines
    ''' can belong to the same order, so each order gets a single top-level node with its delivery
    ''' notes and invoices beneath it.
    ''' </summary>
    Private Sub PintarPedidos()
        Dim strControl As String
        Dim flRelaciones As Filter = New Filter
        flRelaciones.Add(New StringFilterItem("IDPrograma", fwiIdPrograma.Text))

        Dim blLineaPedComp As New Negocio.PedidoCompraLinea
        Dim dt As DataTable = blLineaPedComp.Filter(flRelaciones, "IdPedido DESC", Nothing)
        Dim blPedComp As New Negocio.PedidoCompraCabecera

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            For Each drLinea As DataRow In dt.Rows
                'Pintamos el pedido de esa línea de programa
                'comprobamos si ya se ha pintado el nodo pedido, cuyo código del nodo es el IDPedido
                If InStr("," & strControl & ",", "," & drLinea("IDPedido") & ",", CompareMethod.Text) = 0 Then
                    'Es un pedido aún no tenido en cuenta para este programa
                    If Length(strControl) > 0 Then
                        strControl = strControl & "," & drLinea("IDPedido")
                    Else
                        strControl = drLinea("IDPedido")
                    End If

                    ' The order header is read by primary key only to get the NPedido shown in the
                    ' node text; the node's Tag keeps the internal IDPedido.
                    Dim dtPedido As DataTable = blPedComp.SelOnPrimaryKey(drLinea("IDPedido"))
                    'pintamos un nodo donde está
                    Dim strTxt As String = "Pedido: " & dtPedido.Rows(0).Item("NPedido")
                    Dim ndPedidoCompra As New TreeNode(strTxt)
                    ndPedidoCompra.ImageIndex = 0
                    ndPedidoCompra.Tag = New TagSeguimiento(drLinea("IDPedido"), TagSeguimiento.enumTipoSeguimiento.Pedido)

                    TreeGenerados.Nodes.Add(ndPedidoCompra)

                    'Buscamos los albaranes de compra y los pintamos si es necesario
                    Me.PintarAlbaranes(drLinea("IDPedido"), ndPedidoCompra)

                End If

            Next


        End If

        ' The line table is disposed once every order node and its children have been built.
        If Not IsNothing(dt) Then
            dt.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Adds one child node per row of the vFrmMntoProgramasAlbaranesCompra view for this order,
    ''' then fills each of those nodes with its invoices. Unlike the orders, the rows are not
    ''' de-duplicated here: each view row becomes its own node.
    ''' </summary>
    Private Sub PintarAlbaranes(ByVal intIDPedido As Integer, ByRef ndNodoPedido As TreeNode)
        Dim flAlbCompra As Filter = New Filter
        flAlbCompra.Add(New NumberFilterItem("IDPedido", intIDPedido))


        Dim blAlbCompraLinea As New DataEngine
        Dim dt As DataTable = blAlbCompraLinea.Filter("vFrmMntoProgramasAlbaranesCompra", flAlbCompra, Nothing, Nothing, False, False)

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            For Each drAlbaran As DataRow In dt.Rows
                Dim strTxt As String = "Albaran: " & drAlbaran("NAlbaran") & " - Fecha Albaran: " & drAlbaran("FechaAlbaran")
                Dim ndAlbaranCompra As New TreeNode(strTxt)
                ndAlbaranCompra.ImageIndex = 1
                ndAlbaranCompra.Tag = New TagSeguimiento(drAlbaran("IDAlbaran"), TagSeguimiento.enumTipoSeguimiento.Albaran)

                ndNodoPedido.Nodes.Add(ndAlbaranCompra)

                'Buscamos las facturas de compra y los pintamos si es necesario
                Me.PintarFacturas(intIDPedido, drAlbaran("IdAlbaran"), ndAlbaranCompra)

            Next

        End If
    End Sub

    ''' <summary>
    ''' Invoices are filtered on both the order and the delivery note, so each invoice appears under
    ''' the delivery note it relates to within this order.
    ''' </summary>
    Private Sub PintarFacturas(ByVal intIDPedido As Integer, ByVal intIDAlbaran As Integer, ByRef ndNodoAlbaran As TreeNode)
        Dim flFraCompra As Filter = New Filter
        flFraCompra.Add(New NumberFilterItem("IDPedido", intIDPedido))
        flFraCompra.Add(New NumberFilterItem("IDAlbaran", intIDAlbaran))

        Dim blAlbCompraLinea As New DataEngine
        Dim dt As DataTable = blAlbCompraLinea.Filter("vFrmMntoProgramasFacturasCompra", flFraCompra, Nothing, Nothing, False, False)

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            For Each drFactura As DataRow In dt.Rows
                Dim strTxt As String = "Factura: " & drFactura("NFactura") & " - Fecha Factura: " & drFactura("FechaFactura")
                Dim ndFacturaCompra As New TreeNode(strTxt)
                ndFacturaCompra.ImageIndex = 2
                ndFacturaCompra.Tag = New TagSeguimiento(drFactura("IDFactura"), TagSeguimiento.enumTipoSeguimiento.Factura)

                ndNodoAlbaran.Nodes.Add(ndFacturaCompra)
            Next

        End If
    End Sub
#End Region

#Region "Listener Events"
    Private Sub MntoProgramaCompra_SetReportOptions(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles Me.SetReportExportOptions
        ' With PromptUser set, report exports from this form prompt the user for their options.
        e.Options.PromptUser = True
    End Sub

    ''' <summary>
    ''' Only calls to the ProgramaCompraLinea entity are changed; all others pass through unchanged.
    ''' Their context is cleared first, so values left from earlier calls are not carried over, then
    ''' filled from the current row plus the programme date under the key "Fecha".
    ''' </summary>
    Private Sub MntoProgramaCompra_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        Select Case e.EntityName
            Case "ProgramaCompraLinea"
                e.Data.Context.Clear()
                e.Data.SetContext(CurrentRow)
                e.Data.Context.Add("Fecha", fwiFechaPrograma.Value)
        End Select
    End Sub

#End Region
End Class
