' Maintains the "Proceso" type of quality control guidelines for one article, one of its routes
' and one route operation. On load the form sets the guideline type, registers a copy action and
' makes GridPauta the primary object. Choosing an article switches the route search between route
' types and article-specific routes, based on the article's TipoRuta flag, and the route and
' operation searches are then filtered by that choice. Before each query, ComprobarAdvSearch
' checks the three search values against business data and enables or disables TbcPauta, then the
' filter is built from the selected tab. MIntIDRutaOp, set when an operation is picked, feeds
' query filters, grid default values and new comment rows, and Option Compare Text makes every "="
' and "<>" string comparison here case-insensitive.
Option Compare Text

#Region "Imports"
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
#End Region

''' <summary>
''' Specialises the Pautas base form by overriding its load, query, filter-clearing, validation and
''' grid-formatting hooks, so most behaviour runs through base-class events.
''' </summary>
Public Class PautaProceso
    Inherits Pautas

#Region " Constructores "
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

#Region "Carga de datos"

    ''' <summary>
    ''' Called from Pautas_Load after LoadGridActions. It sets the guideline type and visibility
    ''' flag before GridPautaLoadFormat runs; MIntTipoPauta later goes into every TipoPauta filter,
    ''' the copy form and new comment rows.
    ''' </summary>
    Private Sub ConfiguracionPorPrograma()
        Me.MIntTipoPauta = Business.BusinessEnum.enumTipoPautaCalidad.Proceso
        Me.MBlnVisible = True
        GridPautaLoadFormat()
    End Sub

#End Region

    ''' <summary>
    ''' Looks up the article currently in AdvArticulo by IDArticulo. Appending String.Empty turns a
    ''' Nothing value into "", so Length is 0. When no article is chosen, dt is never assigned and
    ''' the function returns Nothing, which is why both callers test for Nothing before reading
    ''' rows.
    ''' </summary>
    Private Function ObtenerdtArticulos() As DataTable
        Dim dt As DataTable
        If Length((AdvArticulo.Value & String.Empty)) > 0 Then
            Dim Art As New Business.Negocio.Articulo
            dt = Art.Filter(New Engine.FilterItem("IDArticulo", Engine.FilterOperator.Equal, AdvArticulo.Value))
        Else
        End If
        Return dt
    End Function

    ''' <summary>
    ''' Copying is allowed only when an article is chosen and GridPauta holds no rows, so copied
    ''' guidelines never mix with existing ones. The destination article, route and operation are
    ''' passed to frmCopiaPauta, and Execute then re-runs the query so the copied rows appear.
    ''' </summary>
    Private Sub AccionCopiaPauta()
        If Length((AdvArticulo.Value & String.Empty)) > 0 Then
            If GridPauta.RecordCount = 0 Then
                Dim frmCopiaPauta As New frmCopiaPauta()
                With frmCopiaPauta
                    .ObjetosVisible = Me.MBlnVisible
                    .TipoPauta = Me.MIntTipoPauta
                    .ArticuloDestino = AdvArticulo.Value & String.Empty
                    .RutaDestino = AdvRuta.Value & Nothing
                    .IDRutaOpDestino = Me.MIntIDRutaOp
                    .AbrirFrmCopiaPauta()
                    Execute()
                End With
            Else
                ExpertisApp.GenerateMessage("El artículo de destino ya tiene una lista de pautas. Para copiar otra lista debe eliminar previamente la lista actual.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("El Artículo es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Reconfigures AdvRuta from the article's TipoRuta flag. When the flag is true, routes come
    ''' from the TipoRuta entity keyed by IDTipoRuta; otherwise they come from ArticuloRuta keyed by
    ''' IDRuta. In both cases the matching description is bound to UlblRuta. Nothing changes when no
    ''' article row is found, so the previous configuration stays.
    ''' </summary>
    Private Sub DatosArticulo()
        Dim dt As DataTable = Me.ObtenerdtArticulos()
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            If CBool(dt.Rows(0)("TipoRuta")) Then
                AdvRuta.EntityName = "TipoRuta"
                AdvRuta.ViewName = "tbTipoRuta"
                AdvRuta.DisplayField = "IDTipoRuta"
                AdvRuta.SecondaryDataFields = "IDTipoRuta"
                TryDataBinding(UlblRuta, New Binding("Text", AdvRuta, "DescTipoRuta"))
                AdvRuta.ASSelectedFields = New Engine.UI.ASSelectedFields(New Engine.UI.ASSelectedField() {New Engine.UI.ASSelectedField("DescTipoRuta", UlblRuta)})
            Else
                AdvRuta.EntityName = "ArticuloRuta"
                AdvRuta.ViewName = "tbArticuloRuta"
                AdvRuta.DisplayField = "IDRuta"
                AdvRuta.SecondaryDataFields = "IDRuta"
                TryDataBinding(UlblRuta, New Binding("Text", AdvRuta, "DescRuta"))
                AdvRuta.ASSelectedFields = New Engine.UI.ASSelectedFields(New Engine.UI.ASSelectedField() {New Engine.UI.ASSelectedField("DescRuta", UlblRuta)})
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen operation, for example a value of "12" becomes 12, and makes it the
    ''' default IDRutaOp for new rows in both GridPauta and GridNRPauta. An empty value leaves
    ''' MIntIDRutaOp and the defaults untouched.
    ''' </summary>
    Private Sub DatosOperacion()
        If Length((AdvOperacion.Value & String.Empty)) > 0 Then
            Me.MIntIDRutaOp = CInt(AdvOperacion.Value)
            GridPauta.Columns("IDRutaOp").DefaultValue = Me.MIntIDRutaOp
            GridNRPauta.Columns("IDRutaOp").DefaultValue = Me.MIntIDRutaOp
        End If
    End Sub

    ''' <summary>
    ''' Value, Text and the description label are all cleared so no stale route text is left for the
    ''' filters that read AdvRuta.Text.
    ''' </summary>
    Private Sub LimpiarRuta()
        AdvRuta.Value = Nothing
        AdvRuta.Text = String.Empty
        UlblRuta.Text = String.Empty
    End Sub

    Private Sub LimpiarOperacion()
        AdvOperacion.Value = Nothing
        AdvOperacion.Text = String.Empty
        UlblOperacion.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Writes a comment edit into the single comment row only when the text differs from the grid
    ''' value. Because of Option Compare Text, a change of letter case alone counts as equal and is
    ''' not saved.
    ''' </summary>
    Public Overrides Sub ActualizarComentario(ByVal TxtObject As Engine.UI.TextBox, ByVal StrNomCol As String)
        If TxtObject.Text & String.Empty <> GridComentario.GetValue(StrNomCol) & String.Empty Then
            Dim dt As DataTable = GridComentario.DataSource
            ' An empty comment table gets one new row carrying the key columns first; IDRutaOp is
            ' filled only for a positive operation id.
            If Not dt Is Nothing AndAlso dt.Rows.Count = 0 Then
                Dim Dr As DataRow = dt.NewRow
                Dr("IDArticulo") = AdvArticulo.Value
                Dr("TipoPauta") = CInt(Me.MIntTipoPauta)
                If Me.MIntIDRutaOp > 0 Then
                    Dr("IDRutaOp") = Me.MIntIDRutaOp
                End If
                dt.Rows.Add(Dr)
            End If
            ' Row 0 is always the row edited, so the table is expected to hold at most one comment
            ' row.
            dt.Rows(0)(StrNomCol) = TxtObject.Text
            GridComentario.DataSource = dt
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when article, route and operation are all filled and each one is found in
    ''' the business data; on success TbcPauta is enabled and the description labels are filled.
    ''' Each lookup failure shows the same warning, clears the related label and disables TbcPauta.
    ''' When any value is empty, the tabs are disabled without a message.
    ''' </summary>
    Private Function ComprobarAdvSearch() As Boolean
        If Length(AdvArticulo.Value) > 0 AndAlso Length(AdvRuta.Value) > 0 AndAlso Length(AdvOperacion.Value) > 0 Then
            Dim art As New Business.Negocio.Articulo
            Dim dtArt As DataTable = art.SelOnPrimaryKey(AdvArticulo.Value)
            If Not dtArt Is Nothing AndAlso dtArt.Rows.Count > 0 Then
                ULblArticulo.Text = dtArt.Rows(0)("DescArticulo")
                If CBool(dtArt.Rows(0)("TipoRuta")) Then
                    ' Route-type articles: the route is read from TipoRuta by primary key, and the
                    ' operation is matched in Ruta by IDRutaOp alone.
                    Dim ru As New Business.Produccion.TipoRuta
                    Dim dtRuta As DataTable = ru.SelOnPrimaryKey(AdvRuta.Value)
                    If Not dtRuta Is Nothing AndAlso dtRuta.Rows.Count > 0 Then
                        UlblRuta.Text = dtRuta.Rows(0)("DescTipoRuta")
                        Dim rt As New Business.Negocio.Ruta
                        Dim FilOp As New Engine.Filter
                        FilOp.Add("IDRutaOp", FilterOperator.Equal, AdvOperacion.Value)
                        Dim DtOp As DataTable = rt.Filter(FilOp)
                        If Not DtOp Is Nothing AndAlso DtOp.Rows.Count > 0 Then
                            UlblOperacion.Text = DtOp.Rows(0)("DescOperacion")
                            TbcPauta.Enabled = True
                            Return True
                        Else
                            ExpertisApp.GenerateMessage("Faltan datos para completar las pautas de Control, por favor revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            TbcPauta.Enabled = False
                            Return False
                        End If
                    Else
                    End If
                Else
                    ' Article-specific routes: IDRuta is matched against AdvRuta.Text, and the
                    ' same article-plus-route filter is reused to read the description from
                    ' ArticuloRuta.
                    Dim rt As New Business.Negocio.Ruta
                    Dim FilRuta As New Engine.Filter
                    FilRuta.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value)
                    FilRuta.Add("IDRuta", FilterOperator.Equal, AdvRuta.Text)
                    Dim DtOp As DataTable = rt.Filter(FilRuta)
                    If Not DtOp Is Nothing AndAlso DtOp.Rows.Count > 0 Then
                        Dim DtRuta As DataTable = New Business.Negocio.ArticuloRuta().Filter(FilRuta)
                        ' A missing ArticuloRuta description only leaves the label unchanged; it
                        ' does not affect the result.
                        If Not DtRuta Is Nothing AndAlso DtRuta.Rows.Count > 0 Then UlblRuta.Text = DtRuta.Rows(0)("DescRuta") & String.Empty
                        Dim FilOperacion As New Engine.Filter
                        FilOperacion.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value)
                        FilOperacion.Add("IDRutaOp", FilterOperator.Equal, AdvOperacion.Value)
                        Dim Dt As DataTable = rt.Filter(FilOperacion)
                        If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                            UlblOperacion.Text = Dt.Rows(0)("DescOperacion")
                            TbcPauta.Enabled = True
                            Return True
                        Else
                            ExpertisApp.GenerateMessage("Faltan datos para completar las pautas de Control, por favor revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            UlblOperacion.Text = String.Empty
                            TbcPauta.Enabled = False
                            Return False
                        End If
                    Else
                        ExpertisApp.GenerateMessage("Faltan datos para completar las pautas de Control, por favor revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        UlblRuta.Text = String.Empty
                        TbcPauta.Enabled = False
                        Return False
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("Faltan datos para completar las pautas de Control, por favor revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ULblArticulo.Text = String.Empty
                TbcPauta.Enabled = False
                Return False
            End If
        Else
            TbcPauta.Enabled = False
            Return False
        End If
    End Function

#Region " Eventos del Formulario "

    ''' <summary>
    ''' Grid actions are loaded before the copy action is added. ConfiguracionPorPrograma must run
    ''' before LoadParams so the guideline type is set first.
    ''' </summary>
    Public Overrides Sub Pautas_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        LoadGridActions()

        Me.FormActions.Add("Copiar Pautas", New Engine.UI.ActionProcedure(AddressOf AccionCopiaPauta))
        ConfiguracionPorPrograma()
        CIPrimaryObject = GridPauta
        LoadParams()
    End Sub

    ''' <summary>
    ''' A failed ComprobarAdvSearch cancels the query. If no primary object is set, GridPauta is
    ''' restored and this query is cancelled. Otherwise the inner filter is cleared and rebuilt for
    ''' the selected tab.
    ''' </summary>
    Protected Overrides Sub Pautas_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        If Not ComprobarAdvSearch() Then
            TbcPauta.Enabled = False
            e.Cancel = True
            Return
        End If
        LimpiarTabs()
        If IsNothing(CIPrimaryObject) Then
            CIPrimaryObject = GridPauta
            e.Cancel = True
            Return
        End If
        e.Filter.InnerFilter.Clear()
        Select Case TbcPauta.SelectedTab.Key
            Case "Caracteristicas"
                e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text)
                e.Filter.Add("TipoPauta", FilterOperator.Equal, CInt(Me.MIntTipoPauta))
                ' IDRuta is added only when both route and operation are filled, and IDRutaOp only
                ' when it is positive, so an unset operation widens the query to the article and
                ' type.
                If Length(AdvRuta.Value & String.Empty) > 0 AndAlso Length(AdvOperacion.Value & String.Empty) > 0 Then
                    e.Filter.Add("IDRuta", FilterOperator.Equal, AdvRuta.Text)
                    If Me.MIntIDRutaOp > 0 Then e.Filter.Add("IDRutaOp", FilterOperator.Equal, Me.MIntIDRutaOp)
                End If
            ' This tab does not use e.Filter: GridRef is filled directly by a business task that
            ' receives the guideline type and article, and the filter stays empty.
            Case "Referencias"
                'Buscamos los artículos de referencia
                If Length(AdvArticulo.Text) > 0 Then
                    Dim DstParams As New Business.Calidad.PautaCalidad.DataPauta
                    DstParams.TipoPauta = Me.MIntTipoPauta
                    DstParams.Articulo = AdvArticulo.Text
                    GridRef.DataSource = ExpertisApp.ExecuteTask(Of Business.Calidad.PautaCalidad.DataPauta, DataTable)(AddressOf Business.Calidad.PautaCalidad.ObtenerArticuloReferencia, DstParams)
                End If
            ' Each revision sub-tab uses its own filter; RevArticulo filters by article only,
            ' ignoring type, route and operation.
            Case "NivelesRevision"
                Select Case TbcRevision.SelectedTab.Key
                    Case "Anotaciones"
                        e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text)
                        e.Filter.Add("TipoPauta", FilterOperator.Equal, CInt(Me.MIntTipoPauta))
                        If Length(AdvRuta.Text & String.Empty) > 0 AndAlso Length(AdvOperacion.Value & String.Empty) > 0 Then
                            If Me.MIntIDRutaOp > 0 Then e.Filter.Add("IDRutaOp", FilterOperator.Equal, Me.MIntIDRutaOp)
                        End If
                    Case "RevArticulo"
                        e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text)
                    Case "RevPauta"
                        e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text)
                        e.Filter.Add("TipoPauta", FilterOperator.Equal, CInt(Me.MIntTipoPauta))
                        If Length(AdvRuta.Text & String.Empty) > 0 AndAlso Length(AdvOperacion.Value & String.Empty) > 0 Then
                            If Me.MIntIDRutaOp > 0 Then e.Filter.Add("IDRutaOp", FilterOperator.Equal, Me.MIntIDRutaOp)
                        End If
                End Select
            Case "ControlEntregas"
                e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text)
                e.Filter.Add("TipoPauta", FilterOperator.Equal, CInt(Me.MIntTipoPauta))
                If Length(AdvRuta.Text & Nothing) > 0 AndAlso Length(AdvOperacion.Value & String.Empty) > 0 Then
                    If Me.MIntIDRutaOp > 0 Then e.Filter.Add("IDRutaOp", FilterOperator.Equal, Me.MIntIDRutaOp)
                End If
        End Select
        ' Resets the visibility flag after every query that was not cancelled.
        Me.MBlnVisible = True
    End Sub

    ''' <summary>
    ''' Clearing the search also resets the stored operation to its default, so later "&gt; 0"
    ''' checks stop adding IDRutaOp or default values.
    ''' </summary>
    Protected Overrides Sub Pautas_FilterClearing(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.FilterClearing
        Me.MIntIDRutaOp = Nothing
        Limpiar()
        LimpiarRuta()
        LimpiarOperacion()
    End Sub

    ''' <summary>
    ''' Reports are filtered by article only; route and operation are not passed on.
    ''' </summary>
    Private Sub PautaProceso_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Engine.UI.ReportSelectionCriteriaEventArgs) Handles MyBase.SetReportSelectionCriteria
        Dim Criterios As New Engine.Filter
        Criterios.Add(New Engine.StringFilterItem("IDArticulo", AdvArticulo.Value))
        e.Filter.Add(Criterios)

    End Sub

    Public Overrides Sub AdvArticulo_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs)
        DatosArticulo()
    End Sub


#End Region

#Region " Eventos de Controles "
    ''' <summary>
    ''' Limits routes offered to the article's route type or, for article-specific routes, to the
    ''' article itself; with no article found no condition is added.
    ''' </summary>
    Private Sub AdvRuta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvRuta.SetPredefinedFilter
        Dim dt As DataTable = Me.ObtenerdtArticulos()
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            If CBool(dt.Rows(0)("TipoRuta")) Then
                e.Filter.Add("IDTipoRuta", FilterOperator.Equal, dt.Rows(0)("IDTipoRuta"))
            Else
                e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value)
            End If
        End If
    End Sub

    Private Sub AdvOperacion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvOperacion.SetPredefinedFilter
        ' Checks which entity DatosArticulo configured; with Option Compare Text this comparison
        ' is case-insensitive.
        If AdvRuta.EntityName = "ArticuloRuta" Then
            If Length(AdvArticulo.Value & String.Empty) > 0 Then
                e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value)
            End If
            If Length(AdvRuta.Value & String.Empty) > 0 Then
                e.Filter.Add("IDRuta", FilterOperator.Equal, AdvRuta.Value)
            End If
        Else

            ' Route-type articles list operations by the IDTipoRuta of the row selected in
            ' AdvArticulo, so a selected article row is needed here.
            e.Filter.Add("IDTipoRuta", FilterOperator.Equal, AdvArticulo.SelectedRow()("IDTipoRuta"))
        End If
    End Sub

    Private Sub AdvOperacion_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOperacion.SelectionChanged
        DatosOperacion()
    End Sub

    ''' <summary>
    ''' Each search control re-runs ComprobarAdvSearch on validation so labels and tab availability
    ''' follow the latest value.
    ''' </summary>
    Private Sub AdvOperacion_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvOperacion.Validated
        If Length(AdvOperacion.Value) > 0 Then ComprobarAdvSearch()
    End Sub

    Private Sub AdvRuta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvRuta.Validated
        If Length(AdvRuta.Value) > 0 Then
            ' The route value is stored in MStrIDRuta before the check runs.
            MStrIDRuta = AdvRuta.Value
            ComprobarAdvSearch()
        End If
    End Sub

    Public Overrides Sub AdvArticulo_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        If Length(AdvArticulo.Value) > 0 Then ComprobarAdvSearch()
    End Sub

    ''' <summary>
    ''' Route and operation defaults are set before the base formatting runs. IDRutaOp gets a
    ''' default only when an operation is chosen, while IDRuta always gets the route value as text,
    ''' possibly "".
    ''' </summary>
    Public Overrides Sub GridControlEntrega_FormattingColumns()

        With GridControlEntrega
            If Me.MIntIDRutaOp > 0 Then
                .Columns("IDRutaOp").DefaultValue = Me.MIntIDRutaOp
            End If
            .Columns("IDRuta").DefaultValue = AdvRuta.Value & String.Empty
        End With
        MyBase.GridControlEntrega_FormattingColumns()
    End Sub


    ''' <summary>
    ''' Same default handling as GridControlEntrega, so new guideline rows inherit the current route
    ''' and operation.
    ''' </summary>
    Public Overrides Sub GridPauta_FormattingColumns()

        With GridPauta
            If Me.MIntIDRutaOp > 0 Then
                .Columns("IDRutaOp").DefaultValue = Me.MIntIDRutaOp
            End If
            .Columns("IDRuta").DefaultValue = AdvRuta.Value & String.Empty
        End With
        MyBase.GridPauta_FormattingColumns()
    End Sub
#End Region
End Class
