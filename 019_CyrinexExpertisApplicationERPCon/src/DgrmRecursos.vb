' Shows a resource diagram stored as XML in the current record, lets the user pan, zoom, draw
' closed shapes and bind shapes to resources, and returns the resource of a shape clicked in Move
' mode. Navigated rebuilds grf from the row's GraficoXml, labels each keyed shape from MDtRecursos
' and highlights shapes whose resource is occupied. RecordUpdating writes grf back to the same
' column. The fields offSet and fx form one view transform, shared by painting, hit testing and
' click drawing. The field mState decides what each mouse event does.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO

Imports Janus.Windows.UI.CommandBars
Imports Cyrinex.Expertis.Business.General


''' <summary>
''' Maintenance form whose records carry a serialized Grafo; all interaction state lives in the
''' fields below and is reset on each navigation.
''' </summary>
Public Class DgrmRecursos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Enum EnumModo
        Alta
        Modif
    End Enum

    ''' <summary>
    ''' Interaction modes; the mouse handlers branch on mState, and InitMove returns to Move after a
    ''' zoom, a finished drawing or a navigation.
    ''' </summary>
    Private Enum State
        Move = 0
        Paint = 1
        Zoom = 2
    End Enum


#Region "Declaraciones"
    ''' <summary>
    ''' Colors painted onto shapes whose resource appears in mdtRecursosOcupados; LoadInfoRecurso
    ''' swaps them back to the NO_SELECTED pair.
    ''' </summary>
    Protected SELECTED_FORE_COLOR As Color = Color.White
    Protected SELECTED_BACK_COLOR As Color = Color.Gray
    ''' <summary>
    ''' Filled in Navigated from each occupied shape's own colors. Every occupied shape overwrites
    ''' them, so they end up holding the last occupied shape's colors, and they stay Color.Empty if
    ''' none is occupied.
    ''' </summary>
    Protected NO_SELECTED_FORE_COLOR As Color
    Protected NO_SELECTED_BACK_COLOR As Color

    ''' <summary>
    ''' Diagram being shown; Nothing when the record has no XML, in which case painting and hit
    ''' testing do nothing.
    ''' </summary>
    Private grf As Grafo

#Region "Propiedades de navegación"
    ''' <summary>
    ''' Zoom factor. A viewer point maps to diagram space as (viewer - offSet) / fx, e.g. offSet
    ''' (100,50), fx 2, viewer (300,150) gives diagram (100,50).
    ''' </summary>
    Private fx As Single = 1 '//// Estado/Factor de escala

    ''' <summary>
    ''' Path being drawn in Paint mode; created on the first click and turned into a Shape on double
    ''' click.
    ''' </summary>
    Private PaintGp As Drawing2D.GraphicsPath

#Region "Propiedades de movimiento"
    ''' <summary>
    ''' Corner where a zoom rectangle starts; MouseUp only zooms when it is not empty, and always
    ''' clears it.
    ''' </summary>
    Private initPoint As Point '//// Punto de Inicio
    ''' <summary>
    ''' Translation applied before scaling, in viewer pixels.
    ''' </summary>
    Private offSet As Point '//// Offset del Área de dibujo
#End Region

    ''' <summary>
    ''' Previous vertex in diagram coordinates; while empty, the next click starts the path without
    ''' adding a line.
    ''' </summary>
    Private PaintInitPoint As PointF '//// Punto de Inicio en Pintado
    Private LastMouseOverShape As Shape
#End Region

#Region "Propiedades de las shapes"
    ''' <summary>
    ''' Shape under the cursor at MouseDown in Move mode; cleared on every MouseUp.
    ''' </summary>
    Private MoveShape As Shape '//// Forma a mover
    Private MoveGpInitPoint As Point '//// Punto de inicio de movimiento de la forma
    ''' <summary>
    ''' Target of the context menu actions; set by a right click on a shape.
    ''' </summary>
    Private SelectedShape As Shape
    Private Const dfltPenWidth As Integer = 2
