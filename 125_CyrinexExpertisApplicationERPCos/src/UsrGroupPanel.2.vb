' A user control that compares two cost calculations of one parent article, a standard cost and a
' last cost, across four panels: materials, internal operations, subcontracted operations and
' miscellaneous. Callers set the article through IDArticulo and mark the data stale through
' Navigated. Grids are not loaded eagerly; switching the left panel runs that panel's loader when
' its refresh flag is set. Each loader builds two filters on the same article, one per
' calculation-date combo, and runs a history query through ExpertisApp.ExecuteTask, binding the
' results to the paired Std and Ult grids. Option Compare Text makes string comparisons, including
' the panel-name Select Case, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio.ArticuloCosteEstandar

Partial Public Class UsrGroupPanel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Only stores the article code and reloads nothing. While it is empty, every LoadGrids method
    ''' returns without touching its grids.
    ''' </summary>
    Public WriteOnly Property IDArticulo() As String
        Set(ByVal Value As String)
            mstrArticulo = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies one value into the general flag and all four per-panel refresh flags, so setting True
    ''' makes each panel reload the next time it is selected.
    ''' </summary>
    Public WriteOnly Property Navigated() As Boolean
        Set(ByVal value As Boolean)
            blnNavigated = value
            blnRefreshOpInt = value
            blnRefreshOpExt = value
            blnRefreshVar = value
            blnRefreshMat = value
        End Set
    End Property

    ''' <summary>
    ''' Adds one format style per row, named "FMT" followed by that row's IDTipoArticulo, so a type
    ''' "01" yields "FMT01". A Nothing or empty table adds no styles.
    ''' </summary>
    Public Sub CreateFormatStyles(ByRef grx As Janus.Windows.GridEX.GridEX, ByVal dt As DataTable)
        Dim FmtColl As Janus.Windows.GridEX.GridEXFormatStyleCollection
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            FmtColl = grx.FormatStyles
            For Each rowArt As DataRow In dt.Rows
                FmtColl.Add("FMT" & rowArt("IDTipoArticulo"))
            Next
        End If
    End Sub

    Private Sub uiPanelLeft_SelectedPanelChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.PanelActionEventArgs) Handles uiPanelLeft.SelectedPanelChanged
        ' Panel names not listed here fall through and load nothing.
        Select Case e.Panel.Name
            Case "uiPanelMateriales"
                If blnRefreshMat Then LoadGridsMateriales()
            Case "uiPanelProcesos"
                If blnRefreshOpInt Then LoadGridsOpInternas()
            Case "uiPanelSubcontrataciones"
                If blnRefreshOpExt Then LoadGridsOpExternas()
            Case "uiPanelVarios"
                If blnRefreshVar Then LoadGridsVarios()
        End Select
    End Sub

    ''' <summary>
    ''' Loads the materials history twice with the same column list, once for the standard-cost date
    ''' and once for the last-cost date, so both grids share one layout.
    ''' </summary>
    Sub LoadGridsMateriales()
        Dim strColumnsStd As String
        Dim dtStd As DataTable
        Dim dtUlt As DataTable
        Dim fltStd As Filter
        Dim fltUlt As Filter
        ' Without an article there is nothing to filter on, so the grids keep whatever they showed
        ' before.
        If Length(mstrArticulo) > 0 Then
            strColumnsStd = "Nivel,Tipo,IDComponente,DescComponente,Cantidad,CantidadAcumulada,Merma,CosteStdA,PrecioEstandarA,CosteMatStdA,CosteOpeStdA,CosteExtStdA,CosteVarStdA,CosteTotal,CosteDirectoStdA, CosteIndirectoStdA, CosteFijoStdA,CosteVariableStdA,Color"
            fltStd = New Filter
            fltUlt = New Filter
            If Length(mstrArticulo) > 0 Then
                fltStd.Add(New StringFilterItem("IDArticuloPadre", FilterOperator.Equal, mstrArticulo))
                fltUlt.Add(New StringFilterItem("IDArticuloPadre", FilterOperator.Equal, mstrArticulo))
            End If
            ' A date condition is added only when its combo holds a value. With an empty combo,
            ' that query returns rows for every calculation date of the article.
            If Length(cbxFechaCalculoStd.Value) > 0 Then fltStd.Add(New DateFilterItem("FechaCalculo", FilterOperator.Equal, cbxFechaCalculoStd.Value))
            If Length(cbxFechaCalculoUlt.Value) > 0 Then fltUlt.Add(New DateFilterItem("FechaCalculo", FilterOperator.Equal, cbxFechaCalculoUlt.Value))
            Dim dhfStd As New DataHistFilter(strColumnsStd, fltStd, "Orden")
            ' ExecuteTask runs HistoricoMaterialFilter with the filter object and returns a
            ' DataTable, which becomes the grid's data source directly.
            dtStd = ExpertisApp.ExecuteTask(Of DataHistFilter, DataTable)(AddressOf HistoricoMaterialFilter, dhfStd)
            GridMaterialStd.DataSource = dtStd
            GridMaterialStd.Refresh()
            Dim dhfUlt As New DataHistFilter(strColumnsStd, fltUlt, "Orden")
            dtUlt = ExpertisApp.ExecuteTask(Of DataHistFilter, DataTable)(AddressOf HistoricoMaterialFilter, dhfUlt)
            GridMaterialUlt.DataSource = dtUlt
            GridMaterialUlt.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Reads the same operation history as LoadGridsOpExternas but keeps only rows with
    ''' TipoOperacion 0, so the two panels split one source by that column.
    ''' </summary>
    Sub LoadGridsOpInternas()
        Dim strColumnsStd As String
        Dim dtStd As DataTable
        Dim dtUlt As DataTable
        Dim fltStd As Filter
        Dim fltUlt As Filter
        If Length(mstrArticulo) > 0 Then
            ' Unlike the other panels, this column list also includes FechaCalculo.
            strColumnsStd = "FechaCalculo, Nivel,IDArticulo,Secuencia,IDOperacion,DescOperacion, IDCentro,LoteMinimo,TiempoPrep,UdTiempoPrep,TasaPreparacionA,TiempoEjecUnit,UdTiempoEjec,TasaEjecucionA,FactorHombre,TasaMODA,CosteOperacionA,CosteDirectoA,CosteIndirectoA, CosteFijoA,CosteVariableA,Color"
            fltStd = New Filter
            fltUlt = New Filter
            If Length(mstrArticulo) > 0 Then
                fltStd.Add(New StringFilterItem("IDArticuloPadre", FilterOperator.Equal, mstrArticulo))
                fltUlt.Add(New StringFilterItem("IDArticuloPadre", FilterOperator.Equal, mstrArticulo))
            End If
            If Length(cbxFechaCalculoStd.Value) > 0 Then fltStd.Add(New DateFilterItem("FechaCalculo", FilterOperator.Equal, cbxFechaCalculoStd.Value))
            ' Both the standard and last-cost filters get the same TipoOperacion condition,
            ' whatever the date combos hold.
            fltStd.Add(New NumberFilterItem("TipoOperacion", FilterOperator.Equal, 0))
            If Length(cbxFechaCalculoUlt.Value) > 0 Then fltUlt.Add(New DateFilterItem("FechaCalculo", FilterOperator.Equal, cbxFechaCalculoUlt.Value))
            fltUlt.Add(New NumberFilterItem("TipoOperacion", FilterOperator.Equal, 0))
            Dim dhfStd As New DataHistFilter(strColumnsStd, fltStd, "Orden")
            dtStd = ExpertisApp.ExecuteTask(Of DataHistFilter, DataTable)(AddressOf HistoricoOperacionFilter, dhfStd)
            GridOpInternasStd.DataSource = dtStd
            GridOpInternasStd.Refresh()
            Dim dhfUlt As New DataHistFilter(strColumnsStd, fltUlt, "Orden")
            dtUlt = ExpertisApp.ExecuteTask(Of DataHistFilter, DataTable)(AddressOf HistoricoOperacionFilter, dhfUlt)
            GridOpInternasUlt.DataSource = dtUlt
            GridOpInternasUlt.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as LoadGridsOpInternas, but restricted to TipoOperacion 1 and showing IDProveedor
    ''' in place of the time and rate columns.
    ''' </summary>
    Sub LoadGridsOpExternas()
        Dim strColumnsStd As String
        Dim dtStd As DataTable
        Dim dtUlt As DataTable
        Dim fltStd As Filter
        Dim fltUlt As Filter

        If Length(mstrArticulo) > 0 Then
            strColumnsStd = "Nivel,IDArticulo,Secuencia,IDOperacion,DescOperacion,IDCentro,IDProveedor,CosteOperacionA,CosteDirectoA,CosteIndirectoA,CosteFijoA,CosteVariableA,Color"
            fltStd = New Filter
            fltUlt = New Filter
            If Length(mstrArticulo) > 0 Then
                fltStd.Add(New StringFilterItem("IDArticuloPadre", FilterOperator.Equal, mstrArticulo))
                fltUlt.Add(New StringFilterItem("IDArticuloPadre", FilterOperator.Equal, mstrArticulo))
            End If
            If Length(cbxFechaCalculoStd.Value) > 0 Then fltStd.Add(New DateFilterItem("FechaCalculo", FilterOperator.Equal, cbxFechaCalculoStd.Value))
            If Length(cbxFechaCalculoUlt.Value) > 0 Then fltUlt.Add(New DateFilterItem("FechaCalculo", FilterOperator.Equal, cbxFechaCalculoUlt.Value))
            ' Added after the optional date conditions, so the type restriction applies even when
            ' no date is chosen.
            fltStd.Add(New NumberFilterItem("TipoOperacion", FilterOperator.Equal, 1))
            fltUlt.Add(New NumberFilterItem("TipoOperacion", FilterOperator.Equal, 1))
            Dim dhfStd As New DataHistFilter(strColumnsStd, fltStd, "Orden")
            dtStd = ExpertisApp.ExecuteTask(Of DataHistFilter, DataTable)(AddressOf HistoricoOperacionFilter, dhfStd)
            GridOpExternasStd.DataSource = dtStd
            GridOpExternasStd.Refresh()
            Dim dhfUlt As New DataHistFilter(strColumnsStd, fltUlt, "Orden")
            dtUlt = ExpertisApp.ExecuteTask(Of DataHistFilter, DataTable)(AddressOf HistoricoOperacionFilter, dhfUlt)
            GridOpExternasUlt.DataSource = dtUlt
            GridOpExternasUlt.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Uses HistoricoVariosFilter and, unlike the operation panels, adds no type condition beyond
    ''' article and date.
    ''' </summary>
    Sub LoadGridsVarios()
        Dim strColumnsStd As String
        Dim dtStd As DataTable
        Dim dtUlt As DataTable
        Dim fltStd As Filter
        Dim fltUlt As Filter

        If Length(mstrArticulo) > 0 Then
            strColumnsStd = "Nivel,IDArticulo,IDVarios,DescVarios,Tipo,Valor,CosteVariosA,CosteDirectoA,CosteIndirectoA, CosteFijoA,CosteVariableA,Color"
            fltStd = New Filter
            fltUlt = New Filter
            If Length(mstrArticulo) > 0 Then
                fltStd.Add(New StringFilterItem("IDArticuloPadre", FilterOperator.Equal, mstrArticulo))
                fltUlt.Add(New StringFilterItem("IDArticuloPadre", FilterOperator.Equal, mstrArticulo))
            End If
            If Length(cbxFechaCalculoStd.Value) > 0 Then fltStd.Add(New DateFilterItem("FechaCalculo", FilterOperator.Equal, cbxFechaCalculoStd.Value))
            If Length(cbxFechaCalculoUlt.Value) > 0 Then fltUlt.Add(New DateFilterItem("FechaCalculo", FilterOperator.Equal, cbxFechaCalculoUlt.Value))
            Dim dhfStd As New DataHistFilter(strColumnsStd, fltStd, "Orden")
            dtStd = ExpertisApp.ExecuteTask(Of DataHistFilter, DataTable)(AddressOf HistoricoVariosFilter, dhfStd)
            GridVariosStd.DataSource = dtStd
            GridVariosStd.Refresh()
            Dim dhfUlt As New DataHistFilter(strColumnsStd, fltUlt, "Orden")
            dtUlt = ExpertisApp.ExecuteTask(Of DataHistFilter, DataTable)(AddressOf HistoricoVariosFilter, dhfUlt)
            GridVariosUlt.DataSource = dtUlt
            GridVariosUlt.Refresh()
        End If
    End Sub

    Private Sub GridMaterialStd_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridMaterialStd.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
        End If
    End Sub

    ''' <summary>
    ''' Captions are set on load through the translation service, not taken from the designer text.
    ''' </summary>
    Private Sub UsrGroupPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadCaptions()
    End Sub

    ''' <summary>
    ''' Each category panel gets its own caption, and each of its Std and Ultimo sub-panels gets the
    ''' same pair of translated labels.
    ''' </summary>
    Private Sub LoadCaptions()
        Me.uiPanelMateriales.Text = ExpertisApp.Traslate("Materiales")
        Me.pnlMaterialesStd.Text = ExpertisApp.Traslate("Coste Estándar")
        Me.pnlMaterialesUltimo.Text = ExpertisApp.Traslate("Último Coste")
        Me.uiPanelProcesos.Text = ExpertisApp.Traslate("Procesos")
        Me.pnlProcesosStd.Text = ExpertisApp.Traslate("Coste Estándar")
        Me.pnlProcesosUltimo.Text = ExpertisApp.Traslate("Último Coste")
        Me.uiPanelSubcontrataciones.Text = ExpertisApp.Traslate("SubContrataciones")
        Me.pnlSubcontratacionesStd.Text = ExpertisApp.Traslate("Coste Estándar")
        Me.pnlSubcontratacionesUltimo.Text = ExpertisApp.Traslate("Último Coste")
        Me.uiPanelVarios.Text = ExpertisApp.Traslate("Varios")
        Me.pnlVariosStd.Text = ExpertisApp.Traslate("Coste Estándar")
        Me.pnlVariosUltimo.Text = ExpertisApp.Traslate("Último Coste")
    End Sub

    Private Sub pnlCostesContainer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlCostesContainer.Resize
        ' Keeps the standard-cost frame at half the container height. CInt rounds halves to the
        ' nearest even integer, so a height of 601 gives 300.5, which becomes 300, while 603 gives
        ' 301.5, which becomes 302.
        Me.FraCosteEstandar.Height = CInt(pnlCostesContainer.Height / 2)
    End Sub

End Class
