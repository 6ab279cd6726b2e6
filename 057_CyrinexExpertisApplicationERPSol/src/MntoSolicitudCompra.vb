' Drives a purchase-request maintenance form with a header and a grid of request lines. Option
' Compare Text makes plain string comparisons case-insensitive, such as the column-key tests and
' Select Case blocks. On load it reads the default warehouse parameter, fills the line-state value
' list, and adds a toolbar action and two grid actions. Each navigation clears the cached line
' warehouse and reloads the orders and offers generated from the request. Grid events set defaults
' for new lines, limit what can be edited, validate article and date changes, and open related
' forms. BusinessCalling passes line context to the business layer, and BusinessCalled can
' overwrite the cached warehouse.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Maestro
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Compra

Imports Cyrinex.Expertis.Application.ERP.CommonClasses


''' <summary>
''' Every handler is wired with Handles on events from the SimpleMnto base or from the form's own
''' controls, so nothing here calls them directly.
''' </summary>
Public Class MntoSolicitudCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto


    ''' <summary>
    ''' Holds the warehouse used as the default for new lines. An empty value means not yet
    ''' resolved. Navigated resets it, and GetAlmacenCentro or BusinessCalled fills it.
    ''' </summary>
    Private mstrAlmacenCentro As String
    ''' <summary>
    ''' Fallback warehouse used when the management centre has no usable principal warehouse.
    ''' </summary>
    Private mstrAlmacenParametro As String


#Region " Load"

#Region "Inicio del MantenimientoSolicitudCompra"

    Private Sub MntoSolicitudCompra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadERPData runs once per form load, so a change to the parameter while the form is open
        ' is not picked up.
        LoadERPData()
        LoadEnums()
        'Llamada al método que carga los elementos de la ToolBar
        LoadToolbarActions()
        'Llamada al método que carga los elementos del submenú del botón Grid.
        LoadGridActions()

    End Sub
    'Se cargan los valores del parámetro del Almacén Predeterminado
    Private Sub LoadERPData()
        Dim objParametro As New Cyrinex.Expertis.Business.General.Parametro()


        mstrAlmacenParametro = objParametro.AlmacenPredeterminado()
    End Sub

    'Este método es para cargar los elementos del submenú del botón Grid.
    'Los nuevos objetos irán asociados a un método que hay que crear también
    'para que tenga una utilidad
    Private Sub LoadGridActions()
        'Se pasan las acciones que se realizarán sobre el grid
        With Me.GridSolicitudLinea
            'Carga del menning para Abrir Artículos
            .Actions.Add( _
                                "Abrir Artículo", _
                                New ActionProcedure(AddressOf CargarMantenimientoArticulo), _
                                ExpertisApp.GetIcon("xArticulos.ico") _
                                )
            'Carga del menning para Abrir OT's
            .Actions.Add( _
                                "Abrir Orden Trabajo", _
                                New ActionProcedure(AddressOf CargarMantenimientoOT), _
                                ExpertisApp.GetIcon("xOrdenesFabricacion.ico") _
                                )

        End With
    End Sub
    'Carga de los Enums
    Private Sub LoadEnums()
        ' The Estado column stores the numeric enum value and shows its name from this list, which
        ' is why GotFocus sets the default as CInt of the enum.
        EnumData.PopulateValueList("enumscEstado", Me.GridSolicitudLinea.Columns("Estado"))
    End Sub

#End Region

#Region "Selección del Almacén"

    ''' <summary>
    ''' Resolves the line warehouse lazily and caches it until the next navigation. For example, if
    ''' the cache is empty and centre "C1" has a principal warehouse "A1", it returns "A1" and keeps
    ''' it. If the centre field is blank, nothing is queried or cached, so the next call tries
    ''' again.
    ''' </summary>
    Private Function GetAlmacenCentro() As String
        'mstrAlmacenCentro tiene valor: se utiliza el valor guardado   
        If Length(mstrAlmacenCentro) = 0 Then
            'mstrAlmacenCentro no tiene valor: se cargan desde el parámetro el almacen
            'centro de gestión que corresponda

            If Length(Me.AdvIDCentroGestion.Text) > 0 Then
                Dim objNegAlmacen As New Business.Negocio.Almacen
                Dim objFiltro As New Filter
                objFiltro.Add(New StringFilterItem("IDCentroGestion", Me.AdvIDCentroGestion.Text))
                ' Only warehouses of the header's centre that are flagged Principal qualify.
                objFiltro.Add(New BooleanFilterItem("Principal", True))

                Dim objDtAlmacen As DataTable = objNegAlmacen.Filter(objFiltro)
                ' Only the first returned row is used, and a blank IDAlmacen there counts as not
                ' found.
                If objDtAlmacen IsNot Nothing AndAlso objDtAlmacen.Rows.Count > 0 AndAlso Length(objDtAlmacen.Rows(0)("IDAlmacen")) > 0 Then
                    mstrAlmacenCentro = CType(objDtAlmacen.Rows(0)("IDAlmacen"), String)
                Else
                    ' The fallback is cached too, so the query is not repeated until the cache is
                    ' cleared.
                    mstrAlmacenCentro = mstrAlmacenParametro
                End If
            End If
        End If

        Return mstrAlmacenCentro
    End Function

#End Region

#Region "ToolBar del MantenimientoSolicitudCompra"

    Private Sub LoadToolbarActions()
        'Modificación para dar funcionalidad a la existencia del ToolBar
        Me.FormActions.Add( _
            "Cerrar Solicitud", _
            New ActionProcedure(AddressOf AccionCerrarSolicitud), _
            ExpertisApp.GetIcon("Lock.ico") _
            )
    End Sub

    ''' <summary>
    ''' Does nothing when the grid has no lines. After confirmation, it closes the pending lines of
    ''' the request in the business layer, using the header's IDSolicitud.
    ''' </summary>
    Private Sub AccionCerrarSolicitud()
        If Me.GridSolicitudLinea.RowCount > 0 Then
            If ExpertisApp.GenerateMessage("Se cerrarán todas las líneas que estén pendientes de cerrar. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ExpertisApp.ExecuteTask(Of String)(AddressOf Business.Compra.SolicitudCompraLinea.CerrarSolicitud, Me.txtIDSolicitud.Text)
                ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The closing happens outside the form's data, so the record is fetched again by
                ' IDSolicitud to show the new line states.
                RetrieveData(DataProviderActions.Filter, New StringFilterItem("IDSolicitud", Me.txtIDSolicitud.Text))
            End If
        End If
    End Sub

#End Region

#Region "Grid menes del MantenimientoSolicitudCompra"

    Private Sub CargarMantenimientoArticulo()
        With GridSolicitudLinea

            ' Acts on the grid's current row and does nothing when that row has no article.
            If Length(.Value("IDArticulo")) > 0 Then ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", .Value("IDArticulo")))
        End With
    End Sub
    Private Sub CargarMantenimientoOT()
        With GridSolicitudLinea
            ' IDOT is passed as a number filter, unlike the article's string filter.
            If Length(.Value("IDOT")) > 0 Then ExpertisApp.OpenForm("MNTOOT", New NumberFilterItem("IDOT", .Value("IDOT")))
        End With
    End Sub

#End Region

#Region " Load seguimiento"

    Private Sub MntoSolicitudCompra_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        'Usamos esta variable para que sólo se recupere cuando se cambie el valor de sistema
        mstrAlmacenCentro = String.Empty

        ' Both panes are rebuilt from scratch for the record just reached.
        PedidosGenerados()
        OfertasGeneradas()
    End Sub

    ''' <summary>
    ''' The tree is cleared first, so an empty or missing result leaves it empty. Each node shows
    ''' "NPedido - Fecha Pedido: date", and its Tag keeps IDPedido for
    ''' TvPedidosGenerados_DoubleClick.
    ''' </summary>
    Public Sub PedidosGenerados()

        TvPedidosGenerados.Nodes.Clear()

        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf SolicitudCompraCabecera.ObtenerPedidosGenerados, Me.txtIDSolicitud.Text)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim drPedido As DataRow
            For Each drPedido In dt.Select
                Dim NodoNuevo As New TreeNode
                NodoNuevo.Text = drPedido("NPedido") & " - Fecha Pedido: " & drPedido("FechaPedido")
                NodoNuevo.Tag = drPedido("IDPedido")
                NodoNuevo.ImageIndex = 0
                TvPedidosGenerados.Nodes.Add(NodoNuevo)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Items are plain strings of the form "IDOferta - Fecha Oferta: date".
    ''' lstOfertasGeneradas_DoubleClick recovers the ID by cutting the text at that separator, so
    ''' the format must stay in step with it.
    ''' </summary>
    Public Sub OfertasGeneradas()

        Me.lstOfertasGeneradas.Items.Clear()

        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf SolicitudCompraCabecera.ObtenerOfertasGeneradas, Me.txtIDSolicitud.Text)

        If Not dt Is Nothing AndAlso dt.Rows.Count <> 0 Then
            Dim drOferta As DataRow
            For Each drOferta In dt.Select
                If Not drOferta.IsNull("FechaOferta") Then
                    Me.lstOfertasGeneradas.Items.Add(drOferta("IDOferta") & " - Fecha Oferta: " & drOferta("FechaOferta"))
                Else
                    ' An offer with no date is listed as, for example, "OF1 - Fecha Oferta: -".
                    Me.lstOfertasGeneradas.Items.Add(drOferta("IDOferta") & " - Fecha Oferta: " & "-")
                End If
            Next
        End If

    End Sub

#End Region

#Region " Grid "

    ''' <summary>
    ''' The article cell can only be edited when the grid's current row position is -1. That
    ''' position gets an ellipsis button and a text box, and any other position cancels editing and
    ''' hides the button.
    ''' </summary>
    Private Sub GridSolicitudLinea_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridSolicitudLinea.EditingCell
        If e.Column.Key = "IDArticulo" Then
            If Me.GridSolicitudLinea.Row <> -1 Then
                e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                e.Cancel = True
            Else
                e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults are reapplied each time the grid gains focus, so new lines pick up the current
    ''' header values. A line starts in state Sgestionar with today's date and zero quantities,
    ''' price and discounts.
    ''' </summary>
    Private Sub GridSolicitudLinea_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSolicitudLinea.GotFocus
        With GridSolicitudLinea
            .Columns("Estado").DefaultValue = CInt(enumscEstado.Sgestionar)
            .Columns("FechaEstado").DefaultValue = Date.Today
            .Columns("QSolicitada").DefaultValue = 0
            .Columns("QPendiente").DefaultValue = 0
            .Columns("Precio").DefaultValue = 0
            .Columns("Dto1").DefaultValue = 0
            .Columns("Dto2").DefaultValue = 0
            .Columns("Dto3").DefaultValue = 0

            ' When the header field is empty, the column keeps whatever default it had before.
            If Length(cbxFechaTopeResp.Value) > 0 Then
                .Columns("FechaTopeResp").DefaultValue = cbxFechaTopeResp.Value
            End If

            ' This runs on every focus, but a query happens only while the cached warehouse is
            ' empty.
            .Columns("IDAlmacen").DefaultValue = GetAlmacenCentro()
        End With

        ' Runs only for a new, unsaved header with an IDContador value.
        If Me.RecordsState = Engine.UI.RecordsState.[New] AndAlso Length(Me.CurrentRow("IDContador")) > 0 Then
            UpdateData(True)
        End If
    End Sub

    ''' <summary>
    ''' Finalizado lines show image 2 in Observaciones and all others image 1, the same split that
    ''' GridSolicitudLinea_Click uses to allow editing observations.
    ''' </summary>
    Private Sub GridSolicitudLinea_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridSolicitudLinea.FormattingRow
        If e.Row.Cells("Estado").Value = enumscEstado.Finalizado Then
            e.Row.Cells("Observaciones").ImageIndex = 2
        Else
            e.Row.Cells("Observaciones").ImageIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Limits the advanced search for each column. Warehouses must be active, and articles must be
    ''' active and purchasable. Jobs and work-order numbers are narrowed to the row's IdObra or IDOT
    ''' only when the row has one.
    ''' </summary>
    Private Sub GridSolicitudLinea_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridSolicitudLinea.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDAlmacen"
                e.Filter.Add(New BooleanFilterItem("Activo", FilterOperator.Equal, True))
            Case "CodTrabajo"
                If Length(Me.GridSolicitudLinea.GetValue("IdObra")) > 0 Then
                    e.Filter.Add(New NumberFilterItem("IDObra", Me.GridSolicitudLinea.GetValue("IdObra")))
                End If
            Case "IDArticulo"
                e.Filter.Add(New BooleanFilterItem("Activo", FilterOperator.Equal, True))
                e.Filter.Add(New BooleanFilterItem("Compra", FilterOperator.Equal, True))
            Case "NROT"
                If Length(Me.GridSolicitudLinea.GetValue("IDOT")) > 0 Then
                    e.Filter.Add(New NumberFilterItem("IDOT", Me.GridSolicitudLinea.GetValue("IDOT")))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Reacts only to clicks on a cell, and only on the Especificaciones and Observaciones columns.
    ''' </summary>
    Private Sub GridSolicitudLinea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSolicitudLinea.Click
        With GridSolicitudLinea
            If .HitTest = Janus.Windows.GridEX.GridArea.Cell Then
                Dim gxCol As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint
                If Not IsNothing(gxCol) Then
                    Select Case gxCol.Key
                        Case "Especificaciones"
                            AbrirEspecificaciones()
                        Case "Observaciones"
                            'Sólo se pueden editar las observaciones cuando la línea no esté en estado Finalizado
                            If .GetValue("Estado") <> enumscEstado.Finalizado Then
                                Dim objFormObs As New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
                                objFormObs.Texto = CStr(.Value("Observaciones") & String.Empty)
                                objFormObs.ShowDialog()

                                ' The comparison is ordinal, so even a case-only change counts
                                ' under Option Compare Text. An unchanged text leaves the cell
                                ' untouched.
                                If Not String.Equals(CStr(.Value("Observaciones") & String.Empty), objFormObs.Texto, System.StringComparison.Ordinal) Then
                                    .SetValue("Observaciones", objFormObs.Texto)
                                End If
                                objFormObs.Dispose()
                            End If
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Changing the article of a saved line, one that has an IDLineaSolicitud, asks for
    ''' confirmation only if that line already has specifications. Answering No cancels the change.
    ''' </summary>
    Private Sub GridSolicitudLinea_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridSolicitudLinea.UpdatingCell
        Dim dt As DataTable
        Dim strmensaje As String
        Dim strCampo As String

        Select Case e.Column.Key
            Case "IDArticulo"
                With GridSolicitudLinea
                    If Length(.GetValue("IDLineaSolicitud")) > 0 Then

                        Dim _business As SolicitudEspecificacion

                        Dim filtro As New Filter
                        filtro.Add(New NumberFilterItem("IDLineaSolicitud", .GetValue("IDLineaSolicitud")))


                        _business = New SolicitudEspecificacion
                        dt = _business.Filter(filtro)

                        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                            strmensaje = "Ha modificado el artículo. Se perderán las Especificaciones introducidas para el artículo anterior."

                            If ExpertisApp.GenerateMessage(strmensaje, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                                e.Cancel = True
                            End If
                        End If
                    End If
                End With
            Case "FechaEntrega", "FechaTopeResp"
                ' An empty date is accepted. For example, with FechaSolicitud 10/03 and
                ' FechaEntrega 05/03 the user is warned and the edit is cancelled.
                If Length(e.Value) > 0 Then
                    If e.Value < CurrentRow("FechaSolicitud") Then
                        strCampo = IIf(e.Column.Key = "FechaEntrega", "Fecha Entrega", "Fecha Tope Resp.")
                        ' strCampo is passed alongside the | placeholder in the text, so the
                        ' warning names the field being edited.
                        ExpertisApp.GenerateMessage("La | no puede ser anterior a la fecha de la solicitud.", MessageBoxButtons.OK, MessageBoxIcon.Warning, strCampo)
                        e.Cancel = True
                    End If
                End If
        End Select

    End Sub

    Private Sub TvPedidosGenerados_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TvPedidosGenerados.DoubleClick
        If Not TvPedidosGenerados.SelectedNode Is Nothing Then
            ' The Tag was set to IDPedido in PedidosGenerados.
            Dim IdPedido As Integer = CInt(TvPedidosGenerados.SelectedNode.Tag)
            ExpertisApp.OpenForm("MPEDC", New NumberFilterItem("IDPedido", FilterOperator.Equal, IdPedido))
        End If
    End Sub

    Private Sub lstOfertasGeneradas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstOfertasGeneradas.DoubleClick
        If Not Me.lstOfertasGeneradas.SelectedItem Is Nothing Then
            Dim idOferta As String
            Dim itemSelecionado As String = Me.lstOfertasGeneradas.SelectedItem.ToString
            ' Every item built by OfertasGeneradas contains this separator, so the text before it
            ' is the offer ID.
            Dim inicio As Integer = itemSelecionado.IndexOf(" - Fecha Oferta: ")
            idOferta = itemSelecionado.Substring(0, inicio)

            ExpertisApp.OpenForm("MNTOOFCOMP", New StringFilterItem("IDOferta", FilterOperator.Equal, idOferta))
        End If
    End Sub

    ''' <summary>
    ''' Only lines already saved, with an IDLineaSolicitud, can open the specifications form.
    ''' </summary>
    Private Sub AbrirEspecificaciones()
        With GridSolicitudLinea
            If Length(.GetValue("IDLineaSolicitud")) > 0 Then
                'abrimos el form de modificación de especificaciones. Obligatorios los siguientes datos:
                '-IDLineaSolicitud
                '-IDArticulo
                '-DescArticulo
                '-Estado Línea de Solicitud
                Dim bEstado As Boolean
                ' A null state is treated as Sgestionar, so bEstado is True for lines still to be
                ' managed and False otherwise.
                If CType(CInt(Nz(.GetValue("Estado"), enumscEstado.Sgestionar)), enumscEstado) = enumscEstado.Sgestionar Then
                    bEstado = True
                End If

                Dim objForm As New frmEspArticulo
                objForm.AbrirEspecificaciones(CInt(.GetValue("IDLineaSolicitud")), CStr(.GetValue("IDArticulo")), CStr(.GetValue("DescArticulo")), bEstado)
            End If
        End With
    End Sub