#End Region

    Private ColorTrabajoPendiente As Color = Color.Salmon
    Private ColorTrabajoTerminado As Color = Color.GreenYellow

    ''' <summary>
    ''' Default brush, font and pen passed to grf.Paint.
    ''' </summary>
    Private mDrawSettings As DrawSettings
    Private mState As State
#End Region

#Region "Propiedades Públicas"
    ''' <summary>
    ''' Key of the chosen resource: set from a clicked shape just before the form closes, or preset
    ''' from the ModoTPV parameters.
    ''' </summary>
    Private MIDRecurso As String
    Public Property IDRecurso() As String
        Set(ByVal Value As String)
            MIDRecurso = Value
        End Set
        Get
            Return MIDRecurso
        End Get
    End Property

    Private MIDGrafico As Integer
    Public Property IDGrafico() As Integer
        Set(ByVal Value As Integer)
            MIDGrafico = Value
        End Set
        Get
            Return MIDGrafico
        End Get
    End Property

    ''' <summary>
    ''' Management centre used to find parked delivery notes, whose resources count as occupied.
    ''' </summary>
    Private mIDCentroGestion As String
    Public Property IDCentroGestion() As String
        Set(ByVal Value As String)
            mIDCentroGestion = Value
        End Set
        Get
            Return mIDCentroGestion
        End Get
    End Property


    ''' <summary>
    ''' All TPV resources, sorted by IDRecurso so that DefaultView.Find can look a shape key up.
    ''' </summary>
    Private MDtRecursos As DataTable

    ''' <summary>
    ''' Parked delivery notes of this centre that have a resource; Nothing unless ModoTPV came with
    ''' an IDCentroGestion.
    ''' </summary>
    Private mdtRecursosOcupados As DataTable

#End Region

#Region "Constructor"
    ''' <summary>
    ''' Sets the drawing defaults and starts in Move mode; InitMove must follow InitializeComponent
    ''' because it touches PaintPanel and the toolbar commands.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        Me.AdditionalPanel.AutoHide = True

        Dim SizePanel As Integer
        SizePanel = New GeneralDgrmRecursos().GetSizePanel("DgrmRecursos")

        mDrawSettings = New DrawSettings
        mDrawSettings.DefaultBrush = New SolidBrush(Color.White)
        mDrawSettings.DefaultFont = New Font("Verdana", 9, FontStyle.Regular, GraphicsUnit.Point)
        mDrawSettings.DefaultPen = New Pen(Color.Gold, dfltPenWidth)
        mDrawSettings.DefaultPenWidth = dfltPenWidth

        InitMove()

        AddHandler PaintPanel.MouseMove, AddressOf PaintPanel_MouseMove
    End Sub
#End Region

#Region "Propiedades de la clase"
#Region "Formato del Formulario"
    Private Sub FormatForm()
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Print.Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub
#End Region

