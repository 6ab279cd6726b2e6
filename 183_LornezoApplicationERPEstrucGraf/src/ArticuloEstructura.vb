' Draws an article's component structure as a tree of labels on a scrollable panel and lets the
' user open related business forms from a node's context menu. On navigation, PintarArbol fetches
' the exploded structure as a DataTable, sizes nodes from the leaf count and depth that fAnchura
' computes, and PintarNodo recursively places one label per row. PintarNodo also records connector
' lines and quantity captions in aLines and aText, which PaintPnl_Paint draws. A right-click
' stores the node's ID in mlngID and enables menu entries from the row's flags, and each menu
' click goes through EjecutarAccion, which finds the row in the ID-sorted view. Under Option
' Compare Text, string comparisons such as the type check in GetColor ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class ArticuloEstructura
    Inherits SimpleMnto

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        AddHandler PaintPnl.MouseDown, AddressOf PaintPnl_MouseDown
        AddHandler PaintPnl.MouseMove, AddressOf PaintPnl_MouseMove
    End Sub

    ''' <summary>
    ''' Structure rows for the current article, each with ID and IDPadre linking it to its parent (0
    ''' for the root). Its DefaultView is sorted by ID so FindRows can look a node up by its ID.
    ''' </summary>
    Private mrsEstr As DataTable
    ''' <summary>
    ''' ID of the node last right-clicked; 0 means the root article, whose data comes from the form
    ''' fields rather than mrsEstr.
    ''' </summary>
    Private mlngID As Integer
    ''' <summary>
    ''' One label per drawn node, grown by one slot per node with ReDim Preserve; the -1 bound
    ''' starts it empty so PintarArbol can reset it the same way.
    ''' </summary>
    Private aLabels(-1) As System.Windows.Forms.Label
    Private mMouseDownPoint As Point

    ''' <summary>
    ''' Line segments and captions gathered while laying out the tree and drawn by PaintPnl_Paint on
    ''' each repaint.
    ''' </summary>
    Private aLines As New LinesList
    Private aText As New TextList

#Region "Acciones de negocio"
    Private Enum Accion
        AbrirArticulo
        AbrirDisponibilidad
        AbrirPautaFinal
        AbrirPautaControl
        AbrirPautaRecepcion
        AbrirPedidoVenta
        AbrirAlbaranVenta
        AbrirFacturaVenta
        AbrirPedidoCompra
        AbrirAlbaranCompra
        AbrirFacturaCompra
        AbrirOrdenFabricacion
    End Enum

    ''' <summary>
    ''' Resolves the article of the node last right-clicked and opens the form keyed by the chosen
    ''' action. The lookup relies on mrsEstr still holding the tree that produced the label, and on
    ''' its view being sorted by ID.
    ''' </summary>
    Private Sub EjecutarAccion(ByRef lngAccion As Accion)
        Dim strID As String
        Dim rwFilas() As DataRowView
        ' A nonzero mlngID is a component row, so its IDComponente is used; otherwise the root
        ' article shown in IDArticulo is used.
        If mlngID <> 0 Then
            rwFilas = mrsEstr.DefaultView.FindRows(mlngID)
            strID = rwFilas(0)("IDComponente")
        Else
            strID = IDArticulo.Text
        End If
        ' Every form except the article form receives the article ID through this table under the
        ' key IDArticulo.
        Dim ht As New Hashtable
        ht.Add("IDArticulo", strID)
        Select Case lngAccion
            Case Accion.AbrirArticulo
                ' Abrir Articulo
                ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", strID))
            Case Accion.AbrirDisponibilidad
                ' Disponibilidad
                ExpertisApp.OpenForm("DISP", , ht)
            Case Accion.AbrirPedidoVenta
                ' Buscar Pedidos de Venta
                ExpertisApp.OpenForm("CPV", , ht)
            Case Accion.AbrirAlbaranVenta
                ' Buscar Albaranes de venta (TODOS los albaranes)
                ExpertisApp.OpenForm("EAVD", , ht)
            Case Accion.AbrirFacturaVenta
                ' Buscar Facturas de venta
                ExpertisApp.OpenForm("DFVD", , ht)
            Case Accion.AbrirPedidoCompra
                ' Buscar Pedidos de Compra
                ExpertisApp.OpenForm("CPC", , ht)
            Case Accion.AbrirAlbaranCompra
                ' Buscar Albaranes de compra
                ExpertisApp.OpenForm("EACD", , ht)
            Case Accion.AbrirFacturaCompra
                ' Buscar Facturas de compra
                ExpertisApp.OpenForm("DFCD", , ht)
            Case Accion.AbrirOrdenFabricacion
                ' Buscar Ordenes de Fabricación
                ExpertisApp.OpenForm("SITFABRICA", , ht)
            Case Accion.AbrirPautaFinal
                ' Buscar Pauta de Control Final
                ExpertisApp.OpenForm("CCPAUTAFIN", , ht)
            Case Accion.AbrirPautaControl
                ' Pauta de Control de Proceso
                ExpertisApp.OpenForm("CCPAUTAPRO", , ht)
            Case Accion.AbrirPautaRecepcion
                ' Pauta de recepcion de materias primas
                ExpertisApp.OpenForm("CCPAUTAREC", , ht)
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Returns how many leaf nodes lie under lngID and raises lngProfundidad to the deepest level
    ''' reached, counting lngID's own level as lngProfAct. Example: a root with child A (no
    ''' children) and child B (two children) gives A=1, B=2, root=3, and lngProfundidad ends at 2.
    ''' </summary>
    Private Function fAnchura(ByVal lngID As Integer, ByRef rs As DataTable, ByRef lngProfundidad As Integer, ByVal lngProfAct As Integer) As Integer
        If lngProfundidad < lngProfAct Then
            lngProfundidad = lngProfAct
        End If

        Dim r As DataRow
        Dim ra() As DataRow
        Dim lngAnchura As Integer, lngSubAnchura As Integer

        ra = rs.Select(AdoFilterComposer.ComposeNumericFilter("IDPadre", FilterOperator.Equal, lngID))
        lngSubAnchura = ra.Length
        ' A node with children is as wide as the sum of its children's widths. That sum is never
        ' below the child count because each child adds at least 1, so the comparison below leaves
        ' the sum in place.
        If lngSubAnchura > 0 Then
            For Each r In ra
                lngAnchura = lngAnchura + fAnchura(r("ID"), rs, lngProfundidad, lngProfAct + 1)
            Next
            If lngSubAnchura < lngAnchura Then
                lngSubAnchura = lngAnchura
            End If
        Else
            ' A leaf occupies one width unit.
            lngSubAnchura = 1
        End If
        Return lngSubAnchura
    End Function

    ''' <summary>
    ''' Adds a label for node lngID centred in a horizontal slot of lngAreaWidth starting at
    ''' lngLeft, then lays out its children one level down, each in a share of the slot proportional
    ''' to its leaf count. Returns the top end of this node's upward connector, which the parent
    ''' uses to join siblings; for the root it returns an empty point.
    ''' </summary>
    Private Function PintarNodo(ByVal lngID As Integer, ByVal lngLeft As Integer, ByVal lngTop As Integer, ByVal lngWidth As Integer, ByVal lngHeight As Integer, ByVal lngAreaWidth As Integer) As Point
        Dim r As DataRow
        Dim ra() As DataRow
        Dim lng0 As Integer, lng As Integer
        Dim lngNewLeft As Integer, lngNewWidth As Integer, lngSubLeft As Integer
        Dim lngSubNodos As Integer
        Dim lngAnchura As Integer

        ' Grows aLabels by one so the new label takes the last slot.
        ReDim Preserve aLabels(aLabels.Length)
        lng0 = aLabels.Length - 1
        Dim lbl As New System.Windows.Forms.Label
        AddHandler lbl.MouseMove, AddressOf lblArt_MouseMove
        AddHandler lbl.MouseUp, AddressOf lblArt_MouseUp

        PaintPnl.Controls.Add(lbl)

        aLabels(lng0) = lbl

        Dim strText As String
        Dim lngColor As Color
        Dim dbPadre As Double
        Dim ptLinea As Point
        Dim ptAnterior As Point
        ' Component nodes take their text, quantity and colour from their row, using the template
        ' label's colour when Color is null; the root uses the form fields and the colour of its
        ' article type.
        If lngID > 0 Then

            Dim rw() As DataRowView = mrsEstr.DefaultView.FindRows(lngID)
            strText = rw(0)("IDComponente") & vbNewLine & rw(0)("DescArticulo")
            dbPadre = rw(0)("Cantidad")
            If IsDBNull(rw(0)("Color")) Then
                lngColor = Me._lblArt_0.BackColor
            Else
                lngColor = System.Drawing.ColorTranslator.FromWin32(rw(0)("Color"))
            End If
        Else
            strText = IDArticulo.Text & vbNewLine & DescArticulo.Text
            lngColor = GetColor()
        End If

        ' Centres the node in its slot. Example: slot 300 wide at left 10 with node width 100
        ' gives left 10 + 100 = 110. The Double result is rounded when stored in the Integer.
        lngNewLeft = lngLeft + ((lngAreaWidth - lngWidth) / 2)
        lbl.Left = lngNewLeft
        lbl.Top = lngTop
        lbl.Width = lngWidth
        lbl.Height = lngHeight
        lbl.Text = strText
        lbl.BackColor = lngColor
        lbl.Tag = lngID
        lbl.Visible = True

        ' The total leaf count under this node is the denominator for splitting the slot among its
        ' children.
        lngAnchura = Me.fAnchura(lngID, mrsEstr, 0, 0)

        lngSubLeft = lngLeft

        ra = mrsEstr.Select(AdoFilterComposer.ComposeNumericFilter("IDPadre", FilterOperator.Equal, lngID))
        lngSubNodos = ra.Length

        ' A nonzero child count counts as True: a line runs down from the bottom centre for half a
        ' node height (plus 1), ending where the children's upward lines end.
        If lngSubNodos Then
            aLines.Add(New Line((lngNewLeft + lngWidth / 2), lngTop + lngHeight, (lngNewLeft + lngWidth / 2), 1 + lngTop + lngHeight * 1.5))
        End If

        ' Every non-root node gets a half-height line up from its top centre, with its quantity,
        ' written as "x" followed by the quantity, drawn at the line's upper end.
        If lngID > 0 Then
            aLines.Add(New Line((lngNewLeft + lngWidth / 2), lngTop, (lngNewLeft + lngWidth / 2), lngTop - lngHeight * 0.5))
            ptLinea = New Point(CInt(lngNewLeft + lngWidth / 2), CInt(1 + lngTop - lngHeight * 0.5))
            aText.Add(New PaintText("x " & dbPadre.ToString, (lngNewLeft + lngWidth / 2), CInt(1 + lngTop - lngHeight * 0.5)))

        End If

        ' Each child is placed two node heights lower in a slot of width lngAreaWidth ×
        ' childLeaves / totalLeaves. Example: slot 300 with 3 leaves gives a one-leaf child 100
        ' and a two-leaf child 200 starting 100 further right.
        For Each r In ra
            lng = r("ID")
            lngNewWidth = (lngAreaWidth * Me.fAnchura(lng, mrsEstr, 0, 0)) / lngAnchura
            Dim ptLinea2 As Point
            ptLinea2 = Me.PintarNodo(lng, lngSubLeft, lngTop + lngHeight * 2, lngWidth, lngHeight, lngNewWidth)
            lngSubLeft = lngSubLeft + lngNewWidth

            ' Joins each child's connector top to the previous child's, forming a horizontal bar.
            ' The X > 0 test skips the first child, when ptAnterior is still the empty point.
            If ptAnterior.X > 0 Then
                Me.aLines.Add(New Line(ptAnterior.X, ptAnterior.Y, ptLinea2.X, ptLinea2.Y))
            End If
            ptAnterior = ptLinea2
        Next
        Return ptLinea
    End Function

    ''' <summary>
    ''' Shows the node's text in the tooltip label: 2 pixels above the node, or below it if it would
    ''' go past the panel's top. It is left-aligned with the node, or right-aligned if it would
    ''' overflow the panel's right edge.
    ''' </summary>
    Private Sub lblArt_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        Dim lbl As System.Windows.Forms.Label
        lbl = eventSender
        Me.lblToolTip.Text = lbl.Text
        If lbl.Top - Me.lblToolTip.Height < 0 Then
            Me.lblToolTip.Top = lbl.Top + lbl.Height + 2
        Else
            Me.lblToolTip.Top = lbl.Top - Me.lblToolTip.Height - 2
        End If
        If lbl.Left + Me.lblToolTip.Width > Me.PaintPnl.ClientRectangle.Width Then
            Me.lblToolTip.Left = lbl.Left + lbl.Width - Me.lblToolTip.Width
        Else
            Me.lblToolTip.Left = lbl.Left
        End If
        Me.lblToolTip.Visible = True
    End Sub

    ''' <summary>
    ''' On a right-click, remembers the node in mlngID for EjecutarAccion and enables menu entries
    ''' from the row's Venta, Fabrica and Compra flags before showing the context menu.
    ''' </summary>
    Private Sub lblArt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim lbl As System.Windows.Forms.Label
        lbl = sender

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Dim vVenta As Janus.Windows.UI.InheritableBoolean
            Dim vFabrica As Janus.Windows.UI.InheritableBoolean
            Dim vCompra As Janus.Windows.UI.InheritableBoolean
            Dim rwFilas() As DataRowView
            mlngID = lbl.Tag
            If mlngID > 0 Then
                rwFilas = mrsEstr.DefaultView.FindRows(mlngID)
                vVenta = IIf(rwFilas(0)("Venta"), Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)
                vFabrica = IIf(rwFilas(0)("Fabrica"), Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)
                vCompra = IIf(rwFilas(0)("Compra"), Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)
            Else
                vVenta = Janus.Windows.UI.InheritableBoolean.True
                vFabrica = Janus.Windows.UI.InheritableBoolean.True
            End If
            Me.mnuOpenPV.Enabled = vVenta
            Me.mnuOpenAV.Enabled = vVenta
            Me.mnuOpenFV.Enabled = vVenta
            Me.mnuOpenPC.Enabled = vCompra
            Me.mnuOpenAC.Enabled = vCompra
            Me.mnuOpenFC.Enabled = vCompra
            Me.mnuOpenPautaRecep.Enabled = vCompra
            ' The final inspection pattern needs the article to be both sold and manufactured.
            If vVenta = Janus.Windows.UI.InheritableBoolean.True And vFabrica = Janus.Windows.UI.InheritableBoolean.True Then
                Me.mnuOpenPautaFinal.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Else
                Me.mnuOpenPautaFinal.Enabled = Janus.Windows.UI.InheritableBoolean.False
            End If
            Me.mnuOpenPautaProc.Enabled = vFabrica
            Me.mnuOpenOF.Enabled = vFabrica
            Me.mnuContext.Show()
        End If
    End Sub

#Region " Toolbar "
    Public Sub mnuOpenAC_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOpenAC.Click
        EjecutarAccion(ArticuloEstructura.Accion.AbrirAlbaranCompra)
    End Sub

    Public Sub mnuOpenArt_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOpenArt.Click
        EjecutarAccion(ArticuloEstructura.Accion.AbrirArticulo)
    End Sub

    Public Sub mnuOpenAV_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOpenAV.Click
        EjecutarAccion(ArticuloEstructura.Accion.AbrirAlbaranVenta)
    End Sub

    Public Sub mnuOpenDisponib_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOpenDisponib.Click
        EjecutarAccion(ArticuloEstructura.Accion.AbrirDisponibilidad)
    End Sub

    Public Sub mnuOpenFC_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOpenFC.Click
        EjecutarAccion(ArticuloEstructura.Accion.AbrirFacturaCompra)
    End Sub

    Public Sub mnuOpenFV_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOpenFV.Click
        EjecutarAccion(ArticuloEstructura.Accion.AbrirFacturaVenta)
    End Sub

    Public Sub mnuOpenOF_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOpenOF.Click
        EjecutarAccion(ArticuloEstructura.Accion.AbrirOrdenFabricacion)
    End Sub

    Public Sub mnuOpenPautaFinal_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOpenPautaFinal.Click
        EjecutarAccion(ArticuloEstructura.Accion.AbrirPautaFinal)
    End Sub

    Public Sub mnuOpenPautaProc_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOpenPautaProc.Click
        EjecutarAccion(ArticuloEstructura.Accion.AbrirPautaControl)
    End Sub

    Public Sub mnuOpenPautaRecep_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOpenPautaRecep.Click
        EjecutarAccion(ArticuloEstructura.Accion.AbrirPautaRecepcion)
    End Sub

    Public Sub mnuOpenPC_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOpenPC.Click
        EjecutarAccion(ArticuloEstructura.Accion.AbrirPedidoCompra)
    End Sub

    Public Sub mnuOpenPV_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOpenPV.Click
        EjecutarAccion(ArticuloEstructura.Accion.AbrirPedidoVenta)
    End Sub

    ''' <summary>
    ''' Rebuilds the tree for the newly shown record, then refreshes so the paint handler draws the
    ''' new lines and captions.
    ''' </summary>
    Private Sub ArticuloEstructura_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        Me.PintarArbol()
        Me.PaintPnl.Refresh()
    End Sub

    ''' <summary>
    ''' Clears the previous tree and lays out a new one fitted to the panel's client area minus a
    ''' 10-pixel margin on each side.
    ''' </summary>
    Private Sub PintarArbol()
        Dim lngMargin As Integer = 10
        Dim lngAreaHeight As Integer, lngAreaWidth As Integer
        Dim lngNodoWidth As Integer, lngNodoHeight As Integer, lngNodoTop As Integer, lngProfundidad As Integer
        Dim lblaux As System.Windows.Forms.Label
        Dim strID As String

        lngAreaHeight = Me.PaintPnl.ClientRectangle.Height - lngMargin * 2
        lngAreaWidth = Me.PaintPnl.ClientRectangle.Width - lngMargin * 2
        ' Old labels are removed from the panel and disposed so repeated navigation does not leave
        ' stale controls behind.
        For Each lblaux In Me.aLabels
            Me.PaintPnl.Controls.Remove(lblaux)
            lblaux.Dispose()
        Next
        ReDim aLabels(-1)
        Me.aLines.Clear()
        Me.aText.Clear()

        lblToolTip.Visible = False
        Me.PaintPnl.Refresh()
        ' With the labels gone, this shrinks the scroll area to whatever controls are left.
        SetScrollMin()


        strID = Me.IDArticulo.Text
        If Len(strID) Then
            ' The business task returns the exploded structure for the current row's article.
            ' Sorting the view by ID is needed by every FindRows lookup in this class.
            Me.mrsEstr = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Cyrinex.Expertis.Business.Negocio.ArticuloEstructura.CalcularEstructuraExplosion, CurrentRow("IDArticulo"))
            Me.mrsEstr.DefaultView.Sort = "ID"
            ' Leaf count of the whole tree (from root ID 0); lngProfundidad receives the tree's
            ' depth.
            lngNodoWidth = Me.fAnchura(0, mrsEstr, lngProfundidad, 0)
            ' Node width: the area width minus one margin per gap, divided evenly among the
            ' leaves, but no narrower than the template label. Example: area 400 with 3 leaves
            ' gives (400 - 40) / 3 = 120.
            lngNodoHeight = (lngAreaWidth - (lngNodoWidth + 1) * lngMargin) / lngNodoWidth
            If lngNodoHeight < Me._lblArt_0.Width Then
                lngNodoHeight = Me._lblArt_0.Width
            End If
            ' Recomputes the width the tree actually needs, which can exceed the panel when the
            ' minimum width applied; the scroll size set afterwards covers the overflow.
            lngAreaWidth = (lngNodoWidth + 1) * lngMargin + lngNodoHeight * lngNodoWidth
            ' Each level uses a node row plus an equal gap, so the height is split into 2 × depth
            ' + 1 rows. Example: height 250 at depth 2 gives 50; if that is under half the node
            ' width (for example 60 when the width is 120), the width shrinks to 100. The node
            ' height is then half the width.
            lngNodoTop = lngAreaHeight / (2 * lngProfundidad + 1)
            If lngNodoTop < lngNodoHeight * 0.5 Then
                lngNodoHeight = lngNodoTop * 2
            End If
            lngNodoTop = lngNodoHeight * 0.5
            Me.PintarNodo(0, lngMargin, lngMargin, lngNodoHeight, lngNodoTop, lngAreaWidth)
        End If
        SetScrollMin()
    End Sub

    ''' <summary>
    ''' Sets the panel's minimum scroll size to the furthest right and bottom edges of its child
    ''' controls so every node can be scrolled into view.
    ''' </summary>
    Public Sub SetScrollMin()
        Dim c As System.Windows.Forms.Control
        Dim nX, nY As Integer
        For Each c In Me.PaintPnl.Controls
            If nX < c.Left + c.Width Then
                nX = c.Left + c.Width
            End If
            If nY < c.Top + c.Height Then
                nY = c.Top + c.Height
            End If
        Next

        Me.PaintPnl.AutoScrollMinSize = New Size(nX, nY)
    End Sub

    Dim vTipoArt As String
    Dim vColorNodo As Color
    ''' <summary>
    ''' Returns the colour of the current article's type, querying TipoArticulo only when IDTipo
    ''' differs from the last type seen. If that type has no colour, the previously cached colour is
    ''' returned.
    ''' </summary>
    Private Function GetColor() As System.Drawing.Color
        If vTipoArt <> CurrentRow("IDTipo") Then
            vTipoArt = CurrentRow("IDTipo")
            Dim oTipos As New TipoArticulo
            Dim rwTAr As DataRow = oTipos.SelOnPrimaryKey(vTipoArt).Rows(0)
            If Not rwTAr.IsNull("Color") Then
                vColorNodo = System.Drawing.ColorTranslator.FromWin32(CInt(rwTAr("Color")))
            End If
        End If
        Return vColorNodo
    End Function

#End Region

    Private Sub PaintPnl_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PaintPnl.Paint
        Dim g As Graphics = e.Graphics
        ' Draws on a 2-pixel copy of the shared black pen, because the shared system pen cannot be
        ' modified; the copy is disposed at the end.
        Dim p As Pen = CType(Pens.Black.Clone, Pen)
        p.Width = 2.0F
        ' Shifting by the display rectangle's origin moves the drawing with the scroll position,
        ' so lines and captions stay aligned with the scrolled labels.
        With Me.PaintPnl.DisplayRectangle
            g.TranslateTransform(.Left, .Top)
        End With
        Dim l As Line
        For Each l In Me.aLines
            g.DrawLine(p, l.p1, l.p2)
        Next
        Dim PT As PaintText
        For Each PT In Me.aText
            g.DrawString(PT.Text, Me.PaintPnl.Font, Brushes.Black, PT.p)
        Next
        p.Dispose()
    End Sub

    Partial Private Structure Line
        Public p1 As Point
        Public p2 As Point
    End Structure

    ''' <summary>
    ''' ArrayList whose Add and indexer are typed to Line so the paint loop reads line segments
    ''' without casts.
    ''' </summary>
    Private Class LinesList
        Inherits ArrayList
        Public Shadows Function Add(ByVal value As Line) As Integer
            Return MyBase.Add(value)
        End Function

        Default Public Shadows Property Item(ByVal index As Integer) As Line
            Get
                Return CType(MyBase.Item(index), Line)
            End Get
            Set(ByVal Value As Line)
                MyBase.Item(index) = Value
            End Set
        End Property
    End Class

    Partial Private Structure PaintText
        Public p As PointF
        Public Text As String
    End Structure

    ''' <summary>
    ''' Same typed wrapper as LinesList, for the quantity captions drawn beside the connectors.
    ''' </summary>
    Private Class TextList
        Inherits ArrayList
        Public Shadows Function Add(ByVal value As PaintText) As Integer
            Return MyBase.Add(value)
        End Function

        Default Public Shadows Property Item(ByVal index As Integer) As PaintText
            Get
                Return CType(MyBase.Item(index), PaintText)
            End Get
            Set(ByVal Value As PaintText)
                MyBase.Item(index) = Value
            End Set
        End Property
    End Class

End Class
