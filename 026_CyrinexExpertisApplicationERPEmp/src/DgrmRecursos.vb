' Shows a background image with polygon shapes drawn over it, stored per record as XML in the
' GraficoXml column, where each shape can be linked to a resource key. Mouse handling on
' PaintPanel depends on mState (Move, Paint or Zoom). Every viewer point is mapped to graph space
' with the shared offSet and fx values, so painting, hit tests and new vertices all use the same
' transform. Clicking a linked shape either opens the materials form or fills the side panel with
' the resource's photo and its activities for the chosen date. Those activities come from the
' MDtActRecursos cache, which FiltrarActividadesRecursos must reload with no argument before it is
' called with a key.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class DgrmRecursos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Declaración de Variables"
    ''' <summary>
    ''' Graph of the current record. It is Nothing when the record has no stored graph, and painting
    ''' and hit tests then do nothing.
    ''' </summary>
    Private grf As Grafo
    ''' <summary>
    ''' Zoom factor. A graph point p is drawn at p * fx + offSet. For example, with fx 2 and offSet
    ''' (10,20), the viewer point (50,60) maps back to the graph point (20,20).
    ''' </summary>
    Private fx As Single = 1
    ''' <summary>
    ''' Polygon being drawn in Paint mode, in graph coordinates. It is created on the first click
    ''' and becomes a Shape on double click.
    ''' </summary>
    Private PaintGp As System.Drawing.Drawing2D.GraphicsPath
    ''' <summary>
    ''' Start of the zoom rectangle. MouseUp zooms only when this is not empty, and it is cleared
    ''' after every mouse up.
    ''' </summary>
    Private initPoint As System.Drawing.Point
    ''' <summary>
    ''' Pixel translation applied before scaling. ResetCmd sets it back to empty together with fx =
    ''' 1.
    ''' </summary>
    Private offSet As System.Drawing.Point
    ''' <summary>
    ''' Last vertex added in Paint mode, in graph coordinates. While it is empty, the next click
    ''' only sets the start point and adds no line.
    ''' </summary>
    Private PaintInitPoint As System.Drawing.PointF
    Private LastMouseOverShape As Shape
    ''' <summary>
    ''' Shape under the pointer at mouse down in Move mode. It is cleared on every mouse up.
    ''' </summary>
    Private MoveShape As Shape
    Private MoveGpInitPoint As System.Drawing.Point
    ''' <summary>
    ''' Shape that was right-clicked. It is the target of the context menu commands.
    ''' </summary>
    Private SelectedShape As Shape
    ''' <summary>
    ''' Used both for the default pen and for DrawSettings.DefaultPenWidth, so the two stay equal.
    ''' </summary>
    Private Const dfltPenWidth As Integer = 2

    Private ColorTrabajoPendiente As System.Drawing.Color = Color.Salmon 'rojo
    Private ColorTrabajoTerminado As System.Drawing.Color = Color.GreenYellow 'Verde

    ''' <summary>
    ''' Default brush, font and pen handed to Grafo.Paint on every repaint.
    ''' </summary>
    Private mDrawSettings As DrawSettings
    Private mState As State
    Public Enum EnumModo
        Alta
        Modif
    End Enum

    Private Enum State
        Move
        Paint
        Zoom
    End Enum

    ''' <summary>
    ''' Key of the resource whose shape was last left-clicked. It is emptied when the click misses
    ''' any linked shape. CmdAltaRecurso and a date change use it to re-filter the schedule.
    ''' </summary>
    Private MIDRecurso As String
    ''' <summary>
    ''' All resources, sorted by IDRecurso so that DefaultView.Find can look them up by a shape key.
    ''' </summary>
    Private MDtRecursos As DataTable
    ''' <summary>
    ''' Activities from vFrmCalendarioRecurso for the selected date, for all resources. The schedule
    ''' gets only the rows of one resource copied from here.
    ''' </summary>
    Private MDtActRecursos As DataTable
    ''' <summary>
    ''' Row of the appointment last clicked or selected when the menu opened. The modify, delete and
    ''' double-click handlers all read it.
    ''' </summary>
    Protected DrRecurso As DataRowView
    Private FrmTool As New FrmQuickInfoRecurso

#End Region

    ''' <summary>
    ''' Restores the side panel width saved on closing, but only when that width is positive. It
    ''' then builds the draw defaults and starts in Move mode.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        AdditionalPanel.AutoHide = True
        Dim AnchoPanel As Integer = New GeneralDgrmRecursos().GetSizePanel("DgrmRecursos")
        If AnchoPanel > 0 Then PnlInfoRecurso.Width = AnchoPanel

        mDrawSettings = New DrawSettings
        mDrawSettings.DefaultBrush = New System.Drawing.SolidBrush(System.Drawing.Color.White)
        mDrawSettings.DefaultFont = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        mDrawSettings.DefaultPen = New System.Drawing.Pen(System.Drawing.Color.Gold, dfltPenWidth)
        mDrawSettings.DefaultPenWidth = dfltPenWidth
        InitMove()
    End Sub

