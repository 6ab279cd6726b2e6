' Hosts an editor for a Grafo: a background image with shapes over it that can be panned, zoomed,
' drawn on and linked to ERP records. Asset rows loaded at startup fill a tree grouped by type,
' family and subfamily, and dragging an asset leaf onto Panel2 drops a square shape keyed to that
' asset. Every view conversion uses the same pair, offSet and fx: painting puts a world point p at
' offSet + fx·p, so clicks, drops and hit tests reverse it as (screen − offSet) / fx. Graphs are
' saved and loaded as XML, and opening a shape's linked graph pushes the current graph on
' GrafosStack so Previous can pop back to it. Option Compare Text makes the string comparisons
' here case-insensitive, including the tree's ID change checks.
Option Compare Text

Imports Cyrinex.Expertis.Engine


Public Class frmVisual
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
    ''' <summary>
    ''' Path built click by click in manual paint mode; it is created on the first click and handed
    ''' to a new Shape on double-click, then set back to Nothing.
    ''' </summary>
    Private PaintGp As System.Drawing.Drawing2D.GraphicsPath 'Paint Path
    ''' <summary>
    ''' Graph currently shown. Most handlers do nothing while it is Nothing, and New, Open, Previous
    ''' and linked opens replace it outright.
    ''' </summary>
    Private grf As Grafo
    ''' <summary>
    ''' Graphs left behind by opening a linked graph, newest on top. It is created lazily in
    ''' OpenGrafo, so it stays Nothing until the first open.
    ''' </summary>
    Private GrafosStack As Stack
    ''' <summary>
    ''' Zoom factor applied after the pan offset, set from TrackBar1; 1 means one world unit per
    ''' pixel.
    ''' </summary>
    Private fx As Single = 1
    Private initPoint As Point
    ''' <summary>
    ''' Pan offset in pixels, applied before scaling; Reset puts it back to (0,0).
    ''' </summary>
    Private offSet As Point

#Region "NewCode"

#Region "Declarations"
    ''' <summary>
    ''' Interaction modes; PaintManual builds polygons from clicks, and the toolbar commands switch
    ''' between the modes.
    ''' </summary>
    Private Enum State
        Move
        PaintManual
        PaintRect
        Zoom
    End Enum

    ''' <summary>
    ''' Kind stored on a shape. Its values also serve as tree image indices and line up with the
    ''' first three IconIndex members.
    ''' </summary>
    Public Enum Type
        Grafo
        Inmueble
        Activo
    End Enum

    Public Enum IconIndex
        oTipos
        oFamilias
        oActivos
        oSelected
    End Enum
    ''' <summary>
    ''' Last world point placed in manual paint. PointF.Empty means no point has been placed yet, so
    ''' the next click starts the path without drawing a line.
    ''' </summary>
    Private PaintInitPoint As System.Drawing.PointF

    ''' <summary>
    ''' Cleared when a shape is deleted or a linked graph is opened.
    ''' </summary>
    Private LstGp As Drawing2D.GraphicsPath 'Collection Path
    Private MoveShape As Shape
    Private MoveGpInitPoint As Point

    ''' <summary>
    ''' Shape the context-menu commands act on; Lock and Delete clear it.
    ''' </summary>
    Private SelectedShape As Shape
    Private ResizeRect(-1) As Rectangle
    Private intSelected As Integer = -1

    Private mSelectedColor As Color = Color.SteelBlue
    Private mRectSize As Integer = 6
    Private mShapeDefaultColor As Color = Color.Lime
    ''' <summary>
    ''' Current mode; InitMove sets it to Move at construction.
    ''' </summary>
    Private mState As State