#Region "MÉTODOS PRIVADOS"
    ''' <summary>
    ''' Clears every per-diagram reference after navigation so no stale shape from the previous grf
    ''' is kept. The offset is reset but fx is not, so the zoom factor carries over to the next
    ''' record.
    ''' </summary>
    Private Sub LimpiarVariablesRecursos()
        initPoint = Point.Empty ' Getting ready for move Grafico...

        offSet = Point.Empty
        PaintInitPoint = PointF.Empty
        PaintGp = Nothing 'to readying for paint Grafico Path
        LastMouseOverShape = Nothing

        MoveShape = Nothing
        MoveGpInitPoint = Nothing
        SelectedShape = Nothing
    End Sub

    ''' <summary>
    ''' Loads the resources; the sort on IDRecurso is what makes the Find lookups in Navigated work.
    ''' </summary>
    Private Sub FiltrarRecursos()
        Dim blTPV As New TPVRecurso

        MDtRecursos = blTPV.Filter()
        MDtRecursos.DefaultView.Sort = "IDRecurso"
    End Sub

    ''' <summary>
    ''' Adds the resource info panel to the side panel and selects it.
    ''' </summary>
    Private Sub InicializarVerRecursos()
        Dim pn As New Janus.Windows.UI.Dock.UIPanel("Info. Recurso")
        pn.Image = Me.ImageList1.Images(0)
        Me.AdditionalPanel.Panels.Add(pn)
        Me.AdditionalPanel.SelectedPanel = pn
    End Sub

    ''' <summary>
    ''' Only a Hashtable with ModoTPV true has any effect. That case hides the top panel and the
    ''' first command bar, presets IDRecurso, and loads occupied resources when a centre is given.
    ''' </summary>
    Private Sub LoadParams()
        'Los parámetros Pueden ser multiples, por eso se pasan el listas, en pasos posteriores deberia
        'ajustarse a un parámetro por naturaleza, para evitar enmarañamientos
        'si en el futuro se pueden convinar mas de un parámetro en la navegación del sistema
        If Not Me.Params Is Nothing Then
            If TypeOf Me.Params Is Hashtable Then
                Dim htParams As Hashtable = Me.Params

                If htParams.ContainsKey("ModoTPV") Then
                    If CBool(htParams("ModoTPV")) Then
                        Me.pnlTopDiagrama.Visible = False
                        Me.UiCommandManager1.CommandBars(0).Visible = False

                        ' Length guards both a missing key and an empty value, so IDRecurso keeps
                        ' its previous value in those cases.
                        If Length(htParams("IDRecurso")) > 0 Then
                            IDRecurso = CStr(htParams("IDRecurso"))
                        End If

                        If Length(htParams("IDCentroGestion")) > 0 Then
                            Me.IDCentroGestion = CStr(htParams("IDCentroGestion"))

                            Dim flt As Filter = New Filter()

                            flt.Add(New IsNullFilterItem("IDRecurso", False))
                            flt.Add(New BooleanFilterItem("Aparcado", True))
                            flt.Add(New StringFilterItem("IDCentroGestion", Me.IDCentroGestion))

                            ' Delivery notes with a non-null IDRecurso, Aparcado true and this
                            ' centre, ordered by IDRecurso.
                            Me.mdtRecursosOcupados = New AlbaranVentaCabecera().Filter(flt, , "IDRecurso")
                        End If
                    End If
                End If
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Inverts the paint transform and tests the point against each visible shape's path. The array
    ''' from GetShapesByLayer is walked from its end, so the last shape in that order wins where
    ''' shapes overlap. Returns Nothing when there is no diagram or no hit.
    ''' </summary>
    Private Function GetShapeFromViewerPoint(ByVal x As Integer, ByVal y As Integer) As Shape
        GetShapeFromViewerPoint = Nothing

        If Not grf Is Nothing Then
            Dim sh(), CurrShape As Shape
            sh = grf.Shapes.GetShapesByLayer
            For i As Integer = sh.Length - 1 To 0 Step -1
                CurrShape = sh(i)
                If CurrShape.Visible AndAlso CurrShape.GraphicsPath.IsVisible((x - offSet.X) / fx, (y - offSet.Y) / fx) Then
                    Return CurrShape
                End If
            Next
        End If
    End Function