#End Region

#Region " BusinessCalling / BusinessCalled "

    ''' <summary>
    ''' The context is cleared on every business call, so only calls for the line entity carry
    ''' IDProveedor, MensajeFaltaProveedor set to False and, when present, FechaEntrega as Fecha.
    ''' </summary>
    Private Sub MntoSolicitudCompra_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        e.Data.Context.Clear()

        Select Case e.EntityName
            Case Me.GridSolicitudLinea.EntityName
                e.Data.Context.Item("IDProveedor") = Me.GridSolicitudLinea.Value("IDProveedor")
                e.Data.Context.Item("MensajeFaltaProveedor") = False
                If Length(Me.GridSolicitudLinea.GetValue("FechaEntrega")) > 0 Then
                    e.Data.Context.Item("Fecha") = Me.GridSolicitudLinea.GetValue("FechaEntrega")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Any business result carrying IDAlmacen replaces the cached warehouse, and GotFocus then uses
    ''' it as the default until the next navigation. An empty value leaves the cache empty, so
    ''' GetAlmacenCentro queries again.
    ''' </summary>
    Private Sub MntoSolicitudCompra_BusinessCalled(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCalledEventArgs) Handles Me.BusinessCalled
        If Not IsNothing(e.Data) Then
            If e.Data.ContainsKey("IDAlmacen") Then
                mstrAlmacenCentro = CStr(e.Data("IDAlmacen") & String.Empty)
            End If
        End If
    End Sub

#End Region

#End Region

End Class
