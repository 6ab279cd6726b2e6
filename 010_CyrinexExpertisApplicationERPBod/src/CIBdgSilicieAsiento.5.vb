' Drives a maintenance form for SILICIE entries. It shows or hides each grid command according to
' the current row, explains a row's error fields in a read-only text dialog, and sets a status
' icon on each row as it loads. It also enables the opening-movement action, syncs the detail
' panel and the aggregate-detail grid with the current row, and builds grouped totals over all
' loaded rows and over the checked rows. Option Compare Text makes the string comparisons here
' case-insensitive, including the panel tab names matched in SeleccionarPanel.
Option Compare Text

Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Business.BodegaModelos
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class CIBdgSilicieAsiento
    Inherits CIMnto

#Region "Declarations"
    'Aqui van todas las correspondientes a los botones


#End Region

    ''' <summary>
    ''' Stores g in GridActivo, hides every row-dependent command, then re-shows only those the
    ''' current row supports. For example, a row with TipoDocumento bdgtpdoAlbaranVenta and
    ''' IDDocumentoInt 1234 shows ABRIR_ALBARAN, plus ABRIR_ARTICULO or ABRIR_CLIENTE if those
    ''' columns exist and are filled.
    ''' </summary>
    Protected Overridable Sub VisibilidadAccionesGrid(ByVal g As Grid)
        Me.GridActivo = g

        ' Resetting everything first keeps commands shown for the previously selected row from
        ' staying visible on a row that does not support them.
        g.UiCommandManager1.Commands(Me.cnABRIR_DAA).IsVisible = False
        g.UiCommandManager1.Commands(Me.cnABRIR_ALBARAN).IsVisible = False
        g.UiCommandManager1.Commands(Me.cnABRIR_ALBARAN_COMPRA).IsVisible = False
        g.UiCommandManager1.Commands(Me.cnABRIR_ENTRADA_VINO).IsVisible = False
        g.UiCommandManager1.Commands(Me.cnABRIR_ENTRADA_UVA).IsVisible = False
        g.UiCommandManager1.Commands(Me.cnABRIR_OPERACION).IsVisible = False
        g.UiCommandManager1.Commands(Me.cnABRIR_MOVIMIENTO).IsVisible = False
        g.UiCommandManager1.Commands(Me.cnABRIR_ARTICULO).IsVisible = False
        g.UiCommandManager1.Commands(Me.cnABRIR_CLIENTE).IsVisible = False
        g.UiCommandManager1.Commands(Me.cnELIMINAR_AGREGADO).IsVisible = False

        g.UiCommandManager1.Commands(Me.cnFiltrarPorNumOpTransformacion).IsVisible = False

        ' Each document type has its own key column. The DUA type uses IDDocumentoGuid, sales and
        ' purchase delivery notes and movements use IDDocumentoInt, and wine or grape entries and
        ' transformation operations use NDocumento.
        If g.GetValue("TipoDocumento") = enumBdgTipoDocumento.bdgtpdoDuaAfectado AndAlso Length(g.GetValue("IDDocumentoGuid")) > 0 Then
            g.UiCommandManager1.Commands(Me.cnABRIR_DAA).IsVisible = True
        End If

        If g.GetValue("TipoDocumento") = enumBdgTipoDocumento.bdgtpdoAlbaranVenta AndAlso Length(g.GetValue("IDDocumentoInt")) > 0 Then
            g.UiCommandManager1.Commands(Me.cnABRIR_ALBARAN).IsVisible = True
        End If

        If g.GetValue("TipoDocumento") = enumBdgTipoDocumento.bdgtpdoAlbaranCompra AndAlso Length(g.GetValue("IDDocumentoInt")) > 0 Then
            g.UiCommandManager1.Commands(Me.cnABRIR_ALBARAN_COMPRA).IsVisible = True
        End If

        If g.GetValue("TipoDocumento") = enumBdgTipoDocumento.bdgtpdoEntradaVino AndAlso Length(g.GetValue("NDocumento")) > 0 Then
            g.UiCommandManager1.Commands(Me.cnABRIR_ENTRADA_VINO).IsVisible = True
        End If

        If g.GetValue("TipoDocumento") = enumBdgTipoDocumento.bdgtpdoEntradaUva AndAlso Length(g.GetValue("NDocumento")) > 0 Then
            g.UiCommandManager1.Commands(Me.cnABRIR_ENTRADA_UVA).IsVisible = True
        End If

        If g.GetValue("TipoDocumento") = enumBdgTipoDocumento.bdgtpdoOperacionTransf AndAlso Length(g.GetValue("NDocumento")) > 0 Then
            g.UiCommandManager1.Commands(Me.cnABRIR_OPERACION).IsVisible = True
        End If

        If g.GetValue("TipoDocumento") = enumBdgTipoDocumento.bdgtpdoMovimiento AndAlso Length(g.GetValue("IDDocumentoInt")) > 0 Then
            g.UiCommandManager1.Commands(Me.cnABRIR_MOVIMIENTO).IsVisible = True
        End If

        ' Only the article and client checks test Columns.Contains first, so only those two
        ' tolerate a grid that lacks the column.
        If g.Columns.Contains("IDArticulo") AndAlso Length(g.GetValue("IDArticulo")) > 0 Then
            g.UiCommandManager1.Commands(Me.cnABRIR_ARTICULO).IsVisible = True
        End If

        If g.Columns.Contains("IDCliente") AndAlso Length(g.GetValue("IDCliente")) > 0 Then
            g.UiCommandManager1.Commands(Me.cnABRIR_CLIENTE).IsVisible = True
        End If

        If Length(g.GetValue("NumOpTransformacion")) > 0 Then g.UiCommandManager1.Commands(Me.cnFiltrarPorNumOpTransformacion).IsVisible = True

        ' Only an aggregate row offers the delete-aggregate command.
        If g.GetValue("EsAgregado") = True Then
            g.UiCommandManager1.Commands(Me.cnELIMINAR_AGREGADO).IsVisible = True
        End If


    End Sub
    ''' <summary>
    ''' Builds up to three translated lines from the row's error code, description and position,
    ''' skipping any empty one. For example, a row with only DescripcionError "X" yields
    ''' "Descripción: X" followed by a newline. When all three are empty, no dialog opens.
    ''' </summary>
    Protected Overridable Sub MostrarTextoError(ByVal g As Grid)
        Dim sTextoError As String = String.Empty
        ' Length returns a number used directly as the If condition, so any nonzero length counts
        ' as True.
        If Length(g.GetValue("CodigoError")) Then sTextoError &= ExpertisApp.Traslate("Código error:") & Space(1) & g.GetValue("CodigoError") & System.Environment.NewLine
        If Length(g.GetValue("DescripcionError")) Then sTextoError &= ExpertisApp.Traslate("Descripción:") & Space(1) & g.GetValue("DescripcionError") & System.Environment.NewLine
        ' The position line is appended without a trailing newline, so the text never ends with an
        ' empty line when this field is present.
        If Length(g.GetValue("PosicionError")) Then sTextoError &= ExpertisApp.Traslate("Posición:") & Space(1) & g.GetValue("PosicionError")
        If Length(sTextoError) > 0 Then
            Dim frmTexto As New FormularioTexto
            frmTexto.Texto = sTextoError
            frmTexto.SoloLectura = True
            frmTexto.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Picks the row's IconEstado image by priority: error (0), then simulated (3) when Test is set
    ''' and NumAsiento is filled, then presented (4), otherwise no image (-1). A row with both
    ''' DescripcionError and NumAsiento gets 0 because the error is checked first. A Test row
    ''' without NumAsiento gets -1.
    ''' </summary>
    Protected Overridable Sub AplicarFormatoError(ByVal g As Grid, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs)
        ' Rows with no underlying DataRow keep their icon untouched.
        If e Is Nothing OrElse e.Row.DataRow Is Nothing Then Exit Sub
        If Length(e.Row.DataRow("DescripcionError")) > 0 Then
            e.Row.Cells("IconEstado").ImageIndex = 0 'Error
        ElseIf e.Row.DataRow("Test") AndAlso Length(e.Row.DataRow("NumAsiento")) > 0 Then
            e.Row.Cells("IconEstado").ImageIndex = 3 'Simulado
        ElseIf Length(e.Row.DataRow("NumAsiento")) > 0 Then
            e.Row.Cells("IconEstado").ImageIndex = 4 'Presentado
        Else
            e.Row.Cells("IconEstado").ImageIndex = -1
        End If
    End Sub
    Protected Overridable Sub ActiveExecuteActions()
        If Me.cboSynolor.SelectedIndex <> -1 Then
            ' Disabled first and re-enabled only when the selected SYNOLOR has no opening movement
            ' yet, so it can be loaded at most once per SYNOLOR. With no SYNOLOR selected, the command
            ' keeps its current state.
            Me.ExecuteActions.Commands(Me.cnACCION_CARGAR_MOVIMIENTO_APERTURA).Enabled = Janus.Windows.UI.InheritableBoolean.False
            ' The existence check runs through ExpertisApp.ExecuteTask with the selected SYNOLOR
            ' value converted to a string.
            If Not ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf BdgSilicieAsiento.ExisteMovimientoApertura, CStr(Me.cboSynolor.Value)) Then
                Me.ExecuteActions.Commands(Me.cnACCION_CARGAR_MOVIMIENTO_APERTURA).Enabled = Janus.Windows.UI.InheritableBoolean.True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keeps the detail panel in step with the current row. The panel is hidden when "ver detalle"
    ''' is unchecked or the grid is empty. Otherwise, when the row has an IDAsiento, AsientoDetalle
    ''' moves to that entry and the "DetalleAsiento" tab is forced to the front. With an empty
    ''' IDAsiento, the panel is left as it was.
    ''' </summary>
    Protected Overridable Sub LoadAsientoDetalle()
        If Not Me.chkVerDetalle.Checked OrElse Grid.RecordCount = 0 Then
            MyAdditionalPanel.Visible = False
        Else
            If Length(Grid.GetValue("IDAsiento")) Then
                If Not MyAdditionalPanel.Visible Then MyAdditionalPanel.Visible = True
                AsientoDetalle.GoToRecord(Grid.GetValue("IDAsiento"))
                SeleccionarPanel(MyAdditionalPanel, "DetalleAsiento", True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' For an aggregate row, loads the records it aggregates into GridDetalleAgregado. The query is
    ''' keyed by the row's IdAsiento and the grid's view name and runs through ExecuteTask. Any
    ''' other row clears the grid.
    ''' </summary>
    Protected Overridable Sub LoadDetalleAgregados()
        Dim dr As BdgSilicieAsiento.dataRegistrosQueAgrega
        If Grid.GetValue("EsAgregado") = True Then
            dr = New BdgSilicieAsiento.dataRegistrosQueAgrega(Grid.GetValue("IdAsiento"), Me.GridDetalleAgregado.ViewName)
            Me.GridDetalleAgregado.DataSource = ExpertisApp.ExecuteTask(Of BdgSilicieAsiento.dataRegistrosQueAgrega, DataTable)(AddressOf BdgSilicieAsiento.RegistrosQueAgrega, dr)
        Else
            Me.GridDetalleAgregado.DataSource = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Always unpins the group (AutoHide = False). The named tab is selected when Forzar is True,
    ''' or when the group was auto-hidden. If Forzar is False and the group was already pinned, the
    ''' current tab stays. Tab names match case-insensitively because of Option Compare Text, so
    ''' "detalleasiento" finds "DetalleAsiento". The loop stops at the first match, and a name that
    ''' matches no tab changes nothing.
    ''' </summary>
    Protected Overridable Sub SeleccionarPanel(ByVal AdditionalPanel As Janus.Windows.UI.Dock.UIPanelGroup, ByVal PANEL As String, ByVal Forzar As Boolean)
        If Not Forzar AndAlso AdditionalPanel.AutoHide Then
            Forzar = True
            If Not AdditionalPanel.AutoHide AndAlso AdditionalPanel.SelectedPanel.Text <> PANEL Then Forzar = False
        End If
        AdditionalPanel.AutoHide = False
        For i As Integer = 0 To AdditionalPanel.Panels.Count - 1
            If Forzar AndAlso AdditionalPanel.Panels(i).Text = PANEL Then
                AdditionalPanel.SelectedPanel = AdditionalPanel.Panels(i)
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs when AsientoDetalle raises RefrescarFormulario. Checks are cleared before the query is
    ''' re-run by clicking ExecuteQuery, so no stale selection carries over to the reloaded rows.
    ''' </summary>
    Protected Overridable Sub RefrescarFormulario() Handles AsientoDetalle.RefrescarFormulario
        Me.UnCheckAllRecords()
        Me.ExecuteQuery.InvokeOnClick()
    End Sub
    ''' <summary>
    ''' Flips the totals frame's visibility and returns the icon for the new state, so callers can
    ''' update the toggle button in one call.
    ''' </summary>
    Public Overridable Function MostrarOcultarTotales() As System.Drawing.Icon
        fraEstados.Visible = Not fraEstados.Visible
        Return Me.MostrarOcultarTotalesIcono()
    End Function
    ''' <summary>
    ''' Shows clipboard_empty.ico while the frame is visible and clipboard.ico while it is hidden.
    ''' </summary>
    Public Overridable Function MostrarOcultarTotalesIcono() As System.Drawing.Icon
        If fraEstados.Visible Then
            Return ExpertisApp.GetIcon("clipboard_empty.ico", Nothing)
        Else
            Return ExpertisApp.GetIcon("clipboard.ico", Nothing)
        End If
    End Function
    ''' <summary>
    ''' Groups every row of the main grid's DataTable by nine keys (SYNOLOR, epigraph, model,
    ''' movement type and its description, product fields) and sums the four volume columns per
    ''' group. For example, two rows with equal keys and Litros 100 and 50 become one row with
    ''' Litros 150.
    ''' </summary>
    Protected Overridable Sub CargarGridTotales()
        'aqui cargamos datos de ingreso y de salida sobre una query auxiliar

        Dim Table As New DataTable
        Table.Columns.Add("SYNOLOREs", GetType(String))
        Table.Columns.Add("CodigoEpigrafe", GetType(String))
        Table.Columns.Add("IDModelo", GetType(String))
        Table.Columns.Add("TipoMovimiento", GetType(String))
        Table.Columns.Add("DescTipoMovimiento", GetType(String))
        Table.Columns.Add("ProductoTotales", GetType(String))
        Table.Columns.Add("ClaveProducto", GetType(String))
        Table.Columns.Add("DescClaveProducto", GetType(String))
        Table.Columns.Add("RefProducto", GetType(String))
        Table.Columns.Add("Litros", GetType(Double))
        Table.Columns.Add("LitrosExistencias", GetType(Double))
        Table.Columns.Add("Hectolitros", GetType(Double))
        Table.Columns.Add("HectolitrosExistencias", GetType(Double))

        ' With no data source or zero rows, the totals grid is cleared instead of bound to an
        ' empty table.
        If Grid.DataSource IsNot Nothing AndAlso CType(Grid.DataSource, DataTable).Rows.Count > 0 Then
            Dim det = From detReg In CType(Grid.DataSource, DataTable) _
                      Group detReg By SYNOLOREs = detReg.Item("SYNOLOREs"), _
                                      CodigoEpigrafe = detReg.Item("CodigoEpigrafe"), _
                                      IDModelo = detReg.Item("IdModelo"), _
                                      IDModeloTipoMovimiento = detReg.Item("IdModeloTipoMovimiento"), _
                                      DescModeloTipoMovimiento = detReg.Item("DescModeloTipoMovimiento"), _
                                      ProductoTotales = detReg.Item("ProductoTotales"), _
                                      ClaveProducto = detReg.Item("ClaveProducto"), _
                                      DescClaveProducto = detReg.Item("DescClaveProducto"), _
                                      RefProducto = detReg.Item("RefProducto") _
                      Into Registros = Group _
                      Select SYNOLOREs, _
                             CodigoEpigrafe, _
                             IDModelo, _
                             IDModeloTipoMovimiento, _
                             DescModeloTipoMovimiento, _
                             ProductoTotales, _
                             ClaveProducto, _
                             DescClaveProducto, _
                             RefProducto, _
                             Litros = Registros.Sum(Function(x) CDbl(x.Item("Litros"))), _
                             LitrosExistencias = Registros.Sum(Function(x) CDbl(x.Item("LitrosExistencias"))), _
                             Hectolitros = Registros.Sum(Function(x) CDbl(x.Item("Hectolitros"))), _
                             HectolitrosExistencias = Registros.Sum(Function(x) CDbl(x.Item("HectolitrosExistencias")))


            ' Rows.Add is positional, so the value order must match the Columns.Add order above.
            ' This is how IDModeloTipoMovimiento and DescModeloTipoMovimiento land in the
            ' TipoMovimiento and DescTipoMovimiento columns. Item is late-bound over the anonymous
            ' group type.
            For Each Item As Object In det
                Table.Rows.Add(Item.SYNOLOREs, Item.CodigoEpigrafe, Item.IDModelo, Item.IDModeloTipoMovimiento, Item.DescModeloTipoMovimiento, Item.ProductoTotales, Item.ClaveProducto, Item.DescClaveProducto, Item.RefProducto, Item.Litros, Item.LitrosExistencias, Item.Hectolitros, Item.HectolitrosExistencias)
            Next

            Me.GridTotales.DataSource = Table
        Else
            Me.GridTotales.DataSource = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Like CargarGridTotales, but over the checked records only. The grouping key here has twelve
    ''' fields, including FechaMovimiento, UnidadMedida and GradoAlcoholico. Checked rows that
    ''' differ only in date or alcoholic grade therefore stay as separate aggregate rows.
    ''' </summary>
    Protected Overridable Sub CargarGridAgregados()
        'aqui cargamos datos de ingreso y de salida sobre una query auxiliar

        Dim Table As New DataTable
        Table.Columns.Add("SYNOLOREs", GetType(String))
        Table.Columns.Add("FechaMovimientoAgregado", GetType(Date))
        Table.Columns.Add("Epigrafe", GetType(String))
        Table.Columns.Add("CodigoEpigrafe", GetType(String))
        Table.Columns.Add("CodigoNC", GetType(String))
        Table.Columns.Add("RefProducto", GetType(String))
        Table.Columns.Add("ClaveProducto", GetType(String))
        Table.Columns.Add("DescClaveProducto", GetType(String))
        Table.Columns.Add("TipoMovimiento", GetType(String))
        Table.Columns.Add("DescTipoMovimiento", GetType(String))
        Table.Columns.Add("UnidadMedida", GetType(String))
        Table.Columns.Add("Litros", GetType(Double))
        Table.Columns.Add("LitrosExistencias", GetType(Double))
        Table.Columns.Add("Hectolitros", GetType(Double))
        Table.Columns.Add("HectolitrosExistencias", GetType(Double))
        ' GradoAlcoholico is a grouping key but comes last among the columns, and the Rows.Add
        ' call below passes it last to match.
        Table.Columns.Add("GradoAlcoholico", GetType(Double))

        ' With no checked records, the aggregates grid is cleared.
        If Me.CheckedRecords IsNot Nothing AndAlso Me.CheckedRecords.Rows.Count > 0 Then
            Dim det = From detReg In Me.CheckedRecords _
                      Group detReg By SYNOLOREs = detReg.Item("SYNOLOREs"), _
                                      FechaMovimiento = detReg.Item("FechaMovimiento"), _
                                      Epigrafe = detReg.Item("Epigrafe"), _
                                      CodigoEpigrafe = detReg.Item("CodigoEpigrafe"), _
                                      CodigoNC = detReg.Item("CodigoNC"), _
                                      RefProducto = detReg.Item("RefProducto"), _
                                      ClaveProducto = detReg.Item("ClaveProducto"), _
                                      DescClaveProducto = detReg.Item("DescClaveProducto"), _
                                      TipoMovimiento = detReg.Item("TipoMovimiento"), _
                                      DescTipoMovimiento = detReg.Item("DescTipoMovimiento"), _
                                      UnidadMedida = detReg.Item("UnidadMedida"), _
                                      GradoAlcoholico = detReg.Item("GradoAlcoholico") _
                      Into Registros = Group _
                      Select SYNOLOREs, _
                             FechaMovimientoAgregado = FechaMovimiento, _
                             Epigrafe, _
                             CodigoEpigrafe, _
                             CodigoNC, _
                             RefProducto, _
                             ClaveProducto, _
                             DescClaveProducto, _
                             TipoMovimiento, _
                             DescTipoMovimiento, _
                             UnidadMedida, _
                             GradoAlcoholico, _
                             Litros = Registros.Sum(Function(x) CDbl(x.Item("Litros"))), _
                             LitrosExistencias = Registros.Sum(Function(x) CDbl(x.Item("LitrosExistencias"))), _
                             Hectolitros = Registros.Sum(Function(x) CDbl(x.Item("Hectolitros"))), _
                             HectolitrosExistencias = Registros.Sum(Function(x) CDbl(x.Item("HectolitrosExistencias")))


            For Each Item As Object In det
                Table.Rows.Add(Item.SYNOLOREs, Item.FechaMovimientoAgregado, Item.Epigrafe, Item.CodigoEpigrafe, Item.CodigoNC, Item.RefProducto, Item.ClaveProducto, Item.DescClaveProducto, Item.TipoMovimiento, Item.DescTipoMovimiento, Item.UnidadMedida, Item.Litros, Item.LitrosExistencias, Item.Hectolitros, Item.HectolitrosExistencias, Item.GradoAlcoholico)
            Next

            Me.GridAgregados.DataSource = Table
        Else
            Me.GridAgregados.DataSource = Nothing
        End If

    End Sub

#Region " Controles Frames, paneles , gets/sets "
#End Region

#Region "Gestion Formulario"
    ''' <summary>
    ''' Runs the setup only at run time, never in the designer. ERP data, enums, toolbar and grid
    ''' actions, and panels load first; then the default model, NIF, establishment SYNOLOR and the
    ''' initial filter. mIsLoaded is set after these and before the aggregate-detail grid is
    ''' formatted and the totals visibility is applied.
    ''' </summary>
    Protected Overridable Sub CIBdgSilicieAsiento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            ' Passes lblModoPruebas to GeneralSilicie.FormatearEntornoPruebas before anything else
            ' loads.
            Call GeneralSilicie.FormatearEntornoPruebas(lblModoPruebas)

            LoadErpData()
            LoadEnums()
            LoadToolbarActions()
            LoadGridActions()
            LoadAdditionalPanel()
            LoadAdditionalPanelWidth()

            LoadModeloPredeterminado()
            LoadNifEstablecimiento()
            LoadSynolorEstablecimiento()
            LoadInitFilterCriteria()

            Me.mIsLoaded = True

            FormateaGrdDetalleAgregado()
            GetMostrarOcultarTotales()

        End If
    End Sub


#End Region

End Class
