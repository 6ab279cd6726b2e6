' Shows the traceability network of the current deposit's wines as a zoomable, scrollable tree of
' boxes. On navigation, SetOrigenVino loads the deposit's wines into BdgOrigenVino1. Picking a
' wine there, or returning to the same deposit, runs CalcularRed, which executes the traceability
' explosion and builds one Nodo per wine linked by parent ids. It then sorts and lays out the
' nodes and repaints. Painting and hit-testing share the zoom factor from ZoomTrackBar. The side
' panel width is restored on load and saved on closing.
Option Compare Text

Imports System.Windows.Forms.PaintEventArgs
Imports System.Math
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.UI.FormBase

Public Class BdgTrazabillidadVino
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' Holds every node of the current network; after sorting, element 0 is used as the root and
    ''' the last element's Nivel is read as the deepest level.
    ''' </summary>
    Dim oos As Nodo() = New Nodo() {}
    ''' <summary>
    ''' Layout row count returned by Organizar plus one, used for the scroll height.
    ''' </summary>
    Dim MaxLevelItems As Integer
    Dim moVinosEnDeposito As NeededData
    Dim mMouseDownPoint As Point

    Protected cnNAME_SIZE_PANEL As String = "BdgTrazabillidadVino"

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        AddHandler pnlPaint.MouseDown, AddressOf pnlPaint_MouseDown
        AddHandler pnlPaint.MouseMove, AddressOf pnlPaint_MouseMove
    End Sub

#Region " Form Load "

    Private Sub BdgTrazabillidadVino_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then

            ' Referencias de datos externos
            Me.LoadNeededData()

            'Agregamos el ancho del panel
            LoadAditionalPanelWidth()

            Me.LoadAditionalPanel()

            ' The selected operation type is passed to the explosion in CalcularRed.
            Dim otb As New Cyrinex.Expertis.Business.Bodega.BdgTipoOperacion
            Me.TipoOperacionCbo.DataSource = otb.Filter()

        End If
    End Sub

#End Region


#Region " Data "

    Private Sub LoadNeededData()
        Dim vFields() As String = {"IDDeposito"}
        ' Keyed by IDDeposito so SetOrigenVino can filter moVinosEnDeposito.Data by the current
        ' deposit.
        moVinosEnDeposito = New NeededData("frmBdgTrazabilidadVinosEnDeposito", RelationMode.R1, vFields, vFields)
        Me.AddDataItem(moVinosEnDeposito)
    End Sub

#End Region


#Region "AdditionalPanel grande"

    Protected Overridable Sub LoadAditionalPanelWidth()

        ' A stored width of zero or less keeps the designer width.
        Dim Size As Integer = GetSizePanel(cnNAME_SIZE_PANEL)

        If Size > 0 Then
            Me.AdditionalPanel.Width = Size
        End If
    End Sub


    ''' <summary>
    ''' Builds two docked tabs; the wine detail tab is selected first.
    ''' </summary>
    Private Sub LoadAditionalPanel()
        Dim peBarReader As Janus.Windows.UI.Dock.UIPanel
        peBarReader = New Janus.Windows.UI.Dock.UIPanel("Detalle Vinos")

        peBarReader.Image = Me.ImageList1.Images.Item(2)

        Me.AdditionalPanel.Panels.Add(peBarReader)
        Me.AdditionalPanel.SelectedPanel = peBarReader


        peBarReader.InnerContainer.Controls.Add(Me.pnlCtlOrigenVino)
        Me.pnlCtlOrigenVino.Dock = DockStyle.Fill
        Me.pnlCtlOrigenVino.Visible = True

        peBarReader = New Janus.Windows.UI.Dock.UIPanel("Controles")
        peBarReader.Image = Me.ImageList1.Images.Item(1)
        Me.AdditionalPanel.Panels.Add(peBarReader)
        peBarReader.InnerContainer.Controls.Add(Me.ControlsPnl)
        Me.ControlsPnl.Dock = DockStyle.Fill
        Me.ControlsPnl.Visible = True

    End Sub

#End Region


