' Runs a lot traceability query and shows its results in three grids and in BdgOrigenVino1. Radio
' buttons choose the search mode, and only the matching filter fields are visible. When the query
' runs, the QueryExecuting handler builds a filter from those fields and gets the wine IDs, either
' from IDs passed by the caller or by querying the mode's view. It then runs GetSalidasYStockGrafo
' and binds the outputs, stock and lots to the grids. Grid actions and BdgOrigenVino1 drill into
' related forms or into another article and lot. Option Compare Text makes string comparisons in
' the class case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega


Partial Public Class BdgCITrazabilidad
    Inherits CIMntoBase

    ''' <summary>
    ''' Key of the operation maintenance form opened by AccionAbrirOperacion.
    ''' </summary>
    Private Const CN_MntoOper As String = "BDGOPERCN"
    ''' <summary>
    ''' Wine IDs passed by the caller under "IDVinos". The next query uses them once instead of
    ''' querying a view, then resets this to an empty array, so later queries look up wines from the
    ''' filter.
    ''' </summary>
    Private IDVinoParams As Guid() = {}
    ''' <summary>
    ''' The article and lot that were on screen before the first drill-down through LoadArtLote.
    ''' BtnVolverArtLote_Click puts them back.
    ''' </summary>
    Private MIDArticulo As String
    Private MLote As String

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.

        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' CheckBodega sets the seal fields' visibility from the GestionBodegas parameter.
    ''' HabilitarFiltros runs later in Load and sets the same two controls from the selected mode,
    ''' so its result is the one that stays.
    ''' </summary>
    Private Sub LoadDefaultValues()
        CheckBodega()
        ClearFilters()
    End Sub
    ''' <summary>
    ''' Acts only when Params is a Hashtable, and each key is optional. Execute is called even if
    ''' none of the keys is present. It runs before LoadEvents, LoadGridActions and HabilitarFiltros
    ''' in the Load sequence.
    ''' </summary>
    Private Sub LoadParams()
        If Not Me.Params Is Nothing AndAlso TypeOf Me.Params Is Hashtable Then
            Dim params As Hashtable = CType(Me.Params, Hashtable)
            If params.ContainsKey("IDArticulo") Then Me.advIDArticulo.Text = CType(Nz(params("IDArticulo"), String.Empty), String)
            If params.ContainsKey("Lote") Then Me.txtLote.Text = CType(Nz(params("Lote"), String.Empty), String)
            ' Nz turns a null parameter into DBNull, which clears the selector instead of
            ' assigning Nothing.
            If params.ContainsKey("NEntradaVino") Then Me.AdvEntradaVino.Value = Nz(params("NEntradaVino"), DBNull.Value)
            If params.ContainsKey("IDEntradaUva") Then Me.AdvEntradaUva.Value = Nz(params("IDEntradaUva"), DBNull.Value)
            ' Only the presence of these mode keys matters; their values are ignored.
            If params.ContainsKey("Producto") Then Me.rbProducto.Checked = True
            If params.ContainsKey("Componente") Then Me.rbComponente.Checked = True
            If params.ContainsKey("EntradaVino") Then Me.rbEntradaVino.Checked = True
            If params.ContainsKey("EntradaUva") Then Me.rbEntradaUva.Checked = True
            ' CType throws InvalidCastException if the value is not a Guid array.
            If params.ContainsKey("IDVinos") Then IDVinoParams = CType(params("IDVinos"), Guid())
            'Ejecutamos la consulta pasando los parámetros
            Me.Execute()
        End If
    End Sub
    Private Sub LoadEvents()
        ' BdgOrigenVino1 raises LoadArtLote with an article and lot, and the form drills into
        ' them.
        AddHandler Me.BdgOrigenVino1.LoadArtLote, AddressOf LoadArtLote
        Me.BdgOrigenVino1.VisibleAbrirLote = Janus.Windows.UI.InheritableBoolean.True
    End Sub
    Private Sub LoadGridActions()
        ' Each action reads the grid's current row when it is invoked.
        Me.grdLotes.Actions.Add("Abrir Lote", AddressOf AccionAbrirLote, ExpertisApp.GetIcon("cubes_yellow.ico", Nothing))
        Me.grdLotes.Actions.Add("Abrir Operación", AddressOf AccionAbrirOperacion)
        Me.grdLotes.Actions.Add("Abrir Albarán Compra", AddressOf AccionAbrirAlbaranCompra)
        Me.grdLotes.Actions.Add("Abrir Proveedor", AddressOf AccionAbrirProveedor)
        Me.grdSalidas.Actions.Add("Abrir Albarán", AddressOf AccionAbrirAlbaran)
        Me.grdSalidas.Actions.Add("Abrir Cliente", AddressOf AccionAbrirCliente)
    End Sub
    Private Sub AccionAbrirOperacion()
        ' Concatenating with String.Empty turns Nothing or DBNull into an empty string, so the
        ' emptiness check covers both.
        Dim NOperacion As String = Me.grdLotes.GetValue("NOperacion") & String.Empty
        If Not String.IsNullOrEmpty(NOperacion) Then
            ' Any open instance is closed first, so the form opens again with the new filter and
            ' not the old one.
            If ExpertisApp.IsFormOpen(CN_MntoOper) Then ExpertisApp.CloseForm(CN_MntoOper)
            Dim myFilter As New Filter
            myFilter.Add("NOperacion", NOperacion)
            ExpertisApp.OpenForm(CN_MntoOper, myFilter, Nothing, Nothing)
        Else
            ExpertisApp.GenerateMessage("El registro no tiene una operación relacionada.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub
    ''' <summary>
    ''' Checking rbComponente raises rb_CheckedChanged, which updates the visible filters before
    ''' LoadArtLote runs the query in component mode for the row's material and material lot.
    ''' </summary>
    Private Sub AccionAbrirLote()
        rbComponente.Checked = True
        LoadArtLote(Me.grdLotes.GetValue("Material") & String.Empty, Me.grdLotes.GetValue("LoteMaterial") & String.Empty)
    End Sub
    Private Sub AccionAbrirAlbaran()
        Dim row As Janus.Windows.GridEX.GridEXRow = Me.grdSalidas.GetRow
        If Not row Is Nothing AndAlso Not row.DataRow Is Nothing Then
            Dim idALbaran As String = row.DataRow("IDDocumento") & String.Empty
            If Len(idALbaran) = 0 Then
                ExpertisApp.GenerateMessage("No se puede mostrar el Albarán porque el movimiento no tiene asignado un Nº de Documento.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                Dim NombreFormulario As String = String.Empty
                ' Only purchase and sale movement types map to a form key. For any other type,
                ' NombreFormulario stays empty and nothing opens, with no message.
                If row.DataRow("IDTipoMovimiento") = enumTipoMovimiento.Compra Then
                    NombreFormulario = "MALBC"
                ElseIf row.DataRow("IDTipoMovimiento") = enumTipoMovimiento.Venta Then
                    NombreFormulario = "MALB"
                End If
                If Not String.IsNullOrEmpty(NombreFormulario) Then
                    If ExpertisApp.IsFormOpen(NombreFormulario) Then ExpertisApp.CloseForm(NombreFormulario)
                    ExpertisApp.OpenForm(NombreFormulario, New StringFilterItem("IDAlbaran", FilterOperator.Equal, idALbaran), Nothing, Nothing)
                End If
            End If
        End If
    End Sub
    Private Sub AccionAbrirCliente()
        Dim row As Janus.Windows.GridEX.GridEXRow = Me.grdSalidas.GetRow
        If Not row Is Nothing AndAlso Not row.DataRow Is Nothing Then
            Dim idCliente As String = row.DataRow("IDCliente") & String.Empty
            If Len(idCliente) = 0 Then
                ExpertisApp.GenerateMessage("No se puede mostrar el Cliente del Albarán porque el movimiento no tiene asignado un Nº de Documento.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                Dim NombreFormulario As String = "MCLIENTE"
                If Not String.IsNullOrEmpty(NombreFormulario) Then
                    If ExpertisApp.IsFormOpen(NombreFormulario) Then ExpertisApp.CloseForm(NombreFormulario)
                    ExpertisApp.OpenForm(NombreFormulario, New StringFilterItem("IDCliente", FilterOperator.Equal, idCliente), Nothing, Nothing)
                End If
            End If
        End If
    End Sub
    Private Sub AccionAbrirAlbaranCompra()
        Dim row As Janus.Windows.GridEX.GridEXRow = Me.grdLotes.GetRow
        If Not row Is Nothing AndAlso Not row.DataRow Is Nothing Then
            Dim idALbaran As String = row.DataRow("IDAlbaran") & String.Empty
            ' A value of zero counts as having no delivery note. For example, an IDAlbaran of "0"
            ' shows the message. CDbl throws if the text is not numeric.
            If Len(idALbaran) = 0 OrElse CDbl(idALbaran) = 0 Then
                ExpertisApp.GenerateMessage("No se puede mostrar el Albarán porque el Material no lleva Gestión de Lotes o no se han encontrado Compras del Lote.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                Dim NombreFormulario As String = "MALBC"
                If Not String.IsNullOrEmpty(NombreFormulario) Then
                    If ExpertisApp.IsFormOpen(NombreFormulario) Then ExpertisApp.CloseForm(NombreFormulario)
                    ExpertisApp.OpenForm(NombreFormulario, New StringFilterItem("IDAlbaran", FilterOperator.Equal, idALbaran), Nothing, Nothing)
                End If
            End If
        End If
    End Sub
    Private Sub AccionAbrirProveedor()
        Dim row As Janus.Windows.GridEX.GridEXRow = Me.grdLotes.GetRow
        If Not row Is Nothing AndAlso Not row.DataRow Is Nothing Then
            Dim idProveedor As String = row.DataRow("IDProveedor") & String.Empty
            If Len(idProveedor) = 0 Then
                ExpertisApp.GenerateMessage("No se puede mostrar el Proveedor del Albarán porque el Material no lleva Gestión de Lotes o no se han encontrado Compras del Lote.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                Dim NombreFormulario As String = "MPROV"
                If Not String.IsNullOrEmpty(NombreFormulario) Then
                    If ExpertisApp.IsFormOpen(NombreFormulario) Then ExpertisApp.CloseForm(NombreFormulario)
                    ExpertisApp.OpenForm(NombreFormulario, New StringFilterItem("IDProveedor", FilterOperator.Equal, idProveedor), Nothing, Nothing)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The current article and lot are saved only while the return button is hidden, which means
    ''' only on the first drill-down. For example, from A/L1 drilling to B/L2 saves A/L1 and shows
    ''' the button. Drilling again to C/L3 leaves A/L1 saved, so the button returns to the start.
    ''' The button appears only if the saved article or lot is non-empty.
    ''' </summary>
    Private Sub LoadArtLote(ByVal IDArticulo As String, ByVal Lote As String)
        If Not Me.BtnVolverArtLote.Visible Then MIDArticulo = Me.advIDArticulo.Text
        Me.advIDArticulo.Text = CStr(IIf(Length(IDArticulo) > 0, IDArticulo, String.Empty))
        If Not Me.BtnVolverArtLote.Visible Then MLote = Me.txtLote.Text
        Me.txtLote.Text = CStr(IIf(Length(Lote) > 0, Lote, String.Empty))
        If Length(MIDArticulo) > 0 OrElse Length(MLote) > 0 Then
            Me.BtnVolverArtLote.Visible = True
        End If
        Me.Execute()
    End Sub

    ''' <summary>
    ''' Besides the handling in the base class, the seal number field is also emptied here.
    ''' </summary>
    Private Sub BdgCITrazabilidad_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        ClearFilters()
    End Sub

    Private Sub BdgCITrazabilidad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDefaultValues()
        LoadParams()
        LoadEvents()
        LoadGridActions()
        HabilitarFiltros()
    End Sub
    Private Sub ClearFilters()
        Me.txtPrecinta.Text = String.Empty
    End Sub
    ''' <summary>
    ''' Reads the parameter each time it is called, with a new Parametro instance.
    ''' </summary>
    Private Sub CheckBodega()
        Dim parametro As New Parametro()
        Dim bolGestionBodega As Boolean = parametro.GestionBodegas()
        Me.txtSeriePrecinta.Visible = bolGestionBodega
        Me.txtPrecinta.Visible = bolGestionBodega
    End Sub
    ''' <summary>
    ''' Builds the filter and loads every grid itself from the selected mode. The ByRef argument e
    ''' is not modified.
    ''' </summary>
    Private Sub BdgCITrazabilidad_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Dim filtro As New Filter
        Dim strQuery As String
        ' Each mode picks the view to query. Product, component and phytosanitary modes add
        ' article and lot only when they are filled in.
        If Me.rbProducto.Checked Then
            strQuery = "frmBdgTrazabilidadProducto"
            If Len(Me.advIDArticulo.Text) > 0 Then filtro.Add("IDArticulo", Me.advIDArticulo.Text)
            If Len(Me.txtLote.Text) > 0 Then filtro.Add("Lote", Me.txtLote.Text)
        ElseIf Me.rbComponente.Checked Then
            strQuery = "frmBdgTrazabilidadComponente"
            If Len(Me.advIDArticulo.Text) > 0 Then filtro.Add("IDArticulo", Me.advIDArticulo.Text)
            If Len(Me.txtLote.Text) > 0 Then filtro.Add("Lote", Me.txtLote.Text)
            If Len(Me.txtSeriePrecinta.Text) > 0 Then filtro.Add("SeriePrecinta", Me.txtSeriePrecinta.Text)
            If Len(Me.txtPrecinta.Text) > 0 Then
                ' Matches seal ranges that contain the typed number. For example, a number of 150
                ' matches a range with NDesde 100 and NHasta 200.
                filtro.Add("NDesde", FilterOperator.LessThanOrEqual, Me.txtPrecinta.Text)
                filtro.Add("NHasta", FilterOperator.GreaterThanOrEqual, Me.txtPrecinta.Text)
            End If
        ElseIf Me.rbFitosanitario.Checked Then
            strQuery = "frmBdgTrazabilidadFitosanitario"
            If Len(Me.advIDArticulo.Text) > 0 Then filtro.Add("IDArticulo", Me.advIDArticulo.Text)
            If Len(Me.txtLote.Text) > 0 Then filtro.Add("Lote", Me.txtLote.Text)
        ElseIf Me.rbEntradaUva.Checked Then
            strQuery = "tbBdgEntradaDeposito"
            ' The entry modes always add a filter item, even when no entry is selected, so they
            ' never skip the query.
            filtro.Add(New NumberFilterItem("IDEntrada", Me.AdvEntradaUva.Value))
        ElseIf Me.rbEntradaVino.Checked Then
            strQuery = "tbBdgEntradaVinoDeposito"
            filtro.Add(New NumberFilterItem("NEntrada", Me.AdvEntradaVino.Value))
        End If
        ' With no filter item, nothing is queried, and the grids and BdgOrigenVino1 keep their
        ' previous data.
        If filtro.Count > 0 Then
            Dim IDVinos As Guid() = {}
            Dim IDDepositos As Guid() = {}
            'Localizamos los vinos
            If Not Me.IDVinoParams Is Nothing AndAlso Me.IDVinoParams.Count > 0 Then
                ReDim IDVinos(Me.IDVinoParams.Count - 1)
                Me.IDVinoParams.CopyTo(IDVinos, 0)
                Me.IDVinoParams = New Guid() {}
            Else
                Dim de As New Cyrinex.Expertis.Engine.BE.DataEngine
                Dim dt As DataTable = de.RetrieveData(strQuery, Nothing, filtro, Nothing, False)
                For Each Row As DataRow In dt.Rows
                    ' The array grows by one element per row. Duplicate IDVino values in the view
                    ' are kept.
                    ReDim Preserve IDVinos(IDVinos.Length)
                    IDVinos(IDVinos.Length - 1) = Row("IDVino")
                Next
            End If
            Dim taskParam As New Business.Bodega.BdgVino.DataGetSalidasYStockGrafo(IDVinos)

            ' Component mode sends seal article, lot, series and number to the task. The article
            ' comes from the selector's Value, while the filter used its Text.
            If Me.rbComponente.Checked Then
                taskParam.IDArticuloPrecinta = Me.advIDArticulo.Value & String.Empty
                taskParam.LotePrecinta = Me.txtLote.Text & String.Empty
                taskParam.NumeroPrecinta = Me.txtPrecinta.Text & String.Empty
                taskParam.SeriePrecinta = Me.txtSeriePrecinta.Text & String.Empty
            End If

            ' Runs GetSalidasYStockGrafo through ExecuteTask, with the wine IDs and any seal data
            ' as input.
            Dim taskResult As Business.Bodega.BdgVino.DataResultGetSalidasYStockGrafo = _
                        ExpertisApp.ExecuteTask(Of Business.Bodega.BdgVino.DataGetSalidasYStockGrafo, _
                            Business.Bodega.BdgVino.DataResultGetSalidasYStockGrafo)(AddressOf Business.Bodega.BdgVino.GetSalidasYStockGrafo, taskParam)

            If Not taskResult Is Nothing Then
                ' Each result list is converted to a DataTable for its grid.
                Me.grdSalidas.DataSource = General.GenericListToDataTable(Of Business.Bodega.VinoTrazabilidadSalidas)(taskResult.TrazabilidadSalidas)
                Me.grdStock.DataSource = General.GenericListToDataTable(Of Business.Bodega.VinoTrazabilidadStock)(taskResult.TrazabilidadStock)
                Me.grdLotes.DataSource = General.GenericListToDataTable(Of Business.Bodega.VinoTrazabilidadLotes)(taskResult.TrazabilidadLotes)
                ' Outside product mode, only the wines the task reports as EnDeposito are passed
                ' to BdgOrigenVino1.
                If Not Me.rbProducto.Checked Then
                    Dim vinos As List(Of Business.Bodega.Vino) = (From Vino In taskResult.Vinos Where Vino.EnDeposito Select Vino).ToList
                    For Each Vino As Business.Bodega.Vino In vinos
                        ReDim Preserve IDDepositos(IDDepositos.Length)
                        IDDepositos(IDDepositos.Length - 1) = Vino.IDVino
                    Next
                    Me.BdgOrigenVino1.SetIDVino(IDDepositos, Nothing)
                End If
            End If

            ' Product mode passes every wine ID that was found. Other modes pass only the
            ' in-deposit IDs, or an empty array if the task returned Nothing.
            If Me.rbProducto.Checked Then
                Me.BdgOrigenVino1.SetIDVino(IDVinos, Nothing)
            Else
                Me.BdgOrigenVino1.SetIDVino(IDDepositos, Nothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Restores the article and lot saved by LoadArtLote, hides the button so the next drill-down
    ''' saves again, and requeries in product mode.
    ''' </summary>
    Private Sub BtnVolverArtLote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVolverArtLote.Click
        Me.advIDArticulo.Text = MIDArticulo
        Me.txtLote.Text = MLote
        Me.BtnVolverArtLote.Visible = False
        Me.rbProducto.Checked = True
        Me.Execute()
    End Sub

    ''' <summary>
    ''' Any mode change refreshes which filter fields are visible.
    ''' </summary>
    Private Sub rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbProducto.CheckedChanged, rbEntradaUva.CheckedChanged, rbEntradaVino.CheckedChanged, rbComponente.CheckedChanged, rbFitosanitario.CheckedChanged
        Me.HabilitarFiltros()
    End Sub
    ''' <summary>
    ''' Article and lot are shown for product, component and phytosanitary modes. Seal fields are
    ''' shown only for component mode, and each entry selector only for its own mode.
    ''' </summary>
    Private Sub HabilitarFiltros()
        Me.advIDArticulo.Visible = Me.rbProducto.Checked Or Me.rbComponente.Checked _
        Or Me.rbFitosanitario.Checked
        Me.lblIDArticulo.Visible = Me.rbProducto.Checked Or Me.rbComponente.Checked _
        Or Me.rbFitosanitario.Checked
        Me.txtLote.Visible = Me.rbProducto.Checked Or Me.rbComponente.Checked _
        Or Me.rbFitosanitario.Checked
        Me.lblLote.Visible = Me.rbProducto.Checked Or Me.rbComponente.Checked _
        Or Me.rbFitosanitario.Checked
        Me.txtPrecinta.Visible = Me.rbComponente.Checked
        Me.lblPrecinta.Visible = Me.rbComponente.Checked
        Me.txtSeriePrecinta.Visible = Me.rbComponente.Checked
        Me.lblSeriePrecinta.Visible = Me.rbComponente.Checked
        Me.AdvEntradaUva.Visible = Me.rbEntradaUva.Checked
        Me.lblEntradaUva.Visible = Me.rbEntradaUva.Checked
        Me.AdvEntradaVino.Visible = Me.rbEntradaVino.Checked
        Me.lblEntradaVino.Visible = Me.rbEntradaVino.Checked
    End Sub
End Class
