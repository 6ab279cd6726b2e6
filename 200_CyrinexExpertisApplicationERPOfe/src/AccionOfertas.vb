' Provides the grids and helper for editing offer lines: DetalleOferta holds the offer detail
' lines, DetallePrecio holds the quantity-tier price breakdown of one line, and DocumentoOferta
' opens or picks an attached file. DetalleOferta reaches the breakdown through Desglose. It turns
' the breakdown's editing on or off as cells are edited, pulls the matching tier when the order
' quantity changes, and copies tier values back when a breakdown record is saved.
' DetallePrecio.Requery must be called with the current detail row so the breakdown shows only
' that line's tiers. With text comparison on, the Select Case tests on column keys ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosSesion
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI

Public Class DetalleOferta

    ''' <summary>
    ''' One shared red-foreground style, created once in the constructor, is given to every cell
    ''' that shows a pending state.
    ''' </summary>
    Private mPendienteFormatStyle As Janus.Windows.GridEX.GridEXFormatStyle

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        mPendienteFormatStyle = New Janus.Windows.GridEX.GridEXFormatStyle
        mPendienteFormatStyle.ForeColor = Color.Red

    End Sub

    ''' <summary>
    ''' Declared WithEvents so that mDesglose_RecordUpdated follows whatever grid is assigned
    ''' through Desglose.
    ''' </summary>
    Private WithEvents mDesglose As DetallePrecio
    Public Property Desglose() As DetallePrecio
        Get
            Return mDesglose
        End Get
        Set(ByVal Value As DetallePrecio)
            mDesglose = Value
        End Set
    End Property

    ''' <summary>
    ''' For each state column the grid has, a value of Pendiente paints that cell red, and a null
    ''' counts as 0. The Contains checks come before reading the cell, so layouts without a column
    ''' are skipped.
    ''' </summary>
    Protected Overrides Sub OnFormattingRow(ByVal e As Janus.Windows.GridEX.RowLoadEventArgs)
        If Me.RootTable.Columns.Contains("EstadoCliente") AndAlso Nz(e.Row.Cells("EstadoCliente").Value, 0) = enumocdEstadoCliente.Pendiente Then
            e.Row.Cells("EstadoCliente").FormatStyle = mPendienteFormatStyle
        End If

        If Me.RootTable.Columns.Contains("EstadoCompra") AndAlso Nz(e.Row.Cells("EstadoCompra").Value, 0) = enumocdEstadoCompraVenta.Pendiente Then
            e.Row.Cells("EstadoCompra").FormatStyle = mPendienteFormatStyle
        End If

        If Me.RootTable.Columns.Contains("EstadoVenta") AndAlso Nz(e.Row.Cells("EstadoVenta").Value, 0) = enumocdEstadoCompraVenta.Pendiente Then
            e.Row.Cells("EstadoVenta").FormatStyle = mPendienteFormatStyle
        End If

        MyBase.OnFormattingRow(e)
    End Sub

    Protected Overrides Sub OnFormattingColumns(ByVal e As EventArgs)

        If Me.RootTable.Columns.Contains("DescDetalle") Then
            ' The ellipsis button is what raises ColumnButtonClick for DescDetalle.
            Me.RootTable.Columns("DescDetalle").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
        End If

        LoadDefaultValues()  ' establece valores por defecto

        MyBase.OnFormattingColumns(e)
    End Sub

    ''' <summary>
    ''' The first four columns are set without a check, so the layout must include them.
    ''' UdValoracion defaults to 1 and every other column defaults to 0.
    ''' </summary>
    Private Sub LoadDefaultValues()
        Me.Columns("ImpCosteOferta").DefaultValue = 0
        Me.Columns("ImpOfertaVenta").DefaultValue = 0
        Me.Columns("MargenOfertaTrabajo").DefaultValue = 0
        Me.Columns("EstadoCliente").DefaultValue = 0
        If Me.Columns.Contains("Dto1") Then Me.Columns("Dto1").DefaultValue = 0
        If Me.Columns.Contains("Dto2") Then Me.Columns("Dto2").DefaultValue = 0
        If Me.Columns.Contains("Dto3") Then Me.Columns("Dto3").DefaultValue = 0
        If Me.Columns.Contains("UdValoracion") Then Me.Columns("UdValoracion").DefaultValue = 1
        If Me.Columns.Contains("QEstimadaConsumo") Then Me.Columns("QEstimadaConsumo").DefaultValue = 0
        If Me.Columns.Contains("QEstimadaPorPedido") Then Me.Columns("QEstimadaPorPedido").DefaultValue = 0
        If Me.Columns.Contains("CosteUnitario") Then Me.Columns("CosteUnitario").DefaultValue = 0
        If Me.Columns.Contains("Precio") Then Me.Columns("Precio").DefaultValue = 0
        If Me.Columns.Contains("EstadoCompra") Then Me.Columns("EstadoCompra").DefaultValue = 0
        If Me.Columns.Contains("EstadoVenta") Then Me.Columns("EstadoVenta").DefaultValue = 0
    End Sub

    Protected Overrides Sub OnEditingCell(ByVal e As Janus.Windows.GridEX.EditingCellEventArgs)

        ' The base handler runs first, then the breakdown is unlocked. It is locked again when the
        ' current row is not a data record or the grid is empty.
        MyBase.OnEditingCell(e)

        If Not mDesglose Is Nothing Then mDesglose.Enable = True

        If GetRow.RowType <> Janus.Windows.GridEX.RowType.Record Or RecordCount = 0 Then
            If Not mDesglose Is Nothing Then mDesglose.Enable = False
        End If

        ' No permitir editar los campos de estado de aceptacion o rechazo si el
        ' cliente o la compra ya han sido aceptados o rechazados, respectivamente.
        If (Not Me.RootTable.Columns.Contains("EstadoCliente")) OrElse _
            (Not CBool(Nz(Me.Value("EstadoCliente"), 0))) Then
            ' Editing goes ahead only when EstadoCliente exists and holds a nonzero value.
            ' Otherwise the edit is cancelled and the breakdown is locked as well.
            e.Cancel = True
            If Not mDesglose Is Nothing Then mDesglose.Enable = False
        Else
            Select Case e.Column.Key
                Case "IDProveedor"
                    ' The supplier becomes a combo with an ellipsis while LanzarCompra is off.
                    ' Once LanzarCompra is set, the edit is refused and the button is removed.
                    If (Not Me.RootTable.Columns.Contains("LanzarCompra")) OrElse _
                        (Not CBool(Me.Value("LanzarCompra"))) Then
                        e.Column.EditType = Janus.Windows.GridEX.EditType.Combo
                        e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    Else
                        e.Cancel = True
                        e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    End If
                Case "FechaEntrega"
                    If (Not Me.RootTable.Columns.Contains("LanzarCompra")) OrElse _
                        (Not CBool(Me.Value("LanzarCompra"))) Then
                        e.Column.EditType = Janus.Windows.GridEX.EditType.Default
                    Else
                        e.Cancel = True
                    End If
                ' The three state columns can never be typed into here.
                Case "EstadoCliente", "EstadoCompra", "EstadoVenta"
                    e.Cancel = True
            End Select
        End If

        ' Lookup buttons follow the final e.Cancel. For example, when EstadoCliente is 0 every
        ' advanced-search column loses its button, so no value can be picked for a locked row.
        Dim col As UI.AdvSearchColumn
        For Each col In Me.AdvSearchColumns
            If Me.Columns.Contains(col.Key) Then
                If e.Cancel Then
                    Me.Columns(col.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                Else
                    Me.Columns(col.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.BrowseEllipsisButton
                End If
            End If
        Next col

        If Me.RootTable.Columns.Contains("DescDetalle") Then
            If e.Cancel Then
                Me.Columns("DescDetalle").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            Else
                Me.Columns("DescDetalle").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
            End If
        End If

    End Sub

    Private Sub DetalleOferta_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Me.ColumnButtonClick
        Select Case e.Column.Key
            Case "DescDetalle"
                ' Opens the text form for the long description of the current line.
                FormularioTexto(Me, e.Column.Key, False)
        End Select
    End Sub

    Private Sub DetalleOferta_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' The concept dropdown is rebound on every focus, so it reflects the rows currently in the
        ' concepts grid.
        Me.Columns("IDConcepto").DropDown.SetDataBinding(Conceptos(), Nothing)
    End Sub

    Private Sub DetalleOferta_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Me.UpdatingCell

        Select Case e.Column.Key
            Case "IDConcepto"
                ' Filters a fresh view by the new concept and takes IDLineaOfertaComercial from
                ' the first match. When nothing matches, the row keeps its old value.
                Dim dv As DataView = Conceptos()
                Dim f As New Filter
                f.Add(New StringFilterItem("IDConcepto", e.Value))
                dv.RowFilter = f.Compose(New AdoFilterComposer)
                If dv.Count > 0 Then
                    Me.SetValue("IDLineaOfertaComercial", dv.Item(0).Row.Item("IDLineaOfertaComercial"))
                End If
                Exit Sub
            Case "IDArticulo"
                ' The user is asked only on a real record row whether to clear the breakdown after
                ' the article changes. Answering No keeps the existing tiers.
                If Not Me.mDesglose Is Nothing Then
                    If Me.GetRow.RowType = Janus.Windows.GridEX.RowType.Record Then
                        Dim msg As String = "¿Desea inicializar el desglose de precios asociados al artículo?"
                        If ExpertisApp.GenerateMessage(msg, MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                            Me.mDesglose.InicializarDesglose()
                        End If
                    End If
                End If
            Case "QEstimadaPorPedido"
                ' A non-numeric quantity is stored as 0. For example, "abc" becomes 0 and then
                ' matches only a tier whose QDesde is 0 or less.
                If Not IsNumeric(e.Value) Then e.Value = 0

                If Not Me.mDesglose Is Nothing Then
                    ' The tier found for the quantity overwrites price, margin, cost and the three
                    ' discounts. When no tier applies, the row is left untouched.
                    Dim selcol As DataRow = Me.mDesglose.ObtenerLineaDesglose(CDbl(e.Value))
                    If Not selcol Is Nothing Then
                        With GetRow()
                            .Cells("Precio").Value = selcol("Precio")
                            .Cells("MargenOfertaTrabajo").Value = selcol("MargenOfertaTrabajo")
                            .Cells("CosteUnitario").Value = selcol("CosteUnitario")
                            .Cells("Dto1").Value = selcol("Dto1")
                            .Cells("Dto2").Value = selcol("Dto2")
                            .Cells("Dto3").Value = selcol("Dto3")
                        End With
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Builds a new view on every call over the concepts grid's table, keeping unchanged rows and
    ''' the current version of modified rows. Added and deleted rows are left out. Because each
    ''' caller gets its own view, setting RowFilter in UpdatingCell does not disturb the dropdown
    ''' binding.
    ''' </summary>
    Private Function Conceptos() As DataView
        Dim o As MntoOfertas = Me.DataManager
        Dim dt As DataTable = o.grxConcepto.DataSource
        Dim dv As DataView = New DataView(dt, Nothing, Nothing, DataViewRowState.ModifiedCurrent Or DataViewRowState.Unchanged)
        Return dv
    End Function

    Private Sub mDesglose_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mDesglose.RecordUpdated
        ' Runs when a breakdown record is saved. The values are copied only if the order quantity
        ' reaches that tier. For example, quantity 50 against QDesde 100 copies nothing, while 150
        ' copies all five values. The copy is wrapped in BeginEdit and EndEdit.
        Me.GetRow.BeginEdit()
        'Si el precio adecuado esta calculado recojo el resto de datos
        If Nz(Me.Value("QEstimadaPorPedido"), 0) >= Nz(mDesglose.Value("QDesde"), 0) Then
            Me.Value("Precio") = mDesglose.Value("Precio")
            Me.Value("MargenOfertaTrabajo") = mDesglose.Value("MargenOfertaTrabajo")
            Me.Value("Dto1") = mDesglose.Value("Dto1")
            Me.Value("Dto2") = mDesglose.Value("Dto2")
            Me.Value("Dto3") = mDesglose.Value("Dto3")
        End If
        Me.GetRow.EndEdit()
    End Sub

End Class

Public Class DetallePrecio

    ''' <summary>
    ''' Backs Enable. Setting Enable switches AllowEdit and AllowDelete together.
    ''' </summary>
    Private mEnable As Boolean

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Public Property Enable() As Boolean
        Get
            Return mEnable
        End Get
        Set(ByVal Value As Boolean)
            mEnable = Value
            If mEnable Then
                Me.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                Me.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
            Else
                Me.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                Me.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Selects every row by position and deletes them in one call, emptying the breakdown of the
    ''' current line.
    ''' </summary>
    Public Sub InicializarDesglose()
        Dim nRow As Janus.Windows.GridEX.GridEXRow
        For Each nRow In Me.GetRows
            Me.SelectedItems.Add(nRow.Position)
        Next
        Me.Delete()
    End Sub

    Public Overloads Sub Requery(ByVal sourceRow As Janus.Windows.GridEX.GridEXRow)
        ' The data source is cleared first, so an absent, non-record or id-less source row leaves
        ' the grid empty.
        Me.DataSource = Nothing
        If Not sourceRow Is Nothing AndAlso _
           sourceRow.RowType = Janus.Windows.GridEX.RowType.Record AndAlso _
           Length(sourceRow.Cells("IDLineaOfertaDetalle").Value) > 0 _
        Then
            ' New tiers default to the parent line's id, so rows added afterwards belong to that
            ' line.
            Me.Columns("IDLineaOfertaDetalle").DefaultValue = sourceRow.Cells("IDLineaOfertaDetalle").Value
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDLineaOfertaDetalle", sourceRow.Cells("IDLineaOfertaDetalle").Value))
            Me.ReQuery(f)
        End If
    End Sub

    ''' <summary>
    ''' Sorts the tiers by QDesde from highest to lowest and returns the first one whose QDesde does
    ''' not exceed the quantity. For example, with tiers 0, 10 and 50, a quantity of 25 skips 50 and
    ''' returns tier 10. A quantity below every tier, an empty table or no data source returns
    ''' Nothing.
    ''' </summary>
    Public Function ObtenerLineaDesglose(ByVal cantidad As Double) As DataRow
        Dim drLinea As DataRow = Nothing
        If Not Me.DataSource Is Nothing AndAlso CType(Me.DataSource, DataTable).Rows.Count > 0 Then
            Dim dv As New DataView(CType(Me.DataSource, DataTable))
            dv.Sort = "QDesde DESC"
            For Each drv As DataRowView In dv
                drLinea = drv.Row
                If cantidad >= drLinea("QDesde") Then Exit For
                drLinea = Nothing
            Next
        End If
        Return drLinea
    End Function


    ''' <summary>
    ''' New breakdown rows start with zero quantity, cost, price, discounts and margin.
    ''' </summary>
    Protected Overrides Sub OnFormattingColumns(ByVal e As EventArgs)

        ' Establecer valores por defecto
        Me.Columns("QDesde").DefaultValue = 0
        Me.Columns("CosteUnitario").DefaultValue = 0
        Me.Columns("Precio").DefaultValue = 0
        Me.Columns("Dto1").DefaultValue = 0
        Me.Columns("Dto2").DefaultValue = 0
        Me.Columns("Dto3").DefaultValue = 0
        Me.Columns("MargenOfertaTrabajo").DefaultValue = 0

        MyBase.OnFormattingColumns(e)

    End Sub

End Class

Public Class DocumentoOferta

    ''' <summary>
    ''' Pairs of description and pattern separated by bars. The # markers are stripped in
    ''' Seleccionar before the filter is used.
    ''' </summary>
    Private Const FILTERLIST As String = "Documento de Microsft Word (*.doc)|*.doc|#Hoja de cálculo de Microsoft Excel (*.xls)|*.xls|#Formato RTF (*.rtf)|*.rtf|#Archivo PDF (*.pdf)|*.pdf|#Documento de text  (*.txt)|*.txt|#Todos los archivos (*.*)|*.*"

    Public Sub New()
        MyBase.New()
    End Sub

    Public Event AlSeleccionarDocumento(ByVal filename As String)

    Public Sub Abrir(ByVal filePath As String)
        ' Launches the file with the shell "open" verb, so the program associated with its
        ' extension opens it. An empty path does nothing.
        Try
            If Len(filePath) > 0 Then
                Dim oProcessStarter As New Process
                oProcessStarter.StartInfo.FileName = filePath
                oProcessStarter.StartInfo.Verb = "open"
                oProcessStarter.Start()
            End If
        Catch ex As Exception
            ' If the launch fails, the error is shown and the user may pick a replacement. The new
            ' file then arrives only through AlSeleccionarDocumento.
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            If ExpertisApp.GenerateMessage("¿Desea asignar otro fichero?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                Seleccionar()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shows a file picker whose first entry selects the Word filter. A confirmed choice is
    ''' delivered by raising AlSeleccionarDocumento, and cancelling raises nothing.
    ''' </summary>
    Public Function Seleccionar() As String
        Dim ofg As New OpenFileDialog
        With ofg
            .Title = "Seleccionar archivo"
            .RestoreDirectory = True
            .Filter = Replace(FILTERLIST, "#", String.Empty)
            .FilterIndex = 1
        End With
        If ofg.ShowDialog = DialogResult.OK Then
            RaiseEvent AlSeleccionarDocumento(ofg.FileName)
        End If
    End Function

End Class