#Region " Painting Event "

    Private Sub pnlPaint_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlPaint.Paint
        Dim factor As Single = GetFactor()
        With e
            ' Translate by the scroll offset before scaling, so the offset stays in screen pixels
            ' while node coordinates stay unscaled.
            .Graphics.TranslateTransform(pnlPaint.AutoScrollPosition.X, pnlPaint.AutoScrollPosition.Y)
            .Graphics.ScaleTransform(factor, factor)
            .Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            If oos.Length > 0 Then
                Dim founded(oos(oos.Length - 1).Nivel) As Integer
                ' Drawing starts at the first sorted node, with a new Hashtable on each repaint.
                PaintNode(oos(0), New Hashtable, e.Graphics, factor)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Zoom is Value over Maximum, e.g. 50 of 100 gives 0.5; at Maximum the scale is 1.
    ''' </summary>
    Private Function GetFactor() As Single
        Return CType(ZoomTrackBar.Value / ZoomTrackBar.Maximum, Single)
    End Function

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Hit test assumes boxes 120 wide and 70 high in unscaled units; the first match wins and
    ''' Nothing is returned when no box contains the point.
    ''' </summary>
    Private Function GetNodoFromPoint(ByVal x As Integer, ByVal y As Integer) As Nodo
        Dim factor As Single = GetFactor()
        For i As Integer = 0 To oos.Length - 1
            Dim o As Nodo = oos(i)
            If o.Rect.X * factor <= (x - pnlPaint.AutoScrollPosition.X) And (x - pnlPaint.AutoScrollPosition.X) <= (o.Rect.X + 120) * factor Then
                If o.Rect.Y * factor <= (y - pnlPaint.AutoScrollPosition.Y) And (y - pnlPaint.AutoScrollPosition.Y) <= (o.Rect.Y + 70) * factor Then
                    Return o
                End If
            End If
        Next
    End Function

    Private Sub BdgTrazabillidadVino_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles MyBase.Navigated
        ' Rebuild only when the form is not in the Reading state.
        If Me.RecordsState <> RecordsState.Reading Then
            pnlPaint.AutoScrollPosition = Point.Empty
            oos = New Nodo() {}
            SetOrigenVino()

            ' When nothing was rebuilt, repaint so the previous network is cleared.
            If oos.Length = 0 Then
                pnlPaint.Refresh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Last deposit shown; empty until the first navigation.
    ''' </summary>
    Dim m_Deposito As String
    Private Sub SetOrigenVino()
        ' A new deposit reloads its wine list; the same deposit recomputes the network for the
        ' wine already selected, because Navigated has just cleared oos.
        If m_Deposito <> Me.CurrentRow("IDDeposito") Then

            Dim rows() As DataRow
            Dim dt As DataTable
            dt = moVinosEnDeposito.Data
            rows = dt.Select(AdoFilterComposer.ComposeFilter("IDDeposito", FilterOperator.Equal, Me.CurrentRow("IDDeposito")))

            Dim ar() As Guid
            ' With no rows, ar stays Nothing and is passed as is.
            If Not (rows Is Nothing OrElse rows.Length = 0) Then

                ReDim ar(rows.Length - 1)

                For i As Integer = 0 To rows.Length - 1
                    ar(i) = rows(i)("IDVino")
                Next

            End If

            Me.BdgOrigenVino1.SetIDVino(ar, Me.CurrentRow("IDDeposito"))
        Else
            If Len(m_Deposito) > 0 Then
                Me.CalcularRed(Me.BdgOrigenVino1.GetIDVino)
            End If

        End If

        m_Deposito = Me.CurrentRow("IDDeposito")

    End Sub


#End Region