#Region "Helpers"

    ''' <summary>
    ''' Drops every reference to shapes and in-progress drawing, so that nothing from a previous
    ''' graph survives navigation.
    ''' </summary>
    Private Sub LimpiarVariablesRecursos()
        initPoint = Point.Empty
        offSet = Point.Empty
        PaintInitPoint = PointF.Empty
        PaintGp = Nothing
        LastMouseOverShape = Nothing
        MoveShape = Nothing
        MoveGpInitPoint = Nothing
        SelectedShape = Nothing
    End Sub

    ''' <summary>
    ''' Maps the schedule's start, end, text and description fields to columns of the activity rows.
    ''' </summary>
    Private Sub LoadSchdRecursosOptions()

        SchdRecursos.StartTimeMember = "FechaCalendario"
        SchdRecursos.EndTimeMember = "FechaCalendarioFin"
        SchdRecursos.TextMember = "TextMember"
        SchdRecursos.DescriptionMember = "Texto"
    End Sub

    ''' <summary>
    ''' Loads every resource. The sort is needed by the Find calls in LoadInfoRecurso and the
    ''' Navigated handler.
    ''' </summary>
    Private Sub FiltrarRecursos()
        MDtRecursos = New Cyrinex.Expertis.Business.CRM.Recurso().Filter()
        MDtRecursos.DefaultView.Sort = "IDRecurso"
    End Sub

    ''' <summary>
    ''' With an empty key it reloads the MDtActRecursos cache for the calendar date and leaves the
    ''' schedule alone. With a key it shows that resource's cached rows in the schedule. Callers
    ''' therefore call it first with no key and then with MIDRecurso.
    ''' </summary>
    Private Sub FiltrarActividadesRecursos(Optional ByVal IDRecurso As String = "")
        Dim Filtro As New Cyrinex.Expertis.Engine.Filter

        If Length(IDRecurso) > 0 Then
            SchdRecursos.Date = CDate(ClbVerPorFecha.Value)
            ' Clone copies only the schema, so the schedule gets its own table and the cache keeps
            ' all of its rows.
            Dim DtTemp As DataTable = MDtActRecursos.Clone
            ' Apostrophes are doubled so the key stays a valid Select literal: O'Neil becomes
            ' 'O''Neil'. Rows come back ordered by FechaCalendario.
            For Each dr As DataRow In MDtActRecursos.Select("IDRecurso = '" & IDRecurso.Replace("'", "''") & "'", "FechaCalendario")
                DtTemp.Rows.Add(dr.ItemArray)
            Next
            ' Marks the copied rows as unchanged so the schedule's table starts with no pending
            ' changes.
            DtTemp.AcceptChanges()
            SchdRecursos.DataSource = DtTemp
            SchdRecursos.Refresh()
        Else
            Filtro.Add(New Cyrinex.Expertis.Engine.DateFilterItem("Fecha", ClbVerPorFecha.Value))
            MDtActRecursos = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vFrmCalendarioRecurso", Filtro, Nothing, Nothing, False, False)
            MDtActRecursos.DefaultView.Sort = "IDRecurso"
        End If

    End Sub

    ''' <summary>
    ''' Creates a docked panel titled "Info. Recurso", selects it and moves PnlInfoRecurso into it
    ''' to fill it.
    ''' </summary>
    Private Sub InicializarVerRecursos()

        Dim Panel As Janus.Windows.UI.Dock.UIPanel
        Panel = New Janus.Windows.UI.Dock.UIPanel("Info. Recurso")
        Panel.Image = ImageList1.Images(0)
        AdditionalPanel.Panels.Add(Panel)
        AdditionalPanel.SelectedPanel = Panel

        Panel.InnerContainer.Controls.Add(PnlInfoRecurso)
        PnlInfoRecurso.Dock = DockStyle.Fill
        PnlInfoRecurso.Visible = True

    End Sub


    ''' <summary>
    ''' Maps the viewer point back to graph space with the inverse of the paint transform. It then
    ''' tests the shapes from the end of the GetShapesByLayer array toward its start, returning the
    ''' first visible shape whose path contains the point, or Nothing.
    ''' </summary>
    Private Function GetShapeFromViewerPoint(ByVal x As Integer, ByVal y As Integer) As Shape
        If Not grf Is Nothing Then
            Dim sh As Shape
            Dim shapes As Shape() = grf.Shapes.GetShapesByLayer
            Dim i As Integer
            For i = shapes.Length - 1 To 0 Step -1
                sh = shapes(i)
                If sh.Visible AndAlso sh.GraphicsPath.IsVisible((x - offSet.X) / fx, (y - offSet.Y) / fx) Then
                    Return sh
                End If
            Next
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Switches to Move mode and makes MoveCmd the only checked tool.
    ''' </summary>
    Private Sub InitMove()
        mState = State.Move
        PaintPanel.Cursor = Cursors.Hand
        MoveCmd.Checked = Janus.Windows.UI.InheritableBoolean.True
        PaintCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        ZoomCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Moves the record from View to Edit so that the base form treats the graph change as a
    ''' pending edit. Any other state, such as a new record, is left as it is.
    ''' </summary>
    Private Sub CambioEstadoEdicion()
        If RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.View Then
            RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Edit
        End If
    End Sub

