' Shows the traceability network of a delivery-note lot line as a zoomable graph of nodes. When
' the current row or the search selection changes, CalcularRed runs the traceability explosion for
' that lot line and the chosen operation type, builds linked Nodo objects into oos, lays them out
' and resizes the scroll area. Painting, hit-testing and scroll sizing all read oos and the zoom
' factor from ZoomTrackBar, so they must stay consistent. Text comparison makes the TipoNodo
' checks case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI.TypedTextBox
Imports Cyrinex.Expertis.Engine.UI.ControlsUtils

Public Class BdgTrazabilidadVinoAlbaranLote
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        ' Starts with an empty array so the Length checks in painting and scroll sizing work
        ' before any lot is loaded.
        oos = New Nodo() {}
        InitializeComponent()
        AddHandler pnlPaint.MouseMove, AddressOf pnlPaint_MouseMove
    End Sub

#End Region

    Private Sub BdgTrazabillidadVino_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cargamos los paneles OCX que se quieran añadir
        LoadAdicionalPanel()

        ' CalcularRed reads this combo's value as the operation type filter, so it must be filled
        ' before any lot is calculated.
        Me.cbxTipoOperacion.DataSource = New Business.Bodega.BdgTipoOperacion().Filter()
    End Sub

    Private Sub LoadAdicionalPanel()
        Dim panel As New Janus.Windows.UI.Dock.UIPanel("Lotes Albarán")
        panel.Image = Me.ImageList1.Images(0)
        ' Sizes the docked area from the filter panel, which is then moved into the new dock
        ' panel.
        Me.AdditionalPanel.Width = Me.pnlCtrlFiltros.Width + 5
        Me.AdditionalPanel.Panels.Add(panel)
        panel.InnerContainer.Controls.Add(Me.pnlCtrlFiltros)
        Me.pnlCtrlFiltros.Dock = DockStyle.Fill
        Me.pnlCtrlFiltros.Visible = True
    End Sub

    Private Sub pnlPaint_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pnlPaint.Paint
        Dim factor As Single = GetFactor()

        ' Mover a la derecha (X) e hacia abajo (Y) para evitar el scroll
        e.Graphics.TranslateTransform(Me.pnlPaint.AutoScrollPosition.X, Me.pnlPaint.AutoScrollPosition.Y)

        ' Pasar factor de aumento del zoom al pintado del grafo
        e.Graphics.ScaleTransform(factor, factor)

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        Dim nivs() As Integer
        If oos.Length > 0 Then
            nivs = New Integer(oos(oos.Length - 1).Nivel) {}
            PaintNode(oos(0), New Hashtable, e.Graphics, factor)
        End If
    End Sub

    Private Function GetFactor() As Single
        ' Zoom is the track bar's value over its maximum; for example 50 of 100 gives 0.5.
        Return CType(ZoomTrackBar.Value / ZoomTrackBar.Maximum, Single)
    End Function

    ''' <summary>
    ''' Returns Nothing when no node box contains the point.
    ''' </summary>
    Private Function GetNodoFromPoint(ByVal x As Integer, ByVal y As Integer) As Nodo
        ' Calculamos el factor de aumento del zoom
        Dim factor As Single = GetFactor()

        Dim i As Integer
        Dim n As Nodo
        For i = 0 To oos.Length - 1
            n = oos(i)
            ' Subtracting AutoScrollPosition turns panel coordinates into scrolled content
            ' coordinates, which are compared with the node's 120 by 70 box scaled by the zoom;
            ' with factor 0.5, Rect.X 190 and scroll -100, a mouse x of 0 gives 100, inside 95 to
            ' 155.
            If (n.Rect.X * factor <= x - Me.pnlPaint.AutoScrollPosition.X And x - Me.pnlPaint.AutoScrollPosition.X <= (n.Rect.X + 120) * factor) Then
                If (n.Rect.Y * factor <= y - Me.pnlPaint.AutoScrollPosition.Y And y - Me.pnlPaint.AutoScrollPosition.Y <= (n.Rect.Y + 70) * factor) Then Return n
            End If
        Next i
    End Function

    Private oos() As Nodo
    Private mMouseDownPoint As Point
    Private MaxLevelItems As Integer

    Private Sub BdgTrazabilidadVinoAlbaranLote_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        If Me.CurrentRow Is Nothing Then Return
        CalcularRed(CType(Me.CurrentRow("IDLineaLote"), Integer))
    End Sub

    Private Sub BdgTrazabilidadVinoAlbaranLote_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles MyBase.SelectionChanged
        If e.Selected Is Nothing Then Return
        CalcularRed(CType(e.Selected.Rows(0)("IDLineaLote"), Integer))
    End Sub

    Private Sub ZoomTrackBar_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZoomTrackBar.Scroll
        ' The scroll area depends on the zoom, so it is resized before repainting.
        SetScrollMin()
        Me.pnlPaint.Refresh()
    End Sub

    Private Sub CalcularRed(ByVal IDLineaLote As Integer)
        Dim i As Integer
        Dim st As New Business.Bodega.BdgVino.StExpTrazaAlbVenta(IDLineaLote, CStr(Me.cbxTipoOperacion.Value))
        Dim dt As DataTable = Engine.UI.ExpertisApp.ExecuteTask(Of Business.Bodega.BdgVino.StExpTrazaAlbVenta, DataTable)(AddressOf Business.Bodega.BdgVino.ExplosionTrazabilidadAlbaranVenta, st)
        Dim h As New Hashtable
        Dim maxId As Integer = 0
        ' The node array is sized from the id in the table's last row, so each id and idpdr must
        ' fit within it.
        If dt.Rows.Count > 0 Then maxId = CType(dt.Rows(dt.Rows.Count - 1)("id"), Integer)
        Dim nArray(maxId) As Nodo
        ' Ascending ID order makes a parent's slot in nArray filled before its children are
        ' attached to it.
        Dim rows() As DataRow = dt.Select(Nothing, "ID")
        Dim x As Integer
        For x = 0 To rows.Length - 1
            Dim r As DataRow = rows(x)
            ' Rows sharing an IDNodo reuse one Nodo, so a node can be attached under several
            ' parents.
            Dim n As Nodo = CType(h(r("IDNodo")), Nodo)

            If n Is Nothing Then
                Dim label As String = String.Empty
                If r("TipoNodo") = "AV" Then
                    label = "Art. : " & r("IDArticulo") & vbNewLine & "Lote : " & r("Lote") & vbNewLine & "Fecha : " & r("Fecha") & vbNewLine & "AV : " & r("Documento")
                ElseIf (r("TipoNodo") = "OF") Then
                    label = "Art. : " & r("IDArticulo") & vbNewLine & "Lote : " & r("Lote") & vbNewLine & "Fecha : " & r("Fecha") & vbNewLine & "OF : " & r("Documento")
                ElseIf (r("TipoNodo") = "VI") Then
                    ' Appending String.Empty turns a null operation type into an empty string
                    ' before ToUpper.
                    label = "Art. : " & r("IDArticulo") & vbNewLine & "Lote : " & r("Lote") & vbNewLine & "Fecha : " & r("Fecha") & vbNewLine & "OP : " & r("NOperacion") & "/" & CStr(r("IDTipoOperacion") & String.Empty).ToUpper() & vbNewLine & "Depósito : " & r("IDDeposito")
                End If

                ' A TipoNodo other than AV, OF or VI gets an empty label; i numbers nodes in
                ' creation order.
                n = New Nodo(i, label)
                n.Row = r
                h.Add(r("IDNodo"), n)
                i = i + 1
            End If

            If r("idpdr") > 0 Then
                nArray(CType(r("idpdr"), Integer)).Add(n)
            End If
            nArray(CType(r("id"), Integer)) = n
        Next

        ReDim oos(h.Count - 1)
        h.Values.CopyTo(oos, 0)
        Array.Sort(oos)
        Dim j As Integer
        For j = 0 To oos.Length - 1
            oos(j).OrderChilds()
        Next
        ' MaxLevelItems is one more than the value Organizar returns for the first sorted node,
        ' and sets the scroll height.
        If oos.Length > 0 Then MaxLevelItems = oos(0).Organizar(0) + 1

        SetScrollMin()
        Me.pnlPaint.Refresh()
    End Sub

    Public Sub SetScrollMin()
        If oos.Length = 0 Then Return
        ' Calculamos el factor de aumento del zoom
        Dim factor As Single = GetFactor()

        ' Width is a 30 margin, 160 per level of the last sorted node, a 120 node width and a 30
        ' margin; level 2 at zoom 1 gives 500.
        Dim ScrollMinSizeX As Integer = CInt((30 + 160 * (oos(oos.Length - 1).Nivel) + 120 + 30) * factor)
        ' Height uses 110 per row of MaxLevelItems; 3 rows give 30+330-40+30 = 350, or 175 at zoom
        ' 0.5.
        Dim ScrollMinSizeY As Integer = CInt((30 + 110 * MaxLevelItems - 40 + 30) * factor)
        Me.pnlPaint.AutoScrollMinSize = New Size(ScrollMinSizeX, ScrollMinSizeY)
    End Sub
End Class