#Region "Acciones de Detectores"
    ''' <summary>
    ''' Enters Move mode and keeps the three toolbar check states in step with mState.
    ''' </summary>
    Private Sub InitMove()
        mState = State.Move
        Me.PaintPanel.Cursor = Cursors.Hand
        Me.MoveCmd.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.PaintCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.ZoomCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

#End Region

#Region "Cambio de Estado de Grafico"
    ''' <summary>
    ''' Only moves Unmodified to Modified, so any other record state is left alone; every edit calls
    ''' this so that the change is saved through RecordUpdating.
    ''' </summary>
    Private Sub CambioEstadoEdicion()
        If Me.RecordsState = Engine.UI.RecordsState.Unmodified Then Me.RecordsState = Engine.UI.RecordsState.Modified
    End Sub
#End Region


#Region "Carga de información del recurso seleccionado"
    ''' <summary>
    ''' A keyed shape stores its key, drops the occupied highlight if it is showing, and closes the
    ''' form. A miss or an unkeyed shape clears MIDRecurso and leaves the form open.
    ''' </summary>
    Private Sub LoadInfoRecurso(ByVal Sh As Shape)
        If Not Sh Is Nothing AndAlso Len(Sh.Key) > 0 Then
            Me.MIDRecurso = Sh.Key

            If Sh.ForeColor = SELECTED_FORE_COLOR Then
                Sh.ForeColor = NO_SELECTED_FORE_COLOR
            End If

            If Sh.BackColor = SELECTED_BACK_COLOR Then
                Sh.BackColor = NO_SELECTED_BACK_COLOR
            End If

            Me.Close()
        Else
            Me.MIDRecurso = String.Empty
        End If
    End Sub
#End Region

#End Region

#Region "Eventos Formulario"
    Private Sub DgrmRecursos_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        Me.FormatForm()
    End Sub

    ''' <summary>
    ''' Skipped in the designer; resources are loaded before the parameters, which may restrict the
    ''' form to TPV mode.
    ''' </summary>
    Private Sub DgrmRecursos_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            FiltrarRecursos()
            Me.AdditionalPanel.Width = 350

            InicializarVerRecursos()
            LoadParams()
        End If
    End Sub


    ''' <summary>
    ''' New gives an empty diagram, and Delete keeps the current one. Any other action rebuilds grf
    ''' from the current row, or sets it to Nothing when GraficoXml is null. Every path then resets
    ''' the interaction state and repaints.
    ''' </summary>
    Private Sub DgrmRecursos_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        If e.Action = DataProviderActions.dpaNew Then
            grf = New Grafo()

        ElseIf e.Action = DataProviderActions.dpaDelete Then

        Else
            Me.Cursor = Cursors.WaitCursor

            If Not CurrentRow Is Nothing AndAlso Not CurrentRow.IsNull("GraficoXml") Then
                Dim strXml As String

                Dim LstrecOcupados As List(Of Object)

                If Not mdtRecursosOcupados Is Nothing Then
                    ' Distinct occupied resource keys; the list stays Nothing when no occupied
                    ' table was loaded.
                    LstrecOcupados = (From a As DataRow In Me.mdtRecursosOcupados Select a.Item("IDRecurso") Distinct).ToList
                End If


                strXml = CStr(CurrentRow("GraficoXml"))

                Dim x As XmlSerializer
                x = New XmlSerializer(GetType(Grafo))

                Dim settings As New XmlReaderSettings
                ' With these settings a document that contains a DTD throws instead of being
                ' processed, and no external resource is fetched.
                settings.DtdProcessing = DtdProcessing.Prohibit
                settings.XmlResolver = Nothing
                grf = CType(x.Deserialize(XmlReader.Create(New StringReader(strXml), settings)), Grafo)

                'Creo que esto no esta funcionando como debería, puesto que no esta filtrado por estado
                'y refiere al DefaultView del DataTable, en lugar de refererirse a la vista que se muestra en pantalla
                'de todas formas, parece opcional, como se utiliza
                MDtRecursos.DefaultView.RowFilter = Nothing
                Dim idx As Integer

                ' Shapes without a key are left untouched. A keyed shape gets its description from
                ' the sorted view, or the translated "NO EXISTE" when its key is not among the
                ' resources.
                For Each sh As Shape In grf.Shapes
                    If Len(sh.Key) <> 0 Then
                        idx = MDtRecursos.DefaultView.Find(sh.Key)
                        If idx >= 0 Then
                            sh.Text = CStr(MDtRecursos.DefaultView.Item(idx)("DescRecurso"))
                        Else
                            sh.Text = Engine.UI.ExpertisApp.Traslate("NO EXISTE")
                        End If

                        Dim Ocupado As Boolean = False

                        If Not LstrecOcupados Is Nothing AndAlso LstrecOcupados.IndexOf(sh.Key) >= 0 Then
                            Ocupado = True
                        End If

                        If Ocupado Then
                            NO_SELECTED_FORE_COLOR = sh.ForeColor
                            NO_SELECTED_BACK_COLOR = sh.BackColor

                            sh.ForeColor = SELECTED_FORE_COLOR
                            sh.BackColor = SELECTED_BACK_COLOR
                        End If
                    End If
                Next
            Else
                grf = Nothing
            End If
        End If

        Me.LimpiarVariablesRecursos()
        Me.InitMove()

        Me.PaintPanel.Refresh()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reloads the diagram from the row through the same path as a navigation, so unsaved shape
    ''' edits are discarded.
    ''' </summary>
    Private Sub DgrmRecursos_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordCanceled
        Me.DgrmRecursos_Navigated(sender, New Engine.UI.NavigatedEventArgs(Engine.DataProviderActions.dpaNext))
    End Sub

    ''' <summary>
    ''' Serializes grf into GraficoXml with an empty namespace set, so no xsi or xsd declarations
    ''' are written. On error only a message is shown and e.Cancel is not set. A Nothing diagram
    ''' leaves the column as it is.
    ''' </summary>
    Private Sub DgrmRecursos_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        If Not Me.grf Is Nothing Then
            Try
                Dim x As New XmlSerializer(Me.grf.GetType)
                Dim HTextWriter As New System.IO.StringWriter

                x.Serialize(HTextWriter, Me.grf, New System.Xml.Serialization.XmlSerializerNamespaces(New System.Xml.XmlQualifiedName() {New XmlQualifiedName})) '  serialize

                CurrentRow.Item("GraficoXml") = HTextWriter.ToString

                HTextWriter.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Stores the fixed panel width 350, the same width that Load applies.
    ''' </summary>
    Private Sub DgrmRecursos_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim Diagramageneral As New GeneralDgrmRecursos
        Call Diagramageneral.SaveSizePanel(350, "DgrmRecursos")
    End Sub

