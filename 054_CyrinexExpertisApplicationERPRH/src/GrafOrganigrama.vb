' Draws an organisation chart of the operators of the company shown in txtIDEmpresa, as labels
' joined by lines on PaintPnl. LoadNeededData registers the operator data when the form loads, and
' every navigation calls PintarArbol. PintarArbol clears the previous drawing, sizes one area per
' top-level operator with fAnchura, and hands it to the recursive PintarNodo, which adds a label
' per operator and records connector segments in aLines. PaintPnl_Paint draws those segments at
' the panel's scroll offset, and SetScrollMin sizes the scroll area to the labels. Right-clicking
' a label stores its operator ID for the context menu, whose item opens that operator.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Public Class GrafOrganigrama

    ''' <summary>
    ''' The data item is linked by IDEmpresa in Master mode, and its rows supply IDOperario,
    ''' IDDependeDe, DescOficio, DescOperario and Color to the drawing methods.
    ''' </summary>
    Private Sub LoadNeededData()
        ndOperarios = New ProviderNeededData
        ndOperarios.Name = "OperariosOrganigrama"
        ndOperarios.EntityName = "RHOperario"
        Dim campos() As String = New String() {"IDEmpresa"}
        ndOperarios.PrimaryDataFields = campos
        ndOperarios.SecondaryDataFields = campos
        ndOperarios.RelationMode = RelationMode.Master
        ndOperarios.ViewName = "vfrmMntoOrganigramaOperarios"

        Me.AddDataItem(ndOperarios)

    End Sub
    Dim ndOperarios As ProviderNeededData

    ''' <summary>
    ''' Set on right-click in lblOficio_MouseUp and read by mnuAbrirOperario_Click.
    ''' </summary>
    Dim mstrIDOperario As String

#Region "Constructors"
    Sub New()

        MyBase.New()
        'El sistema OS 7.2 requiere esta llamada.
        InitializeComponent()
    End Sub

#End Region


    Private Sub MntoOrganigrama_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadNeededData()
    End Sub

    ''' <summary>
    ''' Grown one slot per node by PintarNodo and reset to empty by PintarArbol.
    ''' </summary>
    Dim aLabels() As System.Windows.Forms.Label = New System.Windows.Forms.Label(-1) {}

    Dim mMouseDownPoint As Point

    Partial Private Structure Line
        Dim p1, p2 As Point
    End Structure
    Private Class LinesList
        Inherits ArrayList
        Public Overloads Function Add(ByVal value As Line) As Integer
            Return MyBase.Add(value)
        End Function
        Default Public Shadows Property Item(ByVal index As Integer) As Line
            Get
                Return MyBase.Item(index)
            End Get
            Set(ByVal Value As Line)
                MyBase.Item(index) = Value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Connector segments in panel coordinates, filled by PintarNodo and drawn by PaintPnl_Paint.
    ''' </summary>
    Private aLines As New LinesList

    Private Structure PaintText
        Dim p As PointF
        Dim Text As String
    End Structure
    Private Class TextList
        Inherits ArrayList
        Public Overloads Function Add(ByVal value As PaintText) As Integer
            Return MyBase.Add(value)
        End Function
        Default Public Shadows Property Item(ByVal index As Integer) As PaintText
            Get
                Return MyBase.Item(index)
            End Get
            Set(ByVal Value As PaintText)
                MyBase.Item(index) = Value
            End Set
        End Property
    End Class
    Private aText As New TextList

    Private Sub GrafOrganigrama_Navigated(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        PintarArbol()
    End Sub

    Private Sub PintarArbol()
        Dim iCP As Integer
        Dim prfMax As Integer
        Dim lblCP As System.Windows.Forms.Label
        Dim AreaHeight, AreaWidth, AreaBaseWidth As Integer

        Dim Distancia As Integer = 10
        Dim AreaLeft As Integer = Distancia

        AreaHeight = PaintPnl.ClientRectangle.Height - Distancia * 2
        AreaWidth = PaintPnl.ClientRectangle.Width - Distancia * 2

        Dim anchuraBase As Integer
        For Each lblCP In aLabels
            PaintPnl.Controls.Remove(lblCP)
            RemoveHandler lblCP.MouseUp, AddressOf Me.lblOficio_MouseUp
            lblCP.Dispose()
        Next
        aLabels = New System.Windows.Forms.Label(-1) {}
        aLines.Clear()
        aText.Clear()

        ' Repaints now that the labels are removed and the lists are cleared, so old connectors
        ' disappear before the new tree is built.
        PaintPnl.Refresh()
        SetScrollMin()

        ' With Option Strict Off a non-zero length counts as True, so an empty company draws
        ' nothing.
        If Len(txtIDEmpresa.Text) Then
            Dim Dt As DataTable = ndOperarios.Data
            Dim dv As New DataView(Dt)
            dv.RowFilter = New IsNullFilterItem("IDDependeDe", True).Compose(New AdoFilterComposer)
            If dv.Count > 0 Then
                For Each drv As DataRowView In dv
                    ' The same view is refiltered to the root's subordinates, and a root with none
                    ' is not drawn at all.
                    dv.RowFilter = New StringFilterItem("IDDependeDe", drv.Row("IDOperario")).Compose(New AdoFilterComposer)
                    If dv.Count > 0 Then
                        AreaWidth = PaintPnl.ClientRectangle.Width - Distancia * 2
                        ' The leaf count is doubled into half-label columns. With an 800 px area
                        ' and 3 leaves, anchuraBase is 6 and iCP = (800 - 70) / 6, rounded to 122.
                        ' prfMax is never reset, so it keeps the deepest level of all roots seen
                        ' so far.
                        anchuraBase = fAnchura(drv.Row("IDOperario"), Me.ndOperarios.Data, prfMax, 0) * 2

                        iCP = (AreaWidth - (anchuraBase + 1) * Distancia) / anchuraBase

                        ' A label is never narrower than the design-time label _lblOficio_0.
                        If iCP < _lblOficio_0.Width Then iCP = _lblOficio_0.Width

                        AreaWidth = (anchuraBase + 1) * Distancia + iCP * anchuraBase

                        ' Each level takes a label row plus a gap row. With AreaHeight 500 and
                        ' prfMax 4, 500 / 9 rounds to 56, which is less than 61, so iCP shrinks to
                        ' 112 and labels stay twice as wide as they are tall.
                        AreaBaseWidth = AreaHeight / (2 * prfMax + 1)

                        If AreaBaseWidth < iCP * 0.5 Then
                            iCP = AreaBaseWidth * 2
                        End If

                        AreaBaseWidth = iCP * 0.5
                        PintarNodo(drv.Row("IDOperario"), AreaLeft, Distancia, iCP, AreaBaseWidth, AreaWidth)
                        ' Each root's subtree sits to the right of the previous one.
                        AreaLeft += AreaWidth
                    End If
                Next
            End If
            SetScrollMin()
        End If
    End Sub

    ''' <summary>
    ''' Centres the operator's label in the band from intLeft to intLeft + intAreaWidth and places
    ''' children two label heights lower. Their band is split in proportion to leaf counts. Returns
    ''' the top of the label's upward stub, which the caller joins to its sibling.
    ''' </summary>
    Private Function PintarNodo(ByVal IDOperario As String, ByVal intLeft As Integer, ByVal intTop As Integer, ByVal intWidth As Integer, ByVal intHeight As Integer, ByVal intAreaWidth As Integer) As Point
        Dim drW As DataRow
        Dim pP, pAnt As Point
        Dim j, i As Integer
        Dim anchuraBase As Integer

        Dim colorLabel As Color = Color.Salmon

        'Contorno del nodo
        ReDim Preserve aLabels(aLabels.Length)
        j = aLabels.Length - 1
        Dim lblCP As New System.Windows.Forms.Label
        AddHandler lblCP.MouseUp, AddressOf Me.lblOficio_MouseUp
        PaintPnl.Controls.Add(lblCP)
        aLabels(j) = lblCP

        ' Sorting lets FindRows look up by IDOperario; the operator is assumed to be present.
        ' mnuAbrirOperario_Click relies on this sort too.
        Me.ndOperarios.Data.DefaultView.Sort = "IDOperario"
        Dim drwS As DataRowView() = Me.ndOperarios.Data.DefaultView.FindRows(IDOperario)

        Dim dtAux As String

        dtAux = CStr(drwS(0)!DescOficio).ToUpper & vbCrLf & drwS(0)!DescOperario

        ' Color holds a Win32 colour value, and a null keeps Salmon.
        If Not IsDBNull(drwS(0)!Color) Then
            colorLabel = System.Drawing.ColorTranslator.FromWin32(CInt(drwS(0)!Color))
        End If

        With lblCP
            ' For example, intLeft 10, area 802 and width 122 give 10 + 340 = 350.
            i = intLeft + (intAreaWidth - intWidth) / 2

            .Left = i
            .Top = intTop
            .Width = intWidth
            .Height = intHeight
            .Text = dtAux
            .BackColor = colorLabel
            .Tag = IDOperario
            .Visible = True
        End With

        anchuraBase = fAnchura(IDOperario, ndOperarios.Data, 0, 0)

        Dim intAreaLeft As Integer = intLeft
        Dim drRows() As DataRow = Me.ndOperarios.Data.Select(AdoFilterComposer.ComposeStringFilter("IDDependeDe", FilterOperator.Equal, IDOperario))

        If drRows.Length > 0 Then
            ' The stub ends at 1 + top + 1.5 × height, the same y as the children's upward stubs
            ' and the sibling bar.
            Me.aLines.Add(New Line(i + intWidth / 2, intTop + intHeight, i + intWidth / 2, 1 + intTop + intHeight * 1.5))
        End If

        ' pP stays at (0,0) for an empty ID.
        If Len(IDOperario) > 0 Then
            Me.aLines.Add(New Line(i + intWidth / 2, intTop, i + intWidth / 2, intTop - intHeight * 0.5))
            pP.X = i + intWidth / 2
            pP.Y = 1 + intTop - intHeight * 0.5
        End If

        For Each drW In drRows
            Dim intAreaAWidth As Integer
            ' A 3-leaf parent with an 802 px band gives a 2-leaf child 802 × 2 / 3, rounded to
            ' 535. Rounding can make the children's widths sum to a pixel more or less than the
            ' band.
            intAreaAWidth = intAreaWidth * fAnchura(drW!IDOperario, ndOperarios.Data, 0, 0) / anchuraBase
            Dim p As Point = PintarNodo(drW!IDOperario, intAreaLeft, intTop + intHeight * 2, intWidth, intHeight, intAreaAWidth)
            intAreaLeft += intAreaAWidth

            ' pAnt starts at (0,0), so the first child draws nothing, and each later child joins
            ' its stub top to the previous child's with a horizontal segment.
            If pAnt.X > 0 Then
                Me.aLines.Add(New Line(pAnt.X, pAnt.Y, p.X, p.Y))
            End If

            pAnt = p

        Next

        Return pP

    End Function

    'Función recursiva
    Private Function fAnchura(ByVal IDOperario As String, ByRef dt As DataTable, ByRef intProfundidad As Integer, ByVal intProfAct As Integer) As Integer
        Dim aRows() As DataRow
        Dim drw As DataRow
        Dim strFiltro As String
        Dim intAnchura As Integer
        Dim intAnchuraAux As Integer

        If intProfundidad < intProfAct Then intProfundidad = intProfAct

        strFiltro = AdoFilterComposer.ComposeStringFilter("IDDependeDe", FilterOperator.Equal, IDOperario)

        aRows = dt.Select(strFiltro)

        intAnchura = aRows.Length

        If intAnchura > 0 Then
            For Each drw In aRows
                intAnchuraAux = intAnchuraAux + fAnchura(drw!IDOperario, dt, intProfundidad, intProfAct + 1)
            Next
            ' Each child contributes at least 1, so the leaf sum is never below the direct child
            ' count.
            If intAnchura < intAnchuraAux Then intAnchura = intAnchuraAux
        Else
            intAnchura = 1
        End If

        Return intAnchura

    End Function

    Public Sub mnuAbrirOperario_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuAbrirOperario.Click
        Dim drwS As DataRowView() = Me.ndOperarios.Data.DefaultView.FindRows(mstrIDOperario)
        ' Opens the RHOPER form filtered to the right-clicked operator when it is found in the
        ' sorted default view.
        If drwS.Length > 0 Then ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", drwS(0).Item("IDOperario")), Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Sets the minimum scroll size to the right and bottom edges of the farthest controls in the
    ''' panel, so every label can be scrolled into view.
    ''' </summary>
    Public Sub SetScrollMin()
        Dim Ctrl As Control
        Dim MaxWidth As Integer
        Dim MaxHeight As Integer
        For Each Ctrl In PaintPnl.Controls
            If MaxWidth < Ctrl.Left + Ctrl.Width Then
                MaxWidth = Ctrl.Left + Ctrl.Width
            End If
            If MaxHeight < Ctrl.Top + Ctrl.Height Then
                MaxHeight = Ctrl.Top + Ctrl.Height
            End If
        Next
        PaintPnl.AutoScrollMinSize = New Size(MaxWidth, MaxHeight)
    End Sub

    Private Sub PaintPnl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PaintPnl.Paint
        Dim g As Graphics = e.Graphics
        ' The shared stock pen cannot be modified, so a clone is widened and disposed at the end.
        Dim myPen As Pen = CType(Pens.Black.Clone(), Pen)
        myPen.Width = 2

        Dim rect As Rectangle = PaintPnl.DisplayRectangle
        ' DisplayRectangle moves with scrolling, so translating keeps the lines aligned with the
        ' scrolled labels.
        g.TranslateTransform(rect.Left, rect.Top)
        Dim Line As Line
        For Each Line In aLines
            g.DrawLine(myPen, Line.p1, Line.p2)
        Next
        Dim PaintText As PaintText
        For Each PaintText In aText
            g.DrawString(PaintText.Text, PaintPnl.Font, Brushes.Black, PaintText.p)
        Next
        myPen.Dispose()
    End Sub

    Private Sub lblOficio_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Right Then
            Dim lbl As System.Windows.Forms.Label = CType(sender, System.Windows.Forms.Label)
            ' The Tag holds the operator ID set in PintarNodo.
            mstrIDOperario = CType(lbl.Tag, String)
            mnuContext.Show()
        End If

    End Sub

End Class