#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' InitMove touches Panel2 and the command items, so it must run after InitializeComponent.
        InitMove()
    End Sub

    Private Sub frmVisual_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dtt As DataTable
        ' Previous starts disabled because no graph has been left yet.
        Me.mnuPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.False
        pnlTree.AutoHide = True

        dtt = CargarActivos()
        LoadTreeView(Me.tvwActivos, dtt)
    End Sub

    Private Sub Panel2_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Panel2.DragOver

        Dim pt As Point = Me.PointToClient(New Point(e.X, e.Y))
        ' Only Activo payloads are accepted, and those come from tree leaves; the drop is allowed
        ' only once a graph exists to receive the shape. Other data leaves the effect untouched.
        If e.Data.GetDataPresent(GetType(Activo)) Then
            If Not grf Is Nothing Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    Private Sub Panel2_DragDrop(ByVal sender As Object, _
                        ByVal e As System.Windows.Forms.DragEventArgs) _
                        Handles Panel2.DragDrop

        Dim pt As Point = Me.PointToClient(New Point(e.X, e.Y))
        If e.Data.GetDataPresent(GetType(Activo)) Then

            Dim dobj As Activo = _
                CType(e.Data.GetData(GetType(Activo)), Activo)

            Dim grPnl As Graphics
            Dim drawRect As Rectangle
            Dim drawingRect As System.Drawing.Rectangle

            grPnl = Panel2.CreateGraphics
            grPnl.TranslateTransform(offSet.X, offSet.Y)
            grPnl.ScaleTransform(fx, fx)
            drawingRect = GetDrawingRectangle(e.X, e.Y)
            grPnl.Dispose()


            ' pt is relative to the form, so the width Panel1 has beyond Panel2 is taken off to
            ' get a Panel2 position, and then the view is undone. The size 100/fx keeps the square
            ' 100 pixels wide on screen: at fx 2 with no offset, a drop 300 pixels into the panel
            ' gives x 150 and width 50, which paint back at 300 and 100.
            drawRect = New Rectangle((pt.X - (Panel1.Width - Panel2.Width) - offSet.X) / fx, (pt.Y - offSet.Y) / fx, 100 / fx, 100 / fx)

            Dim sh As New Shape
            sh.GraphicsPath = New Drawing2D.GraphicsPath
            sh.GraphicsPath.AddRectangle(drawRect)
            ' The shape keeps the asset id and description, which Ir a Gestión later uses to open
            ' that asset.
            sh.Key = dobj.IdActivo
            sh.Text = dobj.DescActivo
            sh.Type = Type.Activo
            grf.Shapes.Add(sh)
            Panel2.Invalidate()

        End If


    End Sub
    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        If Not grf Is Nothing Then
            ' Translating and then scaling puts a world point p at offSet + fx·p; every hit test
            ' and drop reverses this order.
            e.Graphics.TranslateTransform(offSet.X, offSet.Y)
            e.Graphics.ScaleTransform(fx, fx)
            grf.Paint(e.Graphics)
        End If

    End Sub

    Private Sub Panel2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.DoubleClick
        Dim sh As Shape
        If grf Is Nothing Then
            Exit Sub
        End If

        ' A double-click ends the current polygon. It closes the figure and wraps it as a shape
        ' with Type -1, which matches no Type member. It then clears PaintGp and PaintInitPoint so
        ' the next click starts a new polygon.
        If mState = State.PaintManual Then
            If Not PaintGp Is Nothing Then
                PaintGp.CloseFigure()
                PaintInitPoint = PointF.Empty
                sh = New Shape(PaintGp)
                sh.Type = -1
                grf.Shapes.Add(sh)
                PaintGp = Nothing
                Panel2.Invalidate()
            End If

        End If
    End Sub

    Private Sub Panel2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.Click
        Dim pt As Point
        Dim ptf As PointF
        Dim g As Graphics
        If grf Is Nothing Then
            Exit Sub
        End If

        ' Only manual paint reacts to clicks; each click adds one vertex.
        If mState = State.PaintManual Then

            ' MousePosition is in screen coordinates, so it is converted to Panel2 coordinates
            ' before the view transform is undone.
            pt = Panel2.PointToClient(MousePosition)
            If PaintGp Is Nothing Then
                PaintGp = New Drawing2D.GraphicsPath
            End If
            g = Panel2.CreateGraphics
            g.TranslateTransform(offSet.X, offSet.Y)
            g.ScaleTransform(fx, fx)
            ' World point: with offSet (20,0) and fx 2, a click at (120,50) becomes (50,25).
            ptf = New PointF((pt.X - offSet.X) / fx, (pt.Y - offSet.Y) / fx)
            If Not PaintInitPoint.IsEmpty Then
                PaintGp.AddLine(PaintInitPoint, ptf)
            End If

            PaintInitPoint = ptf
            ' The path is drawn straight onto the panel as a preview. It is not in the graph yet,
            ' so any repaint before the double-click erases it.
            Using pn As New Pen(Color.Lime)
                g.DrawPath(pn, PaintGp)
            End Using
            g.Dispose()

        End If
    End Sub