#End Region

#Region "Dibujar contenedor de Gráfico"
    ''' <summary>
    ''' Translate, then scale: a diagram point p is drawn at offSet + p * fx, the exact inverse of
    ''' the hit-test formula.
    ''' </summary>
    Private Sub PaintPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PaintPanel.Paint
        If Not grf Is Nothing Then
            e.Graphics.TranslateTransform(offSet.X, offSet.Y)
            e.Graphics.ScaleTransform(fx, fx)
            grf.Paint(e.Graphics, Me.mDrawSettings)
        End If
    End Sub
#End Region

#Region "Detectores de Acciones"
    ''' <summary>
    ''' Remembers the shape under the cursor; only Move mode does this.
    ''' </summary>
    Private Sub PaintPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PaintPanel.MouseDown
        If mState = State.Move Then
            MoveShape = GetShapeFromViewerPoint(e.X, e.Y)
        End If
    End Sub

    ''' <summary>
    ''' Zoom mode fits the dragged rectangle to the panel, a right click in Move mode opens the
    ''' shape menu, and a left click in Move mode picks the resource. The move state is cleared in
    ''' every case.
    ''' </summary>
    Private Sub PaintPanel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PaintPanel.MouseUp
        If mState = State.Zoom AndAlso Not initPoint.IsEmpty Then
            ' Example: panel 800x600, drag from (100,100) to (300,200), offSet 0, fx 1. That gives
            ' rc 200x100, kx 4, ky 6, fy 4 and pt (200,150). The offset becomes (400-800, 300-600)
            ' = (-400,-300), so pt now draws at the panel centre (400,300).
            Dim rc As New Rectangle(initPoint.X, initPoint.Y, e.X - initPoint.X, e.Y - initPoint.Y)
            Dim kx As Single = Me.PaintPanel.Width / rc.Width
            Dim ky As Single = Me.PaintPanel.Height / rc.Height
            Dim pt As New Point(rc.X + rc.Width / 2, rc.Y + rc.Height / 2)
            Dim fy As Single

            ' The smaller ratio is used so that the whole rectangle fits in both directions.
            If kx < ky Then
                fy = fx * kx
            Else
                fy = fx * ky
            End If

            ' Converts pt to diagram space with the old fx, then places it at the panel centre
            ' under the new factor fy.
            offSet.X = Me.PaintPanel.Width / 2 - (pt.X - offSet.X) * fy / fx
            offSet.Y = Me.PaintPanel.Height / 2 - (pt.Y - offSet.Y) * fy / fx

            fx = fy

            Me.PaintPanel.Refresh()

            InitMove()
        ElseIf mState = State.Move AndAlso e.Button = MouseButtons.Right Then
            Dim Sh As Shape = GetShapeFromViewerPoint(e.X, e.Y)

            If Not Sh Is Nothing Then
                SelectedShape = Sh
                ShowShapeMenu(e.X, e.Y)
            End If
        ElseIf mState = State.Move AndAlso e.Button = MouseButtons.Left Then
            Dim Sh As Shape = GetShapeFromViewerPoint(e.X, e.Y)
            LoadInfoRecurso(Sh)
        End If

        Me.initPoint = Point.Empty
        Me.MoveGpInitPoint = Point.Empty
        Me.MoveShape = Nothing
    End Sub