#Region "BD calculo"

    Private Sub CalcularRed(ByVal IDVino As Guid)
        Dim nodoIndex As Integer
        Dim oVino As New Cyrinex.Expertis.Business.Bodega.BdgVino

        ' Concatenating String.Empty turns an empty combo value into an empty string.
        Dim exp As New BdgVino.StExplosionTraza(IDVino, CStr(Me.TipoOperacionCbo.Value & String.Empty))

        Dim dtExp As System.Data.DataTable = ExpertisApp.ExecuteTask(Of BdgVino.StExplosionTraza, DataTable)(AddressOf BdgVino.ExplosionTrazabilidad, exp)


        Dim ht As New Hashtable
        Dim idIndex As Integer = 0

        ' listaNodo is sized from the last row's id, so rows are expected in ascending id order; a
        ' last id of 7 gives slots 0 to 7.
        If dtExp.Rows.Count > 0 Then
            idIndex = CInt(dtExp.Rows(dtExp.Rows.Count - 1).Item("id"))
        End If
        Dim listaNodo(idIndex) As Nodo

        Dim itemNodo As Nodo
        For Each r As DataRow In dtExp.Rows

            ' One node per IDVino: a wine reached by several paths gets its Prctj summed and its
            ' operations tagged on the same node.
            itemNodo = DirectCast(ht(r("IDVino")), Nodo)
            If itemNodo Is Nothing Then
                Dim str As String = "Depósito : " & r("IDDeposito") & vbCrLf & _
                 "Artículo : " & r("IDArticulo") & vbCrLf & _
                 "Lote : " & r("Lote") & vbCrLf & _
                 "Fecha : " & r("Fecha")

                itemNodo = New Nodo(nodoIndex, str)
                itemNodo.Row = r
                ht.Add(r("IDVino"), itemNodo)
                nodoIndex += 1
            End If

            ' E.g. rows with 30 and 25 give 55, visible while the filter is at most 55.
            itemNodo.Quantity += r("Prctj")

            If Not r.IsNull("NOperacion") Then
                itemNodo.AddTag(r("NOperacion") & " (" & r("IDTipoOperacion") & ")")
            End If

            itemNodo.Visible = (itemNodo.Quantity >= Nz(Me.PrcntjTxt.Value, 0))


            ' An idpdr of 0 marks a root; otherwise the parent must already sit in listaNodo at
            ' that index.
            If r("idpdr") > 0 Then
                listaNodo(r("idpdr")).Add(itemNodo)
            End If
            listaNodo(r("id")) = itemNodo

        Next

        ' With no rows this gives an empty array.
        ReDim oos(ht.Count - 1)
        ht.Values.CopyTo(oos, 0)

        Array.Sort(oos)

        For i As Integer = 0 To oos.Length - 1
            oos(i).OrderChilds()
        Next

        If oos.Length > 0 Then
            ' Organizar lays out the tree from the root and returns its row count.
            MaxLevelItems = oos(0).Organizar(0) + 1
        End If

        SetScrollMin()

        pnlPaint.Refresh()

    End Sub
#End Region

#Region "Zoom"

    Private Sub ZoomTrackBar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomTrackBar.Scroll
        SetScrollMin()
        pnlPaint.Refresh()
    End Sub

    Public Sub SetScrollMin()
        If oos.Length > 0 Then
            Dim factor As Single = GetFactor()
            ' Width is margins plus 160 per level plus one box, e.g. Nivel 2 at factor 1 gives
            ' 500; height with MaxLevelItems 3 gives 350.
            Dim w As Integer = CInt((30 + 160 * oos(oos.Length - 1).Nivel + 120 + 30) * factor)
            Dim h As Integer = CInt((30 + 110 * MaxLevelItems - 40 + 30) * factor)
            Me.pnlPaint.AutoScrollMinSize = New Size(w, h)
        End If
    End Sub

#End Region


    Private Sub BtnRefreshFiltros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefreshFiltros.Click
        ' Reapplies the percentage filter without recomputing the network.
        Dim pct As Double = Nz(Me.PrcntjTxt.Value, 0)

        For Each o As Nodo In oos
            o.Visible = (o.Quantity >= pct)
        Next

        pnlPaint.Refresh()
    End Sub

    Private Sub BdgTrazabillidadVino_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        SaveSizePanel(Me.AdditionalPanel.Width, cnNAME_SIZE_PANEL)
    End Sub

    Private Sub BdgOrigenVino1_SeleccionVino(ByVal Row As System.Data.DataRow) Handles BdgOrigenVino1.SeleccionVino
        ' Selecting a wine in the origin control recomputes its network.
        Me.CalcularRed(Row("IDVino"))
    End Sub
End Class
