' Shows a vineyard estate diagram that the user can draw and pan, zoom, print, and link to estate
' records, next to docked panels for estate qualities, variables and field work. The diagram lives
' in grf as a graph of shapes drawn on PaintPanel through an offset and a zoom factor. It is
' rebuilt from the record's GraficoXml column on each navigation and written back to that column
' just before the record is saved. Mouse handlers act according to mState, which is Move, Paint or
' Zoom. Any edit to the drawing passes through CambioEstadoEdicion so the record is marked as
' being edited.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports System.IO
Imports System.Drawing.Drawing2D
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports System.Drawing.Printing
Imports System.Xml
Imports System.Xml.Serialization

Partial Public Class BdgDgrmFinca
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto



    Private Sub BdgDgrmFinca_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AdvVariable.ASSelectedFields.Add(New ASSelectedField("DescVariable", ulDescVariable))
        ' The estate table is loaded and sorted by IDFinca before anything else runs, because
        ' Navigated later calls DefaultView.Find with shape keys against that sort.
        mdtFincas = New Cyrinex.Expertis.Business.Bodega.BdgFinca().Filter(, , "IDFinca")

        mdtFincas.DefaultView.Sort = "IDFinca"
        dtGridTratamientos = crearTablaTratamiento()

        ' Each initializer adds a docked panel, and the last one to set SelectedPanel decides
        ' which panel shows first, here the work panel from InicializarTrabajosCampaña.
        InicializarVerCualidadesDeFinca()
        InicializarVerVariables()
        InicializarTrabajosCampaña()
        InicializarVerTratamientos()

        mstrPropietarioFinca = New Cyrinex.Expertis.Business.Bodega.BdgParametro().PropietarioFincasPropias()

        LoadToolbarActions()
        LoadAditionalPanelWidth()

    End Sub
    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Imprimir Diagrama", New ActionProcedure(AddressOf AccionImprimirDiagrama), ExpertisApp.GetIcon("printer.ico"))
    End Sub
    Protected Overridable Sub LoadAditionalPanelWidth()
        ' A stored width is applied only when it is positive, so a zero or missing setting keeps
        ' the designer width.
        Dim SizePanel As Integer = General.GetSizePanel(cnNAME_SIZE_PANEL)
        If SizePanel > 0 Then
            AdditionalPanel.Width = SizePanel
        End If
    End Sub

    Private Sub AccionImprimirDiagrama()

        Dim frm As New FrmPrintPreview
        Select Case frm.ShowDialog()
            Case DialogResult.OK
                MyTime.Interval = 1000
                ' The handler is removed before it is added so that repeated prints leave exactly
                ' one Tick subscription and PrintCal runs once per timer start.
                RemoveHandler MyTime.Tick, AddressOf PrintCal
                AddHandler MyTime.Tick, AddressOf PrintCal
                IntOpcion = frm.IntOpcion
                ' The form is restored and given a fixed size so the printed client area has a
                ' known layout, and PrintCal maximizes it again after printing.
                Dim formulario As Form = Expertis.Engine.UI.ExpertisApp.GetForm(Me.ProgramInfo.ProgramID)
                formulario.WindowState = FormWindowState.Normal
                formulario.Width = 964
                formulario.Height = 639

                ' Printing is deferred by a one-second tick so the resize can take effect before
                ' the client area is captured.
                MyTime.Start()
        End Select
    End Sub

    Private Sub PrintCal(ByVal sender As Object, ByVal e As EventArgs)

        MyTime.Stop()

        Dim ActiveForm As Form = Expertis.Engine.UI.ExpertisApp.GetForm(Me.ProgramInfo.ProgramID)

        Dim print As New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm

        ' Option 0 sends the output to the printer and option 1 to the preview, while any other
        ' value leaves the PrintForm's default action.
        If IntOpcion = 0 Then
            print.PrintAction = PrintAction.PrintToPrinter
        ElseIf IntOpcion = 1 Then
            print.PrintAction = PrintAction.PrintToPreview
        End If
        print.DocumentName = "Calendario"
        print.PrinterSettings.DefaultPageSettings.Landscape = True
        print.Form = ActiveForm
        print.Print(ActiveForm, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.CompatibleModeClientAreaOnly)

        ActiveForm.WindowState = FormWindowState.Maximized

    End Sub