#End Region

#Region "Menú"
    ''' <summary>
    ''' The lock item mirrors the shape. Identify is enabled only for shapes without a key, so a
    ''' bound shape cannot be rebound from here.
    ''' </summary>
    Private Sub ShowShapeMenu(ByVal x As Integer, ByVal y As Integer)
        If SelectedShape Is Nothing Then Exit Sub

        Me.MnuLock.Checked = SelectedShape.Locked
        Me.MnuIdentificar.Enabled = (Len(SelectedShape.Key) = 0)

        Me.ShapeCtxMnu.Show(Me.PaintPanel, New Point(x, y))
    End Sub

#End Region

#Region "Pintado libre"
    ''' <summary>
    ''' WinForms raises Click before DoubleClick, so the double-click point has already been added
    ''' as a vertex. The figure is then closed and stored as a new shape, creating the diagram if
    ''' needed, and the form returns to Move mode.
    ''' </summary>
    Private Sub PaintPanel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PaintPanel.DoubleClick
        If mState = State.Paint AndAlso Not PaintGp Is Nothing Then
            PaintGp.CloseFigure()
            PaintInitPoint = PointF.Empty

            Dim Sh As New Shape(PaintGp)
            If grf Is Nothing Then grf = New Grafo
            grf.Shapes.Add(Sh)
            PaintGp = Nothing
            PaintPanel.Invalidate()

            Me.CambioEstadoEdicion()
            InitMove()
        End If
    End Sub

    ''' <summary>
    ''' Maps the mouse to diagram space and adds a segment from the previous vertex. It previews the
    ''' path on a temporary Graphics with the same transform. The preview is not part of grf, so a
    ''' repaint before the double click erases it.
    ''' </summary>
    Private Sub PaintPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PaintPanel.Click
        If mState = State.Paint Then
            Dim MousePos As Point = PaintPanel.PointToClient(Control.MousePosition)

            If PaintGp Is Nothing Then
                PaintGp = New Drawing2D.GraphicsPath
            End If

            Dim gr As Graphics = PaintPanel.CreateGraphics
            gr.TranslateTransform(offSet.X, offSet.Y)
            gr.ScaleTransform(fx, fx)

            ' Same inverse transform as GetShapeFromViewerPoint, so stored vertices do not depend
            ' on the current zoom.
            Dim ptCurr As New PointF((MousePos.X - offSet.X) / fx, (MousePos.Y - offSet.Y) / fx)

            If PaintInitPoint.IsEmpty Then
            Else
                PaintGp.AddLine(PaintInitPoint, ptCurr)
            End If

            PaintInitPoint = ptCurr
            Using pn As New Pen(Drawing.Color.Lime)
                gr.DrawPath(pn, PaintGp)
            End Using
            gr.Dispose()
        End If
    End Sub
#End Region