#Region "Coding Controles Externos"

#Region "TrackBar1 ValueChanged "
    Private Sub TrackBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.ValueChanged
        ' Non-negative positions add a tenth per step (5 gives 1.5); negative positions take a
        ' tenth away per step (-5 gives 0.5).
        If TrackBar1.Value >= 0 Then
            fx = 1 + (TrackBar1.Value / 10)
        Else
            fx = (10 + TrackBar1.Value) / 10
        End If
        Panel2.Invalidate()
    End Sub
#End Region

#Region "Previous"
    Private Sub mnuPrevious_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuPrevious.Click
        ' Pops the graph that was showing before the last linked open. Previous is disabled once
        ' nothing is left to pop.
        If GrafosStack.Count <> 0 Then
            grf = GrafosStack.Pop()
            Panel2.Refresh()
        End If

        If GrafosStack.Count = 0 Then
            Me.mnuPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If

    End Sub
#End Region

#Region "New"
    Private Sub NewCmd_Click(ByVal sender As Object, _
                    ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
                    Handles NewCmd.Click
        ' The current graph is replaced before the dialog opens, so cancelling still leaves an
        ' empty graph without an image; the old graph is not stacked.
        grf = New Grafo
        Dim dlgLoad As New OpenFileDialog

        dlgLoad.Filter = "Archivos de imagen(*.bmp; *.jpg; *.gif)|*.BMP;*.JPG;*.GIF|" _
            & "Todos los archivos (*.*)|*.*"

        If dlgLoad.ShowDialog() = DialogResult.OK Then
            Try
                ' If setting ImageFile throws, its message is shown.
                grf.ImageFile = dlgLoad.FileName
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
#End Region

#Region "Open"
    Private Sub OpenCmd_Click(ByVal sender As Object, _
                       ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
                       Handles OpenCmd.Click
        Dim dlgOpen As New OpenFileDialog

        dlgOpen.InitialDirectory = System.Windows.Forms.Application.StartupPath
        dlgOpen.Filter = "Archivos XML (*.xml)|*.XML|" _
            & "Todos los archivos (*.*)|*.*"
        If dlgOpen.ShowDialog = DialogResult.OK Then
            ' With blnInicial True, the graph being replaced is not pushed, so Previous cannot
            ' return to it; any earlier entries stay on the stack.
            OpenGrafo(dlgOpen.FileName, True)
        End If
    End Sub
#End Region

#Region "Save"
    Private Sub SaveCmd_Click(ByVal sender As Object, _
                    ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
                    Handles SaveCmd.Click

        Dim dlgSave As SaveFileDialog
        Dim fs As System.IO.FileStream
        Dim ser As System.Xml.Serialization.XmlSerializer
        Dim ex As Exception

        If Not grf Is Nothing Then
            dlgSave = New SaveFileDialog
            dlgSave.DefaultExt = "*.xml"
            dlgSave.Filter = "Archivos XML (*.xml)|*.XML|" _
                & "Todos los archivos (*.*)|*.*"
            If dlgSave.ShowDialog = System.Windows.Forms.DialogResult.OK Then


                Try


                    ' Serializes with the graph's runtime type, and FileMode.Create overwrites an
                    ' existing file; OpenGrafo reads the file back as GetType(Grafo).
                    ser = New System.Xml.Serialization.XmlSerializer(grf.GetType)
                    fs = New IO.FileStream(dlgSave.FileName, System.IO.FileMode.Create)

                    ser.Serialize(fs, grf)
                    fs.Flush()
                    fs.Close()
                Catch ex
                    MsgBox(ex.Message)
                End Try

            End If

        End If
    End Sub
#End Region

#Region "Move"
    Private Sub MoveCmd_Click(ByVal sender As Object, _
                    ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
                    Handles MoveCmd.Click
        mState = State.Move
        Panel2.Cursor = Cursors.Hand
        MoveCmd.Checked = Janus.Windows.UI.InheritableBoolean.True
        PaintCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        ZoomCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub
#End Region

#Region "Paint"
    Private Sub PaintCmd_Click(ByVal sender As Object, _
                    ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
                    Handles PaintCmd.Click
        ' TagString holds the paint sub-mode last chosen from mnuPaintManual or mnuPaintRect, or
        ' set by InitMove, so this button re-enters that mode.
        mState = CInt(PaintCmd.TagString)
        If mState = State.PaintManual Then
            Panel2.Cursor = Cursors.Default
        Else
            Panel2.Cursor = Cursors.Cross
        End If

        ' Cleared so the first click after entering paint mode draws no line from a point placed
        ' earlier.
        PaintInitPoint = PointF.Empty
        MoveCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        PaintCmd.Checked = Janus.Windows.UI.InheritableBoolean.True
        ZoomCmd.Checked = Janus.Windows.UI.InheritableBoolean.False


    End Sub
#End Region

#Region "Zoom"
    Private Sub ZoomCmd_Click(ByVal sender As Object, _
                        ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
                        Handles ZoomCmd.Click
        mState = State.Zoom
        Panel2.Cursor = Cursors.UpArrow
        MoveCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        PaintCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        ZoomCmd.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub
#End Region

#Region "PaintManual"
    Private Sub mnuPaintManual_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuPaintManual.Click
        PaintCmd.Icon = mnuPaintManual.Icon
        ' Stored as the enum's number in text form; PaintCmd_Click turns it back with CInt.
        PaintCmd.TagString = State.PaintManual
        mState = State.PaintManual
        mnuPaintManual.Checked = Janus.Windows.UI.InheritableBoolean.True
        mnuPaintRect.Checked = Janus.Windows.UI.InheritableBoolean.False
        MoveCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        PaintCmd.Checked = Janus.Windows.UI.InheritableBoolean.True
        ZoomCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        Panel2.Cursor = Cursors.Default
    End Sub

#End Region

#Region "PaintRect"
    Private Sub mnuPaintRect_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuPaintRect.Click
        PaintCmd.Icon = mnuPaintRect.Icon
        PaintCmd.TagString = State.PaintRect
        mState = State.PaintRect
        mnuPaintRect.Checked = Janus.Windows.UI.InheritableBoolean.True
        mnuPaintManual.Checked = Janus.Windows.UI.InheritableBoolean.False
        MoveCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        PaintCmd.Checked = Janus.Windows.UI.InheritableBoolean.True
        ZoomCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        Panel2.Cursor = Cursors.Cross
    End Sub
#End Region

#Region "Reset"
    Private Sub ResetCmd_Click(ByVal sender As Object, _
                    ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
                    Handles ResetCmd.Click
        ' reset the view
        offSet = Point.Empty
        fx = 1
        ' If the track bar was elsewhere, setting it to 0 also fires ValueChanged, which sets fx
        ' to 1 again; Refresh then repaints at once.
        TrackBar1.Value = 0
        Panel2.Refresh()
    End Sub
#End Region

#Region "Open"
    Private Sub mnuOpen_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOpen.Click
        If Not SelectedShape Is Nothing Then
            If SelectedShape.Path <> String.Empty Then
                ' OpenGrafo pushes the current graph before the linked file loads, so Previous can
                ' come back to it.
                OpenGrafo(SelectedShape.Path)
                LstGp = Nothing

                Panel2.Refresh()

            End If

        End If

    End Sub
#End Region

#Region "Grafo"
    Private Sub mnuGrafo_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuGrafo.Click
        Dim dlg As New OpenFileDialog

        dlg.InitialDirectory = System.Windows.Forms.Application.StartupPath

        If dlg.ShowDialog = DialogResult.OK Then
            Try
                ' If no shape is selected, this line throws, and the Catch reports it like any
                ' other error.
                SelectedShape.Path = dlg.FileName
                ' Text becomes the part after the last backslash: dir\plan.xml gives plan.xml.
                SelectedShape.Text = dlg.FileName.Split("\")(dlg.FileName.Split("\").Length - 1)
                Panel2.Refresh()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
#End Region

#Region "Inmueble"
    Private Sub mnuInmueble_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuInmueble.Click


        Dim busqueda As New Expertis.Engine.UI.AdvancedSearch

        busqueda.EntityName = "InmuebleCabecera"
        busqueda.Open()

        ' Only the first selected row is used; if the search returns no row, the shape is left
        ' untouched.
        If (Not busqueda.SelectedRow Is Nothing AndAlso busqueda.SelectedRow.Rows.Count > 0) Then
            Me.SelectedShape.Key = busqueda.SelectedRow.Rows(0)("IDInmueble").ToString
            ' The label joins number and description, for example 12 - Main office.
            Me.SelectedShape.Text = CStr(busqueda.SelectedRow.Rows(0)("NInmueble") & " - " & busqueda.SelectedRow.Rows(0)("DescInmueble"))
            Me.SelectedShape.Type = Type.Inmueble
            Panel2.Refresh()
        End If


    End Sub
#End Region

#Region "Activo"
    Private Sub mnuActivo_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuActivo.Click

        Dim busqueda As New Expertis.Engine.UI.AdvancedSearch

        busqueda.EntityName = "Activo"
        busqueda.Open()

        If (Not busqueda.SelectedRow Is Nothing AndAlso busqueda.SelectedRow.Rows.Count > 0) Then
            Me.SelectedShape.Key = busqueda.SelectedRow.Rows(0)("IDActivo").ToString
            Me.SelectedShape.Text = CStr(busqueda.SelectedRow.Rows(0)("DescActivo"))
            Me.SelectedShape.Type = Type.Activo
            Panel2.Refresh()
        End If

    End Sub
#End Region

#Region "Ir a Gestión"
    Private Sub mnuGestion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuGestion.Click
        If (Not Me.SelectedShape Is Nothing) Then
            ' Opens MINMUEBLE or MACT filtered by the stored key, depending on the shape's type;
            ' shapes of any other type do nothing.
            If (Me.SelectedShape.Type = Type.Inmueble) Then
                Expertis.Engine.UI.ExpertisApp.OpenForm( _
                    "MINMUEBLE", _
                    New StringFilterItem("IDInmueble", FilterOperator.Equal, Me.SelectedShape.Key), _
                    Nothing, Nothing)
            ElseIf (Me.SelectedShape.Type = Type.Activo) Then
                Expertis.Engine.UI.ExpertisApp.OpenForm( _
                    "MACT", _
                    New StringFilterItem("IDActivo", FilterOperator.Equal, Me.SelectedShape.Key), _
                    Nothing, Nothing)
            End If
        End If
    End Sub
#End Region

#Region "Lock"
    Private Sub mnuLock_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuLock.Click

        If Not Me.SelectedShape Is Nothing Then

            ' The check mark mirrors the shape's Locked flag as ShowShapeMenu set it, so flipping
            ' the check flips the lock.
            If Me.mnuLock.Checked = Janus.Windows.UI.InheritableBoolean.False Then
                Me.mnuLock.Checked = Janus.Windows.UI.InheritableBoolean.True
                Me.SelectedShape.Locked = True

            Else
                Me.mnuLock.Checked = Janus.Windows.UI.InheritableBoolean.False
                Me.SelectedShape.Locked = False
            End If
            ' The selection is cleared after each toggle.
            Me.SelectedShape = Nothing
        End If


    End Sub
#End Region

#Region "Delete"
    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuDelete.Click
        If Not Me.SelectedShape Is Nothing Then
            ' Removes the shape by reference from the graph's shape list.
            Me.grf.Shapes.Remove(Me.SelectedShape)
            LstGp = Nothing
            Me.SelectedShape = Nothing
            Panel2.Refresh()
        End If
    End Sub
#End Region

#Region "SelectColor "
    Private Sub mnuSelectColor_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuSelectColor.Click
        If Not SelectedShape Is Nothing Then

            Dim dialogC As New System.Windows.Forms.ColorDialog
            If dialogC.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The colour is stored as a packed ARGB integer.
                SelectedShape.BackColor = dialogC.Color.ToArgb()
            End If
            Me.Panel2.Refresh()
        End If
    End Sub
#End Region

#Region " mnuTransparency_Click"
    Private Sub mnuTransparency_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuTransparency.Click
        If Not SelectedShape Is Nothing Then
            ' Stores Color.Empty's ARGB value in place of a colour.
            SelectedShape.BackColor = Color.Empty.ToArgb()
            Panel2.Refresh()
        End If
    End Sub
#End Region

#Region "Arbol de activos : Drag/Drop Action"
    Private Sub tvwActivos_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvwActivos.MouseDown
        ' Get the tree node at the clicked location.
        Dim tNode As TreeNode = tvwActivos.GetNodeAt(e.X, e.Y)
        ' The pressed node becomes current before the drag starts. Only asset leaves carry a Tag
        ' (an Activo set by LoadTreeView), so group nodes start no drag.
        tvwActivos.SelectedNode = tNode

        ' Check for a null node.
        If Not tNode Is Nothing AndAlso Not tNode.Tag Is Nothing Then
            'Start the DragDrop operation.
            tvwActivos.DoDragDrop(tNode.Tag, DragDropEffects.All)
        End If
    End Sub
#End Region

#End Region

#Region "Methods"

#Region "GetShapeFromViewerPoint"
    ''' <summary>
    ''' Hit test in world space: the view is undone from the point, and the first shape in list
    ''' order whose path contains it wins. With no hit, or no graph, the function falls through and
    ''' returns Nothing.
    ''' </summary>
    Private Function GetShapeFromViewerPoint(ByVal x As Integer, _
                                             ByVal y As Integer) As Shape
        Dim sh As Shape

        If Not Me.grf Is Nothing Then
            For Each sh In Me.grf.Shapes()

                If sh.GraphicsPath.IsVisible((x - Me.offSet.X) / Me.fx, _
                    (y - Me.offSet.Y) / Me.fx) Then

                    Return sh
                End If
            Next
        End If

    End Function
#End Region

#Region "ShowShapeMenu"
    ''' <summary>
    ''' The items are reset first and then enabled from the selected shape: Open needs a linked path
    ''' and Ir a Gestión needs a key. x and y are Panel2 coordinates.
    ''' </summary>
    Private Sub ShowShapeMenu(ByVal x As Integer, ByVal y As Integer)
        If Not Me.SelectedShape Is Nothing Then

            Me.mnuLock.Checked = Janus.Windows.UI.InheritableBoolean.False
            Me.mnuOpen.Enabled = Janus.Windows.UI.InheritableBoolean.False
            Me.mnuGestion.Enabled = Janus.Windows.UI.InheritableBoolean.False

            If Me.SelectedShape.Locked Then
                Me.mnuLock.Checked = Janus.Windows.UI.InheritableBoolean.True
            End If
            If Me.SelectedShape.Path <> String.Empty Then
                Me.mnuOpen.Enabled = Janus.Windows.UI.InheritableBoolean.True
            End If
            If Me.SelectedShape.Key <> String.Empty Then
                Me.mnuGestion.Enabled = Janus.Windows.UI.InheritableBoolean.True
            End If
            Me.ctxMenu.Show(Me.Panel2, New Point(x, y))

        End If
    End Sub
#End Region

#End Region

#End Region


#Region "New Code"

    ''' <summary>
    ''' The default mode is Move, and the paint button is primed for manual painting so that its
    ''' first click enters PaintManual.
    ''' </summary>
    Private Sub InitMove()
        mState = State.Move
        Panel2.Cursor = Cursors.Hand
        Me.MoveCmd.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.PaintCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        ZoomCmd.Checked = Janus.Windows.UI.InheritableBoolean.False

        Me.PaintCmd.Icon = Me.mnuPaintManual.Icon
        Me.PaintCmd.TagString = State.PaintManual
        mnuPaintManual.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Loads a graph from XML and makes it current. Unless blnInicial is set, the graph being left
    ''' is pushed first so Previous can return to it. On failure that push is undone, and grf keeps
    ''' its old value because it is only assigned after a successful read.
    ''' </summary>
    Private Sub OpenGrafo(ByVal strFilename As String, Optional ByVal blnInicial As Boolean = False)
        Dim xmls As System.Xml.Serialization.XmlSerializer
        Dim fs As System.IO.FileStream = Nothing
        Dim settings As System.Xml.XmlReaderSettings
        Try

            If GrafosStack Is Nothing Then
                GrafosStack = New Stack
            End If
            If Not blnInicial Then
                GrafosStack.Push(grf)
            End If
            If GrafosStack.Count > 0 Then
                Me.mnuPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.True
            End If
            xmls = New System.Xml.Serialization.XmlSerializer(GetType(Grafo))
            fs = New IO.FileStream(strFilename, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            settings = New System.Xml.XmlReaderSettings
            ' DTDs are refused and no resolver is set, so the reader fetches no external entities.
            settings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
            settings.XmlResolver = Nothing
            ' The reader leaves fs open (CloseInput defaults to false), so the Finally block is
            ' what releases the file. FileShare.ReadWrite allows reading a file that is open
            ' elsewhere.
            Using rdr As System.Xml.XmlReader = System.Xml.XmlReader.Create(fs, settings)
                grf = CType(xmls.Deserialize(rdr), Grafo)
            End Using
            Panel2.Invalidate(Panel2.DisplayRectangle())
        Catch ex As Exception
            If Not blnInicial Then
                ' Removes the entry pushed above; grf was not replaced, so the stack matches the
                ' view again.
                GrafosStack.Pop()
            End If
            If GrafosStack.Count > 0 Then
                Me.mnuPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.True
            End If
            MsgBox(ex.Message)
        Finally
            If Not fs Is Nothing Then
                fs.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Normalises the rectangle spanned by PaintInitPoint and (x,y), whatever the drag direction:
    ''' start (50,80) and end (20,100) give left 20, top 80, width 30 and height 20.
    ''' </summary>
    Private Function GetDrawingRectangle(ByVal x As Integer, ByVal y As Integer) As Rectangle
        Dim right As Single
        Dim left As Single
        Dim down As Single
        Dim up As Single

        If Me.PaintInitPoint.X < x Then
            left = Me.PaintInitPoint.X
            right = x
            If Me.PaintInitPoint.Y < y Then

                up = Me.PaintInitPoint.Y
                down = y
            Else

                up = y
                down = Me.PaintInitPoint.Y
            End If

        Else
            left = x
            right = Me.PaintInitPoint.X
            If Me.PaintInitPoint.Y < y Then

                up = Me.PaintInitPoint.Y
                down = y
            Else

                up = y
                down = Me.PaintInitPoint.Y
            End If
        End If
        Return New Rectangle(left, up, right - left, down - up)
    End Function
#Region "Arbol"

    Private Function CargarActivos() As DataTable
        Dim oDataEngine As New Expertis.Engine.BE.DataEngine
        ' Rows come sorted by type, family, subfamily (descending) and asset. LoadTreeView relies
        ' on this order, because it opens a new group node only when an ID differs from the
        ' previous row's.
        Return oDataEngine.RetrieveData("vfrmVisual", Nothing, CType(Nothing, IFilter), "IdTipo, IdFamilia, IdSubFamilia DESC, IdActivo", False)
    End Function
    ''' <summary>
    ''' Builds a Tipo, Familia, SubFamilia, asset tree from the sorted rows; assets without a
    ''' subfamily hang straight off their family. Only asset nodes get a Tag, an Activo built from
    ''' the row, and that Tag is what the tree drag carries.
    ''' </summary>
    Public Sub LoadTreeView(ByRef Tree As TreeView, ByVal dtt As DataTable, Optional ByVal strFilter As String = Nothing)
        Dim strPrevious As String
        Dim strText As String = ""
        Dim pn As TreeNode
        Dim cn As TreeNode
        Dim sn As TreeNode
        Dim lastIDTipo As String
        Dim lastIDFamilia As String
        Dim lastIDSubFamilia As String
        Dim dttRow As DataRow

        ' The tree is hidden while it is rebuilt and shown again at the end; a Nothing table
        ' leaves it empty but visible.
        Tree.Visible = False
        Tree.Nodes.Clear()

        If Not dtt Is Nothing Then
            lastIDTipo = String.Empty
            For Each dttRow In dtt.Rows

                If dttRow("IDTipo") <> lastIDTipo Then
                    ' A new type resets the family tracker, so a family id repeated under another
                    ' type still gets its own node.
                    lastIDFamilia = String.Empty
                    If Not dttRow.IsNull("DescTipo") Then
                        strText = CStr(dttRow("DescTipo"))
                    Else
                        strText = ""
                    End If
                    strPrevious = CStr(dttRow("IdTipo") & " -> " & strText)
                    pn = New TreeNode(strPrevious)
                    ' Image indices reuse Type values: 0 for type nodes, 1 for family and
                    ' subfamily nodes, 2 for assets, and oSelected (3) when a node is selected.
                    pn.ImageIndex = Type.Grafo
                    pn.SelectedImageIndex = IconIndex.oSelected
                    Tree.Nodes.Add(pn)
                    lastIDTipo = CStr(dttRow("IdTipo"))
                End If

                ' Rows without a family add nothing at this level; a new family resets the
                ' subfamily tracker in the same way.
                If Not dttRow.IsNull("IdFamilia") AndAlso dttRow("IdFamilia") <> lastIDFamilia Then
                    lastIDSubFamilia = String.Empty
                    strPrevious = CStr(dttRow("IdFamilia") & " -> ")
                    If Not dttRow.IsNull("DescFamilia") Then
                        strPrevious &= dttRow("DescFamilia")
                    End If
                    cn = New TreeNode(strPrevious)
                    cn.ImageIndex = Type.Inmueble
                    cn.SelectedImageIndex = IconIndex.oSelected
                    pn.Nodes.Add(cn)
                    lastIDFamilia = CStr(dttRow("IDFamilia"))
                End If
                If Not dttRow.IsNull("IDSubFamilia") Then
                    If dttRow("IdSubFamilia") <> lastIDSubFamilia Then
                        strPrevious = CStr(dttRow("IdSubFamilia") & " -> ")
                        If Not dttRow.IsNull("DescSubFamilia") Then
                            strPrevious &= dttRow("DescSubFamilia")
                        End If
                        sn = New TreeNode(strPrevious)
                        sn.ImageIndex = Type.Inmueble
                        sn.SelectedImageIndex = IconIndex.oSelected
                        cn.Nodes.Add(sn)
                        lastIDSubFamilia = CStr(dttRow("IDSubFamilia"))
                    End If
                    If Not dttRow.IsNull("IDActivo") Then
                        ' Appending String.Empty makes a DBNull serial number read as empty, so
                        ' the label then starts with " - ".
                        strPrevious = CStr(dttRow("NSerie") & String.Empty & " - ")
                        If Not dttRow.IsNull("DescActivo") Then
                            strPrevious &= dttRow("DescActivo")
                        End If
                        Dim an As TreeNode = New TreeNode(strPrevious)
                        an.Tag = New Activo(dttRow)

                        an.ImageIndex = Type.Activo
                        an.SelectedImageIndex = IconIndex.oSelected
                        sn.Nodes.Add(an)
                    End If
                Else
                    ' With no subfamily, the asset goes directly under the family node.
                    If Not dttRow.IsNull("IDActivo") Then
                        strPrevious = CStr(dttRow("NSerie") & String.Empty & " - ")
                        If Not dttRow.IsNull("DescActivo") Then
                            strPrevious &= dttRow("DescActivo")
                        End If
                        Dim an As TreeNode = New TreeNode(strPrevious)
                        an.Tag = New Activo(dttRow)
                        an.ImageIndex = Type.Activo
                        an.SelectedImageIndex = IconIndex.oSelected
                        cn.Nodes.Add(an)
                    End If
                End If

            Next
        End If
        Tree.Visible = True

    End Sub

#End Region

#End Region



End Class