#Region "Inicializaciones"

    Private Sub InicializarVerCualidadesDeFinca()
        Dim pnlVerCualidades As New Janus.Windows.UI.Dock.UIPanel("Ver por Cualidades")
        pnlVerCualidades.Image = ImageList1.Images.Item(0)
        AdditionalPanel.Panels.Add(pnlVerCualidades)
        AdditionalPanel.SelectedPanel = pnlVerCualidades
        LlenarCualidades()
        pnlVerCualidades.InnerContainer.Controls.Add(pnlCualidades)
        pnlCualidades.Location = New System.Drawing.Point(0, 0)
        pnlCualidades.Dock = DockStyle.Fill
        pnlCualidades.BorderStyle = BorderStyle.None
        pnlCualidades.Visible = True

    End Sub

    Private Sub LlenarCualidades()
        ' The array bound 10 gives eleven slots, one for each quality listed, and each entry pairs
        ' a display name with the lookup table and the ID field it filters on.
        Dim arCualidades As CualidadFinca() = New CualidadFinca(10) _
        { _
            New CualidadFinca("Viñedo", "tbBdgTipoViñedo", "IDTipoViñedo") _
            , New CualidadFinca("Suelo", "tbBdgSuelo", "IDSuelo") _
            , New CualidadFinca("Riego", "tbBdgRiego", "IDRiego") _
            , New CualidadFinca("Marco", "tbBdgMarco", "IDMarco") _
            , New CualidadFinca("Relieve", "tbBdgFincaRelieve", "IDRelieve") _
            , New CualidadFinca("Orientación", "tbBdgFincaOrientacion", "IDOrientacion") _
            , New CualidadFinca("Exposición", "tbBdgFincaExposicion", "IDExposicion") _
            , New CualidadFinca("Portainjerto", "tbBdgFincaPortaInjerto", "IDPortaInjerto") _
            , New CualidadFinca("Poda", "tbBdgFincaPoda", "IDPoda") _
            , New CualidadFinca("Pedregosidad", "tbBdgFincaPedregosidad", "IDPedregosidad") _
            , New CualidadFinca("Variedad", "tbBdgVariedad", "IDVariedad") _
        }
        Dim objCualidad As CualidadFinca
        Dim nodo As TreeNode
        Dim data As DataEngine
        Dim nodoVariable As TreeNode
        Dim dt As DataTable

        ' AfterCheck is detached while nodes are created and checked so that filling the tree does
        ' not fire the filter handler once per node, and it is reattached at the end.
        RemoveHandler CualidadesTvw.AfterCheck, AddressOf CualidadesTvw_AfterCheck

        'Cargamos la primera cualidad con las explotaciones
        objCualidad = New CualidadFinca("Explotación", Nothing, "IDFincaPadre")
        ' The first root node holds the estates themselves, and its CualidadFinca has no table and
        ' filters on IDFincaPadre.
        nodo = CualidadesTvw.Nodes.Add(objCualidad.Nombre)
        nodo.Tag = objCualidad
        nodo.Checked = True
        CualidadesTvw.Sorted = True

        'Carga de las explotaciones
        For Each dr As DataRow In GetExplotaciones()
            nodoVariable = nodo.Nodes.Add(CStr(dr("DescFinca")))
            ' Child tags hold the ID from the row's first column, and every node starts checked so
            ' nothing is filtered out at first.
            nodoVariable.Tag = dr(0)
            nodoVariable.Checked = True
        Next

        'Carga de demás cualidades
        data = New DataEngine
        For Each objCualidad In arCualidades
            dt = data.RetrieveData(objCualidad.Tabla)
            nodo = CualidadesTvw.Nodes.Add(objCualidad.Nombre)
            nodo.Tag = objCualidad
            nodo.Checked = True
            For Each dr As DataRow In dt.Rows
                ' Lookup tables are read by position, with column 1 as the label and column 0 as
                ' the ID stored in the tag.
                nodoVariable = nodo.Nodes.Add(CStr(dr(1)))
                nodoVariable.Tag = dr(0)
                nodoVariable.Checked = True
            Next
        Next

        AddHandler CualidadesTvw.AfterCheck, AddressOf CualidadesTvw_AfterCheck

    End Sub

    Private Sub InicializarVerVariables()
        Dim pnlVerVariables As New Janus.Windows.UI.Dock.UIPanel("Ver variables")
        pnlVerVariables.Image = ImageList1.Images.Item(1)
        AdditionalPanel.Panels.Add(pnlVerVariables)
        pnlVerVariables.InnerContainer.Controls.Add(pnlVariables)
        pnlVariables.Dock = DockStyle.Fill
        pnlVariables.Visible = True


    End Sub

    Private Sub InicializarTrabajosCampaña()
        Dim pnlTrabajosCampaña As New Janus.Windows.UI.Dock.UIPanel("Ver Trabajos")
        pnlTrabajosCampaña.Image = ImageList1.Images.Item(2)
        AdditionalPanel.Panels.Add(pnlTrabajosCampaña)
        AdditionalPanel.SelectedPanel = pnlTrabajosCampaña

        pnlTrabajosCampaña.InnerContainer.Controls.Add(Me.pnlTrabajosCampaña)
        Me.pnlTrabajosCampaña.Location = New System.Drawing.Point(0, 0)
        Me.pnlTrabajosCampaña.Dock = DockStyle.Fill
        Me.pnlTrabajosCampaña.BorderStyle = BorderStyle.None
        Me.pnlTrabajosCampaña.Visible = True

        ' The legend swatches take the same pending and finished colors that are used for work
        ' shown on the diagram.
        Me.pnlColorPendiente.BackColor = ColorTrabajoPendiente
        Me.pnlColorTerminado.BackColor = ColorTrabajoTerminado


    End Sub