#Region "Eventos del Menú"
    ''' <summary>
    ''' Binds the shape to the first row picked in the resource search and puts it on layer 0;
    ''' cancelling the search or picking nothing changes nothing.
    ''' </summary>
    Private Sub MnuIdentificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuIdentificar.Click
        Dim search As New AdvancedSearch
        search.EntityName = "TPVRecurso"
        search.Open()

        If Not search.SelectedRow Is Nothing AndAlso search.SelectedRow.Rows.Count <> 0 Then
            SelectedShape.Key = CStr(search.SelectedRow.Rows(0)("IDRecurso"))
            SelectedShape.Text = CStr(search.SelectedRow.Rows(0)("DescRecurso"))
            SelectedShape.Layer = 0
            CambioEstadoEdicion()
            PaintPanel.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the lock and drops the selection, so the next menu action needs a fresh right click.
    ''' </summary>
    Private Sub MnuLock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuLock.Click
        If SelectedShape Is Nothing Then Exit Sub
        MnuLock.Checked = Not MnuLock.Checked
        SelectedShape.Locked = MnuLock.Checked
        SelectedShape = Nothing
        CambioEstadoEdicion()
    End Sub

    ''' <summary>
    ''' Also clears LastMouseOverShape, which could otherwise still point at the removed shape.
    ''' </summary>
    Private Sub MnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuDelete.Click
        If SelectedShape Is Nothing Then Exit Sub

        grf.Shapes.Remove(SelectedShape)
        LastMouseOverShape = Nothing
        SelectedShape = Nothing
        CambioEstadoEdicion()
        PaintPanel.Refresh()
    End Sub

    ''' <summary>
    ''' Seeds the dialog's custom colors with the shape's current text color.
    ''' </summary>
    Private Sub MnuTextColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTextColor.Click
        Dim cd As New ColorDialog
        cd.CustomColors = New Integer() {SelectedShape.ForeColorToInt}

        If cd.ShowDialog = DialogResult.OK Then
            SelectedShape.ForeColor = cd.Color
            CambioEstadoEdicion()
            PaintPanel.Refresh()
        End If
    End Sub

    Private Sub MnuBorderColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuBorderColor.Click
        Dim cd As New ColorDialog
        cd.CustomColors = New Integer() {SelectedShape.BorderColorToInt}

        If cd.ShowDialog = DialogResult.OK Then
            SelectedShape.BorderColor = cd.Color
            CambioEstadoEdicion()
            PaintPanel.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Only the values 0 and 1 are assigned here; the order they produce comes from
    ''' GetShapesByLayer. There is no refresh, so the change shows on the next repaint.
    ''' </summary>
    Private Sub MnuOrderBottom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuOrderBottom.Click
        SelectedShape.Layer = 0
        CambioEstadoEdicion()
    End Sub

    Private Sub MnuOrderTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuOrderTop.Click
        SelectedShape.Layer = 1
        CambioEstadoEdicion()
    End Sub
#End Region

#Region "Eventos de la Barra de Herramientas"
    ''' <summary>
    ''' Creates an empty diagram if needed, then assigns the chosen file to ImageFile; an exception
    ''' from that assignment is shown and the record is not marked modified.
    ''' </summary>
    Private Sub NewCmd_Click(ByVal sender As System.Object, ByVal e As CommandEventArgs) Handles NewCmd.Click
        If grf Is Nothing Then
            grf = New Grafo
        End If

        Dim dlg As New OpenFileDialog

        If dlg.ShowDialog = DialogResult.OK Then
            Try
                grf.ImageFile = dlg.FileName
                CambioEstadoEdicion()
                PaintPanel.Refresh()
            Catch exp As Exception
                MsgBox(exp.Message)
            End Try
        End If
    End Sub

    Private Sub MoveCmd_Click(ByVal sender As System.Object, ByVal e As CommandEventArgs) Handles MoveCmd.Click
        InitMove()
    End Sub

    ''' <summary>
    ''' Resets only the previous vertex, so a path left unfinished continues from a new first point
    ''' rather than being discarded.
    ''' </summary>
    Private Sub PaintCmd_Click(ByVal sender As System.Object, ByVal e As CommandEventArgs) Handles PaintCmd.Click
        mState = State.Paint
        PaintPanel.Cursor = Cursors.Default

        PaintInitPoint = PointF.Empty

        MoveCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        PaintCmd.Checked = Janus.Windows.UI.InheritableBoolean.True
        ZoomCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub ZoomCmd_Click(ByVal sender As System.Object, ByVal e As CommandEventArgs) Handles ZoomCmd.Click
        mState = State.Zoom
        PaintPanel.Cursor = Cursors.Cross

        MoveCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        PaintCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        ZoomCmd.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    ''' <summary>
    ''' Back to the identity view: no translation, scale 1.
    ''' </summary>
    Private Sub ResetCmd_Click(ByVal sender As System.Object, ByVal e As CommandEventArgs) Handles ResetCmd.Click
        offSet = Point.Empty
        fx = 1

        Me.PaintPanel.Refresh()
    End Sub
#End Region

End Class
