' Looks up the traceability of a single lot of an article. The user picks an article, limited to
' those managed by lot, and one of its lots; each query checks both are filled, runs the
' GetTrazabilidadLote task and binds its origin movements, destination movements and article stock
' to three grids on separate tabs. On load the form reads the dual-unit parameter, fills the
' movement-type value lists, registers the grid context actions and shows or hides the
' second-quantity columns, in that order. The shared actions and the primary object both follow
' whichever tab is selected. Option Compare Text makes string comparisons in this file, such as
' the tab key checks, ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Janus.Windows.GridEX

Public Class CITrazabilidadLote
    Inherits CIMntoBase

#Region " Declaraciones "
    ''' <summary>
    ''' Last article accepted by AdvArticulo_SelectionChanged, so the lot is cleared only when the
    ''' article really changes and not on every selection event.
    ''' </summary>
    Protected mIdArticulo As String
    ''' <summary>
    ''' Filled by LoadErpData; SettingSegundaUnidad reads it, so it must run after LoadErpData, as
    ''' the Load handler does.
    ''' </summary>
    Protected mGestionDobleUnidad As Boolean
#End Region

#Region " Carga de datos "

    Protected Overridable Sub LoadErpData()
        Dim oParam As New Business.General.Parametro
        mGestionDobleUnidad = oParam.GestionDobleUnidad()
    End Sub

    ''' <summary>
    ''' Both movement grids use the same enumTipoMovimiento list, so IDTipoMovimiento codes display
    ''' as names in either tab.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        EnumData.PopulateValueList("enumTipoMovimiento", GrdOrigen.Columns("IDTipoMovimiento"))
        EnumData.PopulateValueList("enumTipoMovimiento", GrdDestino.Columns("IDTipoMovimiento"))
    End Sub

#End Region

#Region " Direccionamiento "

    ''' <summary>
    ''' The action captions double as command keys: the MouseUp handlers enable or disable "Ver
    ''' Albaran Compra", "Ver Albaran Venta" and "Ver Orden Fabricación" by these exact names.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()
        LoadGridActionsOrigen()
        LoadGridActionsDestino()
        LoadGridActionsStock()
    End Sub

    Protected Overridable Sub LoadGridActionsOrigen()
        GrdOrigen.Actions.Add("Ver Artículo", AddressOf AccionGridVerArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
        GrdOrigen.Actions.Add("Ver Albaran Compra", AddressOf AccionGridVerAlbaranCompra, ExpertisApp.GetIcon("xAlbaranCompra.ico"))
        GrdOrigen.Actions.Add("Ver Albaran Venta", AddressOf AccionGridVerAlbaranVenta, ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
        GrdOrigen.Actions.Add("Ver Orden Fabricación", AddressOf AccionGridVerOrdenFabricacion, ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
    End Sub

    Protected Overridable Sub LoadGridActionsDestino()
        GrdDestino.Actions.Add("Ver Artículo", AddressOf AccionGridVerArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
        GrdDestino.Actions.Add("Ver Albaran Compra", AddressOf AccionGridVerAlbaranCompra, ExpertisApp.GetIcon("xAlbaranCompra.ico"))
        GrdDestino.Actions.Add("Ver Albaran Venta", AddressOf AccionGridVerAlbaranVenta, ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
        GrdDestino.Actions.Add("Ver Orden Fabricación", AddressOf AccionGridVerOrdenFabricacion, ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
    End Sub

    Protected Overridable Sub LoadGridActionsStock()
        ' The stock grid only gets the article action, which is why the document handlers below
        ' check only the origin and destination tabs.
        GrdStock.Actions.Add("Ver Artículo", AddressOf AccionGridVerArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
    End Sub

    ''' <summary>
    ''' One handler serves all three grids and reads IDArticulo from the current row of the grid
    ''' whose tab is selected; any other tab does nothing.
    ''' </summary>
    Protected Overridable Sub AccionGridVerArticulo()
        Dim TabKey As String = TabTrazabilidad.SelectedTab.Key
        If TabKey = TabPageOrigen.Key Then
            General.AccionVerArticulo(GrdOrigen.GetValue("IDArticulo"))
        ElseIf TabKey = TabPageDestino.Key Then
            General.AccionVerArticulo(GrdDestino.GetValue("IDArticulo"))
        ElseIf TabKey = TabPageStock.Key Then
            General.AccionVerArticulo(GrdStock.GetValue("IDArticulo"))
        End If
    End Sub

    ''' <summary>
    ''' Only the movement grids carry IDDocumento, so the stock tab is not handled here or in the
    ''' next two actions.
    ''' </summary>
    Protected Overridable Sub AccionGridVerAlbaranCompra()
        Dim TabKey As String = TabTrazabilidad.SelectedTab.Key
        If TabKey = TabPageOrigen.Key Then
            General.AccionVerAlbaranCompra(GrdOrigen.GetValue("IDDocumento"))
        ElseIf TabKey = TabPageDestino.Key Then
            General.AccionVerAlbaranCompra(GrdDestino.GetValue("IDDocumento"))
        End If
    End Sub

    Protected Overridable Sub AccionGridVerAlbaranVenta()
        Dim TabKey As String = TabTrazabilidad.SelectedTab.Key
        If TabKey = TabPageOrigen.Key Then
            General.AccionVerAlbaranVenta(GrdOrigen.GetValue("IDDocumento"))
        ElseIf TabKey = TabPageDestino.Key Then
            General.AccionVerAlbaranVenta(GrdDestino.GetValue("IDDocumento"))
        End If
    End Sub

    Protected Overridable Sub AccionGridVerOrdenFabricacion()
        Dim TabKey As String = TabTrazabilidad.SelectedTab.Key
        If TabKey = TabPageOrigen.Key Then
            General.AccionVerOrdenFabricacion(GrdOrigen.GetValue("IDDocumento"))
        ElseIf TabKey = TabPageDestino.Key Then
            General.AccionVerOrdenFabricacion(GrdDestino.GetValue("IDDocumento"))
        End If
    End Sub

#End Region

#Region " Presentación "

    ''' <summary>
    ''' Each helper first checks that its second-unit column exists, so grid layouts without one are
    ''' left unchanged.
    ''' </summary>
    Protected Overridable Sub SettingSegundaUnidad()
        SettingSegundaUnidadOrigen()
        SettingSegundaUnidadDestino()
        SettingSegundaUnidadStock()
    End Sub

    Protected Overridable Sub SettingSegundaUnidadOrigen()
        If GrdOrigen.Columns.Contains("Cantidad2") Then
            GrdOrigen.Columns("Cantidad2").Visible = mGestionDobleUnidad
            ' Places the second quantity directly after the first, e.g. Cantidad at position 4
            ' puts Cantidad2 at 5.
            GrdOrigen.Columns("Cantidad2").Position = GrdOrigen.Columns("Cantidad").Position + 1
        End If
    End Sub

    Protected Overridable Sub SettingSegundaUnidadDestino()
        If GrdDestino.Columns.Contains("Cantidad2") Then
            GrdDestino.Columns("Cantidad2").Visible = mGestionDobleUnidad
            GrdDestino.Columns("Cantidad2").Position = GrdDestino.Columns("Cantidad").Position + 1
        End If
    End Sub

    Protected Overridable Sub SettingSegundaUnidadStock()
        If GrdStock.Columns.Contains("StockFisico2") Then
            GrdStock.Columns("StockFisico2").Visible = mGestionDobleUnidad
            ' Same placement rule as the movement grids, using StockFisico2 next to StockFisico.
            GrdStock.Columns("StockFisico2").Position = GrdStock.Columns("StockFisico").Position + 1
        End If
    End Sub

#End Region

#Region " Filtrado de Datos "

    ''' <summary>
    ''' The article is checked first, so with both fields empty only the article message is shown;
    ''' the lot is checked only once an article is present.
    ''' </summary>
    Protected Overridable Function IsValidFilter() As Boolean
        If Length(AdvArticulo.Value) = 0 Then
            ExpertisApp.GenerateMessage("El Artículo es una dato obligatorio para filtrar.")
            Return False
        ElseIf Length(AdvLote.Value) = 0 Then
            ExpertisApp.GenerateMessage("El Lote es una dato obligatorio para filtrar.")
            Return False
        Else
            Return True
        End If
    End Function

#End Region

#Region " Setting Primary Object "

    Protected Overridable Sub SetPrimaryObject()
        ' Makes the grid of the visible tab the primary object, so base-form operations act on
        ' what the user sees.
        Dim TabKey As String = TabTrazabilidad.SelectedTab.Key
        If TabKey = TabPageOrigen.Key Then
            SetCIPrimaryObject(GrdOrigen)
        ElseIf TabKey = TabPageDestino.Key Then
            SetCIPrimaryObject(GrdDestino)
        ElseIf TabKey = TabPageStock.Key Then
            SetCIPrimaryObject(GrdStock)
        End If
    End Sub

#End Region

#Region " Eventos "

    Protected Overridable Sub CITrazabilidadLote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Skipped in the designer so parameter reads and grid setup run only at runtime.
        If Not Me.DesignMode Then
            LoadErpData()
            LoadEnums()
            LoadGridActions()
            SettingSegundaUnidad()
        End If
    End Sub

    Protected Overridable Sub CITrazabilidadLote_QueryExecuting(ByVal sender As System.Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' An invalid filter cancels the query, so no task runs and the grids keep their previous
        ' data.
        e.Cancel = Not IsValidFilter()
        If Not e.Cancel Then
            Dim CriteriosFiltrado As New TrazabilidadDatos(AdvArticulo.Value, AdvLote.Value)
            ' The task returns all three result sets at once; each grid is rebound from the same
            ' result, so the tabs always show the same article and lot.
            Dim CriteriosResultado As TrazabilidadResultado = ExpertisApp.ExecuteTask(Of TrazabilidadDatos, TrazabilidadResultado)(AddressOf TrazabilidadLote.GetTrazabilidadLote, CriteriosFiltrado)
            GrdOrigen.DataSource = CriteriosResultado.MovimientosOrigen
            GrdDestino.DataSource = CriteriosResultado.MovimientosDestino
            GrdStock.DataSource = CriteriosResultado.StockArticulos
        End If
    End Sub

    Protected Overridable Sub TabTrazabilidad_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabTrazabilidad.SelectedTabChanged
        SetPrimaryObject()
    End Sub

    Protected Overridable Sub GrdOrigen_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GrdOrigen.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            ' Length is used as a Boolean here, so any non-empty Color counts as true; rows
            ' without a Color keep the grid's default style.
            If Length(e.Row.Cells("Color").Value) Then
                e.Row.RowStyle = New Janus.Windows.GridEX.GridEXFormatStyle
                ' Color holds a Win32 color value, which FromWin32 turns into a
                ' System.Drawing.Color.
                e.Row.RowStyle.BackColor = System.Drawing.ColorTranslator.FromWin32(e.Row.Cells("Color").Value)
            End If
        End If
    End Sub

    Protected Overridable Sub GrdOrigen_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrdOrigen.MouseUp
        With GrdOrigen
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' IIf(Not X, False, True) equals X: purchase delivery view is enabled only when
                ' the row has a document and its movement type is AlbaranCompra; the same holds
                ' for sales deliveries below.
                .UiCommandManager1.Commands("Ver Albaran Compra").IsEnabled = IIf(Not ((Length(.GetValue("IDDocumento")) > 0) AndAlso _
                (.GetValue("IDTipoMovimiento") = enumTipoMovimiento.AlbaranCompra)), False, True)
                .UiCommandManager1.Commands("Ver Albaran Venta").IsEnabled = IIf(Not ((Length(.GetValue("IDDocumento")) > 0) AndAlso _
                (.GetValue("IDTipoMovimiento") = enumTipoMovimiento.AlbaranVenta)), False, True)
                ' Manufacturing orders apply to both phase start and phase end movements, and
                ' again only when the row has a document.
                .UiCommandManager1.Commands("Ver Orden Fabricación").IsEnabled = IIf( _
                (Length(.GetValue("IDDocumento")) > 0) AndAlso _
                ((.GetValue("IDTipoMovimiento") = enumTipoMovimiento.InicioFase) OrElse _
                (.GetValue("IDTipoMovimiento") = enumTipoMovimiento.FinalFase)), True, False)
            End If
        End With
    End Sub

    Protected Overridable Sub GrdDestino_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GrdDestino.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            If Length(e.Row.Cells("Color").Value) Then
                e.Row.RowStyle = New Janus.Windows.GridEX.GridEXFormatStyle
                e.Row.RowStyle.BackColor = System.Drawing.ColorTranslator.FromWin32(e.Row.Cells("Color").Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the origin grid's right-click logic, using the current row of the destination grid.
    ''' </summary>
    Protected Overridable Sub GrdDestino_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrdDestino.MouseUp
        With GrdDestino
            If e.Button = Windows.Forms.MouseButtons.Right Then
                .UiCommandManager1.Commands("Ver Albaran Compra").IsEnabled = IIf(Not ((Length(.GetValue("IDDocumento")) > 0) AndAlso _
                (.GetValue("IDTipoMovimiento") = enumTipoMovimiento.AlbaranCompra)), False, True)
                .UiCommandManager1.Commands("Ver Albaran Venta").IsEnabled = IIf(Not ((Length(.GetValue("IDDocumento")) > 0) AndAlso _
                (.GetValue("IDTipoMovimiento") = enumTipoMovimiento.AlbaranVenta)), False, True)
                .UiCommandManager1.Commands("Ver Orden Fabricación").IsEnabled = IIf( _
                (Length(.GetValue("IDDocumento")) > 0) AndAlso _
                ((.GetValue("IDTipoMovimiento") = enumTipoMovimiento.InicioFase) OrElse _
                (.GetValue("IDTipoMovimiento") = enumTipoMovimiento.FinalFase)), True, False)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same Color-driven row styling as the two movement grids.
    ''' </summary>
    Protected Overridable Sub GrdStock_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GrdStock.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            If Length(e.Row.Cells("Color").Value) Then
                e.Row.RowStyle = New Janus.Windows.GridEX.GridEXFormatStyle
                e.Row.RowStyle.BackColor = System.Drawing.ColorTranslator.FromWin32(e.Row.Cells("Color").Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only articles with GestionStockPorLotes set can be chosen, since traceability is by lot.
    ''' </summary>
    Protected Overridable Sub AdvArticulo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvArticulo.SetPredefinedFilter
        e.Filter.Add(New Engine.BooleanFilterItem("GestionStockPorLotes", True))
    End Sub

    Protected Overridable Sub AdvArticulo_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvArticulo.SelectionChanged
        ' Switching from one article to another clears the lot, so a lot of the previous article
        ' cannot stay selected with the new one.
        If AreDifferents(mIdArticulo, AdvArticulo.Value) Then
            mIdArticulo = AdvArticulo.Value
            If Length(AdvLote.Value) Then AdvLote.Value = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Lots are filtered by the chosen article when there is one; ForcePredefinedFilter is set in
    ''' every case, and with no article no IDArticulo filter is added.
    ''' </summary>
    Protected Overridable Sub AdvLote_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvLote.SetPredefinedFilter
        If Length(AdvArticulo.Value) Then
            e.Filter.Add(New Engine.StringFilterItem("IDArticulo", AdvArticulo.Value))
        End If
        e.ForcePredefinedFilter = True
    End Sub

#End Region

End Class