#End Region

#Region "Bodega"

    Private Sub GetDetalleTrabajos()
        ' Both surface views are kept in fields for later work calculations, while the detail view
        ' is bound to the grid directly.
        mSuperficiesTrabajadas = New DataEngine().RetrieveData("vBdgTrabajosFincaDetallesSuperficies")
        mSuperficiesTrabajadasTotales = New DataEngine().RetrieveData("vBdgTrabajosFincaDetallesSuperficiesTotales")

        Dim dtDetalle As DataTable = New DataEngine().RetrieveData("vBdgTrabajosFincaDetalles")

        ' The six computed Double columns are added only when the detail view returned rows, so
        ' code that reads them has to allow for an empty table that lacks them.
        If Not (dtDetalle Is Nothing OrElse dtDetalle.Rows.Count <= 0) Then
            dtDetalle.Columns.Add("SuperficieViñedoTotal", GetType(Double))
            dtDetalle.Columns.Add("SuperficieViñedoPantalla", GetType(Double))
            dtDetalle.Columns.Add("SuperficieViñedoTotalTerminada", GetType(Double))
            dtDetalle.Columns.Add("SuperficieViñedoPantallaTerminada", GetType(Double))
            dtDetalle.Columns.Add("PorcSuperficieViñedoTotal", GetType(Double))
            dtDetalle.Columns.Add("PorcSuperficieViñedoPantalla", GetType(Double))
        End If

        GridDetalleTrabajos.DataSource = dtDetalle

        ' The total vineyard surface is summed over every estate row, and Nz turns a null SUM (no
        ' rows, or all nulls) into 0.
        mblnTotalSuperficieViñedo = CDbl(Nz(mdtFincas.Copy.Compute("SUM(SuperficieViñedo)", ""), 0))

    End Sub

    Private Sub NewCmd_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles NewCmd.Click

        ' A graph is created when none exists so a background image can be set even before any
        ' record has loaded.
        If grf Is Nothing Then grf = New Grafo

        Dim dlg As New OpenFileDialog
        If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Try
                grf.ImageFile = dlg.FileName
                CambioEstadoEdicion()
                PaintPanel.Refresh()
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    Private Sub MoveCmd_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles MoveCmd.Click
        InitMove()
    End Sub

    Private Sub PaintCmd_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles PaintCmd.Click
        ' PaintInitPoint is reset so the next click starts a figure without a line joining it to
        ' an earlier point.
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
        ' The identity view is restored, with no offset and a scale of 1.
        offSet = Point.Empty
        fx = 1
        PaintPanel.Refresh()
    End Sub

    Private Sub BdgDgrmFinca_Navigated(ByVal sender As Object, ByVal e As Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        Dim xmlSerial As XmlSerializer
        Dim sr As StringReader
        Dim Xml As String
        ' The work views are reloaded first because the grids and calculations further down read
        ' the fields this call fills.
        GetDetalleTrabajos()
        If e.Action = DataProviderActions.dpaNewRecord Then
            grf = New Grafo
            ' A new record starts with an empty graph, while an existing one is rebuilt from its
            ' stored XML or keeps the previous graph when the column is null.
            ResetGridsTrabajos()
        Else
            If Not (CurrentRow Is Nothing OrElse CurrentRow.IsNull("GraficoXml")) Then
                Xml = CStr(CurrentRow("GraficoXml"))
                xmlSerial = New XmlSerializer(GetType(Grafo))
                sr = New StringReader(Xml)
                grf = CType(xmlSerial.Deserialize(sr), Grafo)
                ' The row filter is cleared so Find searches every estate and not only those
                ' visible under the current quality filter.
                mdtFincas.DefaultView.RowFilter = Nothing
                For Each shp As Shape In grf.Shapes
                    ' Len returns an Integer, and any nonzero length counts as True, so only
                    ' shapes already linked to an estate get a label.
                    If Len(shp.Key) Then
                        Dim p As Integer = mdtFincas.DefaultView.Find(shp.Key)
                        If p >= 0 Then
                            ' The label is the estate name plus its vineyard surface; with a
                            ' surface of 1234.5, for example, it ends in "S.V. : 1,234.50", with
                            ' separators taken from the current culture.
                            shp.Text = mdtFincas.DefaultView(p).Item("DescFinca") & vbCrLf & " S.V. : " & Format(mdtFincas.DefaultView(p).Item("SuperficieViñedo"), "##,##0.00")
                        Else
                            ' A key with no matching estate row is labelled with the translated
                            ' "NO EXISTE" text, not left empty.
                            shp.Text = ExpertisApp.Traslate("NO EXISTE")
                        End If
                    End If
                Next
            End If
        End If

        '888888888888888888888888888888888888888' BODEGA '88888888888888888888888888888888888888888888888' 888888888888888888888888888888888888888888888888888'
        GridCualidades.DataSource = GetCualidaesFincaDT(Guid.Empty)
        ' These steps run after the graph is loaded, then colors are reset, the mode returns to
        ' Move, and Filtrar applies the current quality selection to the new shapes.
        CalcularSuperficies()
        TratarDetalleTrabajos()
        LimpiarVariablesDeTrabajo()
        LimpiarTratamientos()
        '888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888'

        ResetVariablesColores()
        InitMove()

        Filtrar()


    End Sub

    Private Sub LimpiarVariablesDeTrabajo()
        ' All drag, draw, hover and selection state is cleared so nothing from the previous record
        ' carries over.
        initPoint = Point.Empty
        offSet = Point.Empty
        PaintInitPoint = PointF.Empty
        PaintGp = Nothing
        LastMouseOverShape = Nothing
        MoveShape = Nothing
        MoveGpInitPoint = New Point
        SelectedShape = Nothing
    End Sub

    Private Sub LimpiarTratamientos()
        advSubtipoTrabajo.Enabled = True
        advSubtipoTrabajo.Text = String.Empty
        advSubtipoTrabajo.Value = Nothing
        uSubtipotrabajo.Text = String.Empty
        TratamientosTrw.Nodes.Clear()
        GridTratamientos.DataSource = Nothing
        dtGridTratamientos.Rows.Clear()
    End Sub

    Private Sub ResetVariablesColores()
        ' Both branches reset the colors and the estate fill, but the variable's colors are shown
        ' and applied to the estates only when a variable is chosen.
        If Length(AdvVariable.Text) > 0 Then
            ResetColorVariable()
            InicializaFinca()
            MostrarColoresVariable()
            RellenarFincasConColores()
        Else
            ResetColorVariable()
            InicializaFinca()
        End If
    End Sub


    Private Sub BdgDgrmFinca_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordCanceled
        ' Cancelling replays navigation with a non-new action, so grf is rebuilt from the stored
        ' XML and unsaved drawing changes are discarded.
        BdgDgrmFinca_Navigated(sender, New NavigatedEventArgs(Engine.DataProviderActions.dpaResetFilter))
    End Sub

    Private Sub BdgDgrmFinca_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        If Not grf Is Nothing Then
            Try
                Dim xmlSerial As New XmlSerializer(grf.GetType)
                Dim sw As New StringWriter
                ' The namespaces object with one empty name keeps the xsi and xsd declarations out
                ' of the XML, which Navigated later reads back as a Grafo.
                xmlSerial.Serialize(sw, grf, New XmlSerializerNamespaces(New XmlQualifiedName() {New XmlQualifiedName()}))
                Me.CurrentRow.Item("GraficoXml") = sw.ToString
                sw.Close()
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub PaintPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PaintPanel.Paint
        If Not grf Is Nothing Then
            ' Translating and then scaling maps a virtual point v to v times fx plus offSet on
            ' screen, and the click, hit-test and zoom code all invert exactly this mapping.
            e.Graphics.TranslateTransform(offSet.X, offSet.Y)
            e.Graphics.ScaleTransform(fx, fx)
            grf.Paint(e.Graphics, mDrawSettings)
        End If
    End Sub

    Private Sub PaintPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PaintPanel.MouseDown
        If mState = State.Move Then
            ' In Move mode the pressed shape is remembered as the drag target, which may be
            ' Nothing when empty space is pressed.
            MoveShape = GetShapeFromViewerPoint(e.X, e.Y)
        End If
    End Sub

    Private Sub PaintPanel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PaintPanel.MouseUp
        ' Zooming needs a recorded start point of the drag and an area with width and height.
        If mState = State.Zoom AndAlso Not initPoint.IsEmpty AndAlso e.X <> initPoint.X AndAlso e.Y <> initPoint.Y Then
            ' Área de la figura seleccionada en cliente
            Dim r As New Rectangle(Math.Min(initPoint.X, e.X), Math.Min(initPoint.Y, e.Y), Math.Abs(e.X - initPoint.X), Math.Abs(e.Y - initPoint.Y))
            Dim ftx, fty As Single
            Dim fx1 As Single
            Dim pt As Point

            ' Cálculo de factores de escala entre área seleccionada y área de cliente
            ftx = PaintPanel.Width / r.Width
            ' Each factor is how many times the selection fits into the panel along one axis.
            fty = PaintPanel.Height / r.Height

            ' Punto central del área seleccionada
            pt = New Point(r.X + r.Width / 2, r.Y + r.Height / 2)

            ' Selección del factor de escala mínimo
            If ftx < fty Then fx1 = fx * ftx Else fx1 = fx * fty

            ' Cálculo del offset para centrar el área en la pantalla
            offSet.X = PaintPanel.Width / 2 - ((pt.X - offSet.X) * fx1 / fx)
            offSet.Y = PaintPanel.Height / 2 - ((pt.Y - offSet.Y) * fx1 / fx)

            fx = fx1

            PaintPanel.Refresh()
            InitMove()

        ElseIf mState = State.Move AndAlso e.Button = Windows.Forms.MouseButtons.Right Then
            Dim shp As Shape
            ' A right-click in Move mode opens the shape menu only when the click hits a shape.
            shp = GetShapeFromViewerPoint(e.X, e.Y)
            If Not shp Is Nothing Then
                SelectedShape = shp
                ShowShapeMenu(e.X, e.Y)
            End If

        End If
        ' Drag state is cleared after every mouse up, in every mode, so the next drag starts
        ' fresh.
        initPoint = Point.Empty
        MoveGpInitPoint = Point.Empty
        MoveShape = Nothing
    End Sub

    Private Sub ShowShapeMenu(ByVal x As Integer, ByVal y As Integer)
        If SelectedShape Is Nothing Then Exit Sub
        MnuLock.Checked = SelectedShape.Locked
        ' Identify is offered only for unlinked shapes, and viewing the estate and work parts only
        ' for linked ones, so exactly one of the two groups is enabled.
        MnuIdentificar.Enabled = (Len(SelectedShape.Key) = 0)
        MnuVerFinca.Enabled = Not (MnuIdentificar.Enabled)
        MnuBonosTrabajo.Enabled = (MnuVerFinca.Enabled)

        ShapeCtxMnu.Show(PaintPanel, New Point(x, y))
    End Sub

    Private Sub PaintPanel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PaintPanel.DoubleClick
        If mState = State.Paint AndAlso Not PaintGp Is Nothing Then
            ' The first click of the double-click has already added its point through
            ' PaintPanel_Click, so closing the figure joins that last point back to the first.
            PaintGp.CloseFigure()
            PaintInitPoint = PointF.Empty
            grf.Shapes.Add(New Shape(PaintGp))
            PaintGp = Nothing
            PaintPanel.Invalidate()
            CambioEstadoEdicion()
            InitMove()
        End If
    End Sub

    Private Sub PaintPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PaintPanel.Click
        If mState = State.Paint Then
            ' MousePosition is in screen coordinates, so it is converted to panel client
            ' coordinates before the view mapping is undone.
            Dim pt As Point = PaintPanel.PointToClient(MousePosition)
            Dim g As Graphics
            Dim ptf As PointF

            ' Crear un objeto GraphicsPath
            If PaintGp Is Nothing Then
                PaintGp = New GraphicsPath()
            End If

            'Añadir elementos
            g = PaintPanel.CreateGraphics()

            ' Transformación de coordenadas cliente a coordenadas virtuales
            g.TranslateTransform(offSet.X, offSet.Y)
            g.ScaleTransform(fx, fx)
            ' The inverse of the paint transform; with offSet (-400,-300) and fx 4, a click at
            ' (400,300) becomes the virtual point (200,150).
            ptf = New PointF((pt.X - offSet.X) / fx, (pt.Y - offSet.Y) / fx)

            If PaintInitPoint.IsEmpty Then
                ' Si es el primer punto no se añade ninguna línea
            Else
                ' Si no es el primer punto incorporamos una línea
                PaintGp.AddLine(PaintInitPoint, ptf)
            End If

            PaintInitPoint = ptf

            ' Graficar
            Using lapiz As New Pen(Color.Lime)
                g.DrawPath(lapiz, PaintGp)
            End Using
            g.Dispose()
        End If
    End Sub

    Private Function GetShapeFromViewerPoint(ByVal x As Integer, ByVal y As Integer) As Shape
        Dim shp As Shape
        Dim shapes() As Shape
        If Not grf Is Nothing Then
            shapes = grf.Shapes.GetShapesByLayer
            ' The array is scanned backwards, so where shapes overlap the one nearest the end of
            ' GetShapesByLayer's order wins, hidden shapes are skipped, and Nothing is returned
            ' when nothing is hit.
            For i As Integer = shapes.Length - 1 To 0 Step -1
                shp = shapes(i)
                If shp.Visible AndAlso shp.GraphicsPath.IsVisible((x - offSet.X) / fx, (y - offSet.Y) / fx) Then
                    Return shp
                End If
            Next
        End If
    End Function

    Private Sub InitMove()
        mState = State.Move
        PaintPanel.Cursor = Cursors.Hand

        MoveCmd.Checked = Janus.Windows.UI.InheritableBoolean.True
        PaintCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        ZoomCmd.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub CambioEstadoEdicion()
        ' Only the normal state moves to editing; any other records state is left as it is, and
        ' editing lets the save path serialize grf.
        If RecordsState = Expertis.Engine.UI.RecordsState.rstNormal Then RecordsState = Expertis.Engine.UI.RecordsState.rstEditing
    End Sub

    Private Sub MnuIdentificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuIdentificar.Click
        Dim adv As New Expertis.Engine.UI.AdvancedSearch
        adv.EntityName = "BdgFinca"
        adv.Open()
        If Not (adv.SelectedRow Is Nothing OrElse adv.SelectedRow.Rows.Count = 0) Then
            ' The key stores the estate Guid as a string, which is the form Navigated and
            ' TratarNodoAddParte compare against.
            SelectedShape.Key = CType(adv.SelectedRow.Rows(0)("IDFinca"), System.Guid).ToString
            SelectedShape.Text = CStr(adv.SelectedRow.Rows(0)("DescFinca"))

            ' Asignación automática de capa en función del área que representa la figura
            If adv.SelectedRow.Rows(0).IsNull("IDFincaPadre") Then
                SelectedShape.Layer = 0
            Else
                SelectedShape.Layer = 1
            End If

            CambioEstadoEdicion()
            PaintPanel.Refresh()
        End If
    End Sub

    Private Sub MnuLock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuLock.Click
        If SelectedShape IsNot Nothing Then
            ' The menu check and the shape's lock flag are toggled together, and the selection is
            ' then dropped.
            MnuLock.Checked = Not MnuLock.Checked
            SelectedShape.Locked = MnuLock.Checked
            SelectedShape = Nothing
            CambioEstadoEdicion()
        End If
    End Sub

    Private Sub MnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDelete.Click
        If Not SelectedShape Is Nothing Then
            grf.Shapes.Remove(SelectedShape)
            ' The hover reference is cleared as well, because it may still point at the removed
            ' shape.
            LastMouseOverShape = Nothing
            SelectedShape = Nothing
            CambioEstadoEdicion()
            PaintPanel.Refresh()
        End If
    End Sub

    Private Sub MnuAgregarParte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAgregarParte.Click
        If Not SelectedShape Is Nothing Then
            ' A part can be added only when the treatment tree has nodes and a work subtype has
            ' been chosen.
            If TratamientosTrw.Nodes.Count > 0 AndAlso Length(advSubtipoTrabajo.Value) > 0 Then
                TratarNodoAddParte(TratamientosTrw.Nodes)
            End If
            SelectedShape = Nothing
        End If
    End Sub

    Private Function TratarNodoAddParte(ByVal Nodes As TreeNodeCollection) As Boolean
        Dim nodo As TreeNode
        Dim IDFinca As Guid
        For Each nodo In Nodes
            ' Each node's Tag must be a DataRow with an IDFinca column, and its Guid is compared
            ' as a string with the shape key.
            IDFinca = CType(CType(nodo.Tag, DataRow).Item("IDFinca"), Guid)
            If IDFinca.ToString = SelectedShape.Key Then
                ' Only an unchecked match is checked and reported as True; an already checked
                ' match lets the search go on to its siblings without entering its children.
                If Not nodo.Checked Then
                    nodo.Checked = True
                    Return True
                End If
            Else
                If nodo.Nodes.Count > 0 Then
                    ' Non-matching nodes are searched recursively, and the function falls through
                    ' to the Boolean default False when no node was checked.
                    If TratarNodoAddParte(nodo.Nodes) Then Return True
                End If
            End If
        Next

    End Function

    Private Sub MnuVerFinca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuVerFinca.Click
        ' The estate form opens filtered to the shape's estate, and only when the shape carries a
        ' key.
        If Len(SelectedShape.Key) Then ExpertisApp.OpenForm("MntoFinca", New GuidFilterItem("IDFinca", FilterOperator.Equal, SelectedShape.Key))
    End Sub

#End Region

End Class