#End Region

    ''' <summary>
    ''' A missing shape or one with no key clears the resource panel and the schedule. A key that is
    ''' not in MDtRecursos changes only MIDRecurso. Otherwise the Contenedor column decides between
    ''' the materials form and the side panel.
    ''' </summary>
    Private Sub LoadInfoRecurso(ByVal Sh As Shape)
        If Not Sh Is Nothing AndAlso Len(Sh.Key) > 0 Then

            Dim Ubicacion As Integer
            MIDRecurso = Sh.Key
            Ubicacion = MDtRecursos.DefaultView.Find(Sh.Key)
            If Ubicacion >= 0 Then

                Select Case MDtRecursos.DefaultView(Ubicacion).Item("Contenedor")
                    Case True
                        AdditionalPanel.Hide()
                        AdditionalPanel.AutoHide = True
                        Dim Mat As FrmMaterialesRecurso = New FrmMaterialesRecurso()
                        Mat.FechaFiltro = CDate(ClbVerPorFecha.Value)
                        Mat.Recurso = MIDRecurso
                        Mat.Show()

                    Case False

                        AdditionalPanel.Activate()
                        AdditionalPanel.AutoHide = False
                        FrmInfoRecurso.Text = MDtRecursos.DefaultView(Ubicacion).Item("DescRecurso")

                        'Actualizamos la información del recurso

                        Dim objent As New Cyrinex.Expertis.Business.General.EntidadFotoInfo

                        objent.Entidad = "Recurso"
                        objent.Clave = Sh.Key

                        ' Asks for the photos stored for entity "Recurso" with this key. Only the
                        ' first row's Foto bytes are shown.
                        Dim dt As DataTable = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.General.EntidadFotoInfo, DataTable)(AddressOf Cyrinex.Expertis.Business.General.EntidadFoto.ObtenerFotosEntidad, objent)

                        If dt Is Nothing OrElse dt.Rows.Count = 0 Then

                            PicImgRecurso.Image = Nothing


                        Else

                            ' The stream is not closed, because Image.FromStream needs its stream
                            ' for as long as the image is in use.
                            Dim mstream As New IO.MemoryStream(DirectCast(dt.Rows(0).Item("Foto"), Byte()))
                            PicImgRecurso.Image = System.Drawing.Image.FromStream(mstream)


                        End If


                        ' Filters from the cache already loaded for the current date. No data is
                        ' fetched here.
                        FiltrarActividadesRecursos(Sh.Key)

                    Case Else

                End Select

            End If
        Else
            MIDRecurso = String.Empty
            AdditionalPanel.Hide()
            AdditionalPanel.AutoHide = True
            SchdRecursos.DataSource = Nothing
            SchdRecursos.Refresh()

            PicImgRecurso.Image = Nothing
            FrmInfoRecurso.Text = "Recurso..."
        End If

    End Sub

    ''' <summary>Al cargar, se llama inmediatitamente despues de 
    ''' ejecutarse el constructor del formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DgrmRecursos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips data access while the form is hosted by the designer.
        If Not Me.DesignMode Then
            ClbVerPorFecha.Value = Today.Date
            FiltrarRecursos()
            AdditionalPanel.Width = 350


            InicializarVerRecursos()

            LoadSchdRecursosOptions()


        End If
    End Sub

    ''' <summary>
    ''' A new record gets an empty graph, and Find reloads the activity cache. Otherwise the stored
    ''' XML is deserialized and each linked shape's text is refreshed from the current resource
    ''' description, or set to the translated "NO EXISTE" text when the key is unknown. A record
    ''' with no XML gets no graph.
    ''' </summary>
    Private Sub DgrmRecursos_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated

        If e.Action = Engine.DataProviderActions.[New] Then
            'New() va después del Create implícito
            grf = New Grafo
        ElseIf e.Action = Engine.DataProviderActions.Find Then
            FiltrarActividadesRecursos()
        ElseIf Not CurrentRow Is Nothing AndAlso Not CurrentRow.IsNull("GraficoXml") Then
            Dim xml As String = CurrentRow("GraficoXml")
            Dim xmls As New System.Xml.Serialization.XmlSerializer(GetType(Grafo))
            grf = CType(xmls.Deserialize(New IO.StringReader(xml)), Grafo)
            ' Clears any row filter so Find searches every resource.
            MDtRecursos.DefaultView.RowFilter = Nothing
            For Each sh As Shape In grf.Shapes
                ' A nonzero length converts to True, so only shapes with a key are relabelled.
                If Len(sh.Key) Then
                    Dim ind As Integer = MDtRecursos.DefaultView.Find(sh.Key)
                    If ind >= 0 Then
                        sh.Text = MDtRecursos.DefaultView(ind).Item("DescRecurso")
                    Else
                        sh.Text = ExpertisApp.Traslate("NO EXISTE")
                    End If
                End If
            Next
        Else
            grf = Nothing
            PaintPanel.Invalidate()
        End If
        ' Runs after every branch, so no handler keeps a shape from the previous graph.
        LimpiarVariablesRecursos()
        InitMove()
    End Sub

    ''' <summary>
    ''' Replays navigation with the Cancel action, which falls into the deserialization branch and
    ''' brings back the stored graph in place of unsaved edits.
    ''' </summary>
    Private Sub DgrmRecursos_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordCanceled
        DgrmRecursos_Navigated(sender, New Cyrinex.Expertis.Engine.UI.NavigatedEventArgs(Cyrinex.Expertis.Engine.DataProviderActions.Cancel))
    End Sub

    ''' <summary>
    ''' Writes the graph into GraficoXml before the base form saves the row. If the graph is
    ''' Nothing, the column is left unchanged.
    ''' </summary>
    Private Sub DgrmRecursos_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordUpdating
        If Not grf Is Nothing Then

            Dim Xml As System.Xml.Serialization.XmlSerializer
            Dim sw As IO.StringWriter
            Try
                Xml = New System.Xml.Serialization.XmlSerializer(grf.GetType)
                sw = New IO.StringWriter

                ' Passing a single empty qualified name keeps the serializer from adding the xsi
                ' and xsd namespace declarations to the root element.
                Xml.Serialize(sw, grf, New System.Xml.Serialization.XmlSerializerNamespaces(New System.Xml.XmlQualifiedName() {New System.Xml.XmlQualifiedName()}))
                CurrentRow.Item("GraficoXml") = sw.ToString
                sw.Close()
            Catch ex As Exception
                MsgBox(ex.Message)

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Stores the panel width that the constructor reads back on the next opening.
    ''' </summary>
    Private Sub DgrmRecursos_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim DgrmRecursos As New GeneralDgrmRecursos
        DgrmRecursos.SaveSizePanel(PnlInfoRecurso.Width, "DgrmRecursos")
    End Sub

    ''' <summary>
    ''' Translating and then scaling draws a graph point p at p * fx + offSet, the same mapping that
    ''' GetShapeFromViewerPoint inverts.
    ''' </summary>
    Private Sub PaintPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PaintPanel.Paint
        If Not grf Is Nothing Then
            e.Graphics.TranslateTransform(offSet.X, offSet.Y)
            e.Graphics.ScaleTransform(fx, fx)
            grf.Paint(e.Graphics, mDrawSettings)
        End If
    End Sub

    Private Sub PaintPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PaintPanel.MouseDown
        If mState = State.Move Then
            MoveShape = GetShapeFromViewerPoint(e.X, e.Y)
        End If
    End Sub

    ''' <summary>
    ''' Zoom fits the dragged rectangle to the panel and centres it. For example, with an 800x600
    ''' panel, the rectangle (100,100,200,100), fx 1 and offSet 0, fx1 is 4 and fx2 is 6, so fx
    ''' becomes 4. The centre (200,150) gives an offSet of (400-800, 300-600) = (-400,-300), and
    ''' 200*4-400 = 400 puts the centre mid-panel.
    ''' </summary>
    Private Sub PaintPanel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PaintPanel.MouseUp
        If mState = State.Zoom AndAlso Not initPoint.IsEmpty Then
            Dim rect As New System.Drawing.Rectangle(initPoint.X, initPoint.Y, e.X - initPoint.X, e.Y - initPoint.Y)
            Dim fx1 As Single = PaintPanel.Width / rect.Width
            Dim fx2 As Single = PaintPanel.Height / rect.Height
            Dim pt As New Point(CInt(rect.X + rect.Width / 2), CInt(rect.Y + rect.Height / 2))
            Dim fx As Single
            ' Takes the smaller factor so the whole rectangle stays visible on both axes.
            If fx1 < fx2 Then fx = Me.fx * fx1 Else fx = Me.fx * fx2
            offSet.X = CInt(PaintPanel.Width / 2 - (pt.X - offSet.X) * fx / Me.fx)
            offSet.Y = CInt(PaintPanel.Height / 2 - (pt.Y - offSet.Y) * fx / Me.fx)
            Me.fx = fx
            PaintPanel.Refresh()


            InitMove()
        ElseIf mState = State.Move AndAlso e.Button = Windows.Forms.MouseButtons.Right Then
            Dim shv As Shape = GetShapeFromViewerPoint(e.X, e.Y)
            If Not shv Is Nothing Then
                SelectedShape = shv
                ShowShapeMenu(e.X, e.Y)
            End If

        ElseIf mState = State.Move AndAlso e.Button = Windows.Forms.MouseButtons.Left Then

            Dim shv As Shape = GetShapeFromViewerPoint(e.X, e.Y)
            LoadInfoRecurso(shv)

        End If
        ' Cleared whatever the mode, so a later click cannot reuse a stale start point or shape.
        initPoint = Point.Empty
        MoveGpInitPoint = Point.Empty
        MoveShape = Nothing
    End Sub

    ''' <summary>
    ''' Identificar is enabled only for shapes without a key, so a shape can be linked only once
    ''' through this menu.
    ''' </summary>
    Private Sub ShowShapeMenu(ByVal x As Integer, ByVal y As Integer)
        If Not SelectedShape Is Nothing Then
            MnuLock.Checked = SelectedShape.Locked
            MnuIdentificar.Enabled = Len(SelectedShape.Key) = 0
            ShapeCtxMnu.Show(PaintPanel, New Point(x, y))
        End If
    End Sub

    ''' <summary>
    ''' The first click of the double click has already added its vertex through PaintPanel_Click.
    ''' This handler then closes the figure, adds it as a new shape and returns to Move mode.
    ''' </summary>
    Private Sub PaintPanel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PaintPanel.DoubleClick
        If mState = State.Paint Then
            If Not PaintGp Is Nothing Then
                PaintGp.CloseFigure()
                PaintInitPoint = PointF.Empty
                Dim sh As New Shape(PaintGp)
                grf.Shapes.Add(sh)
                PaintGp = Nothing
                PaintPanel.Invalidate()
                CambioEstadoEdicion()
                InitMove()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each click in Paint mode converts the pointer to graph space. After the first click, it adds
    ''' a line from the previous vertex to the new one. The path is drawn straight onto the panel
    ''' with the same transform as a lime preview, which the next repaint replaces.
    ''' </summary>
    Private Sub PaintPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PaintPanel.Click
        If mState = State.Paint Then
            Dim pt As Point = PaintPanel.PointToClient(MousePosition)

            If PaintGp Is Nothing Then
                PaintGp = New System.Drawing.Drawing2D.GraphicsPath
            End If
            Dim gr As Graphics = PaintPanel.CreateGraphics
            gr.TranslateTransform(offSet.X, offSet.Y)
            gr.ScaleTransform(fx, fx)
            Dim PtObj As New PointF((pt.X - offSet.X) / fx, (pt.Y - offSet.Y) / fx)
            If PaintInitPoint.IsEmpty Then
            Else
                PaintGp.AddLine(PaintInitPoint, PtObj)
            End If
            PaintInitPoint = PtObj
            Using pn As New System.Drawing.Pen(System.Drawing.Color.Lime)
                gr.DrawPath(pn, PaintGp)
            End Using
            gr.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Links the selected shape to the resource chosen in the search, using its key and
    ''' description. The shape is also put on layer 0.
    ''' </summary>
    Private Sub MnuIdentificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuIdentificar.Click
        Dim AdvSearch As New Cyrinex.Expertis.Engine.UI.AdvancedSearch
        AdvSearch.EntityName = "Recurso"
        AdvSearch.Open()
        If Not AdvSearch.SelectedRow Is Nothing AndAlso AdvSearch.SelectedRow.Rows.Count Then
            SelectedShape.Key = AdvSearch.SelectedRow.Rows(0).Item("IDRecurso")
            SelectedShape.Text = AdvSearch.SelectedRow.Rows(0).Item("DescRecurso")
            SelectedShape.Layer = 0
            CambioEstadoEdicion()
            PaintPanel.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the lock and releases the selection, so the next menu must come from a new right
    ''' click.
    ''' </summary>
    Private Sub MnuLock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuLock.Click 'Bloquear
        If Not SelectedShape Is Nothing Then
            MnuLock.Checked = Not MnuLock.Checked
            SelectedShape.Locked = MnuLock.Checked
            SelectedShape = Nothing
            CambioEstadoEdicion()
        End If
    End Sub

    ''' <summary>
    ''' Also forgets LastMouseOverShape so that no reference to the removed shape is kept.
    ''' </summary>
    Private Sub MnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuDelete.Click 'Eliminar
        If Not SelectedShape Is Nothing Then
            grf.Shapes.Remove(SelectedShape)
            LastMouseOverShape = Nothing
            SelectedShape = Nothing
            CambioEstadoEdicion()
            PaintPanel.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Seeds the dialog's custom colours with the shape's current text colour.
    ''' </summary>
    Private Sub MnuTextColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTextColor.Click
        Dim ColorDialog As New ColorDialog
        ColorDialog.CustomColors = New Integer() {SelectedShape.ForeColorToInt}
        If ColorDialog.ShowDialog = DialogResult.OK Then
            SelectedShape.ForeColor = ColorDialog.Color
            CambioEstadoEdicion()
            PaintPanel.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Seeds the dialog's custom colours with the shape's current border colour.
    ''' </summary>
    Private Sub MnuBorderColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuBorderColor.Click
        Dim ColorDialog As New ColorDialog
        ColorDialog.CustomColors = New Integer() {SelectedShape.BorderColorToInt}
        If ColorDialog.ShowDialog = DialogResult.OK Then
            SelectedShape.BorderColor = ColorDialog.Color
            CambioEstadoEdicion()
            PaintPanel.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Only the layer changes here. The panel is not refreshed until its next repaint.
    ''' </summary>
    Private Sub MnuOrderBottom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuOrderBottom.Click
        SelectedShape.Layer = 0
        CambioEstadoEdicion()
    End Sub

    Private Sub MnuOrderTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuOrderTop.Click
        SelectedShape.Layer = 1
        CambioEstadoEdicion()
    End Sub

    ''' <summary>
    ''' Modify and delete are enabled only when exactly one appointment is selected and its row has
    ''' an IDRecurso. That row is stored in DrRecurso for the two commands.
    ''' </summary>
    Private Sub CTxtCalendario_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtxCalendario.Popup

        If SchdRecursos.SelectedAppointments.Count = 1 Then
            DrRecurso = DirectCast(SchdRecursos.SelectedAppointments(0).DataRow, System.Data.DataRowView)

            If Length(DrRecurso.Row("IDRecurso")) > 0 Then
                CmdModificarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.True
                CmdBorrarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Else
                CmdModificarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.False
                CmdBorrarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.False
            End If

        Else
            CmdModificarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.False
            CmdBorrarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Requires a resource chosen on the diagram. The selected day's start is passed as both date
    ''' and hour, and after OK the cache is reloaded before the schedule is filtered again.
    ''' </summary>
    Private Sub CmdAltaRecurso_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdAltaRecurso.Click
        If Length(MIDRecurso) > 0 Then
            Dim FrmAlta As New frmAltaRecurso
            FrmAlta.Modo = CIGestionRecursos.EnumModo.Alta
            FrmAlta.Recurso = MIDRecurso

            ' A Date compared with Nothing is compared with DateTime.MinValue, so an unset
            ' selection is not passed on.
            If Length(SchdRecursos.SelectedDays.Start) > 0 AndAlso SchdRecursos.SelectedDays.Start <> Nothing Then
                FrmAlta.Fecha = SchdRecursos.SelectedDays.Start
                FrmAlta.Hora = SchdRecursos.SelectedDays.Start
            End If

            If FrmAlta.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                FiltrarActividadesRecursos()
                FiltrarActividadesRecursos(MIDRecurso)
            End If
        Else
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Antes de poder dar de Alta debe filtrar por Recurso la consulta.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If

    End Sub

    ''' <summary>
    ''' Opens the activity form in edit mode on the row stored in DrRecurso, then reloads the cache
    ''' and the schedule after OK.
    ''' </summary>
    Private Sub CmdModificarRecurso_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdModificarRecurso.Click


        If Not DrRecurso.Row Is Nothing Then
            Dim FrmAlta As New frmAltaRecurso
            FrmAlta.Modo = CIGestionRecursos.EnumModo.Modif
            FrmAlta.DatosRecurso = DrRecurso.Row

            If FrmAlta.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                FiltrarActividadesRecursos()
                FiltrarActividadesRecursos(MIDRecurso)
            End If

        End If

    End Sub


    ''' <summary>
    ''' After confirmation, reads the activity-resource link and the activity by their primary keys
    ''' and deletes them in that order. It then refreshes the cache and the schedule.
    ''' </summary>
    Private Sub CmdBorrarRecurso_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdBorrarRecurso.Click
        If Not DrRecurso.Row Is Nothing Then


            If ExpertisApp.GenerateMessage("¿Desea borrar la solicitud seleccionada?", Windows.Forms.MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim DtTemp As DataTable
                Dim DtActividades As DataTable
                Dim ObjBzActividadRecurso As New Cyrinex.Expertis.Business.CRM.EmpresaRecursoActividad
                Dim ObjbzActividad As New Cyrinex.Expertis.Business.CRM.EmpresaActividad

                DtTemp = ObjBzActividadRecurso.SelOnPrimaryKey(DrRecurso.Row("IDActividadRecurso"))
                DtActividades = ObjbzActividad.SelOnPrimaryKey(DrRecurso.Row("IDActividad"))
                ObjBzActividadRecurso.Delete(DtTemp)
                ObjbzActividad.Delete(DtActividades)

                FiltrarActividadesRecursos()
                FiltrarActividadesRecursos(MIDRecurso)
            End If


        End If

    End Sub

    Private Sub NewCmd_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles NewCmd.Click
        If grf Is Nothing Then grf = New Grafo
        Dim ofd As New OpenFileDialog
        If ofd.ShowDialog = DialogResult.OK Then
            Try
                grf.ImageFile = ofd.FileName
                CambioEstadoEdicion()
                PaintPanel.Refresh()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub MoveCmd_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles MoveCmd.Click
        InitMove()
    End Sub

    Private Sub PaintCmd_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles PaintCmd.Click
        mState = State.Paint
        PaintPanel.Cursor = Cursors.Default
        PaintInitPoint = PointF.Empty
        MoveCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        PaintCmd.Checked = Janus.Windows.UI.InheritableBoolean.True
        ZoomCmd.Checked = Janus.Windows.UI.InheritableBoolean.False

    End Sub

    Private Sub ZoomCmd_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ZoomCmd.Click
        mState = State.Zoom
        PaintPanel.Cursor = Cursors.Cross
        MoveCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        PaintCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        ZoomCmd.Checked = Janus.Windows.UI.InheritableBoolean.True

    End Sub

    Private Sub ResetCmd_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ResetCmd.Click
        offSet = Point.Empty
        fx = 1
        PaintPanel.Refresh()
    End Sub

    ''' <summary>
    ''' Appointments are created only through CmdAltaRecurso, never directly in the schedule.
    ''' </summary>
    Private Sub SchdRecursos_AddingAppointment(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AddAppointmentEventArgs) Handles SchdRecursos.AddingAppointment
        'se prohibe el añadir citas en la schedule
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Opens the activity form filtered to the activity of the row stored by the preceding click.
    ''' </summary>
    Private Sub SchdRecursos_AppointmentDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentEventArgs) Handles SchdRecursos.AppointmentDoubleClick

        If Not DrRecurso.Row Is Nothing Then
            ExpertisApp.OpenForm("MNTOACT", New Cyrinex.Expertis.Engine.FilterItem("IDActividad", Cyrinex.Expertis.Engine.FilterOperator.Equal, DrRecurso.Row("IDActividad")), Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' The Color column holds a Win32 colour value. An empty value falls back to LightBlue.
    ''' </summary>
    Private Sub SchdRecursos_AppointmentRead(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentEventArgs) Handles SchdRecursos.AppointmentRead
        If Not e.Appointment.DataRow Is Nothing Then
            Dim ColorEl As System.Drawing.Color
            If Length(e.Appointment.DataRow("Color")) > 0 Then
                ColorEl = System.Drawing.ColorTranslator.FromWin32(e.Appointment.DataRow("Color"))
            Else
                ColorEl = Color.LightBlue
            End If


            e.Appointment.FormatStyle.BackColor = ColorEl

        End If
    End Sub

    ''' <summary>
    ''' Keeps the first selected appointment's row for the double-click and command handlers.
    ''' </summary>
    Private Sub SchdRecursos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SchdRecursos.Click

        Dim RaE As Janus.Windows.Schedule.ScheduleSelectedAppointments = SchdRecursos.SelectedAppointments

        If Not RaE Is Nothing AndAlso RaE.Count > 0 Then
            DrRecurso = DirectCast(RaE.Item(0).DataRow, System.Data.DataRowView)
        End If

    End Sub

    ''' <summary>
    ''' Reloads the cache for the new date and then filters it for the current resource. With no
    ''' resource chosen, both calls only reload the cache and leave the schedule unchanged.
    ''' </summary>
    Private Sub ClbVerPorFecha_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbVerPorFecha.ValueChanged
        FiltrarActividadesRecursos()
        FiltrarActividadesRecursos(MIDRecurso)
    End Sub

End Class
