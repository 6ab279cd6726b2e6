' Draws an organisation chart for one company as labels, connector lines and text on a scrollable
' panel. The IDEmpresa property must be set before the form loads. On load, PintarArbol builds an
' in-memory tree table (MdtEstruc) with the chosen company as row 0, its child companies found
' recursively through EmpresaPadre, and the sections of each child company. fAnchura measures each
' subtree in leaves and depth. PintarNodo then places one label per row, recursing down the tree
' and recording lines and texts. PaintPnl_Paint later draws those recorded lines and texts.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine.Global

Public Class OrgEmpresa
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

#End Region

#Region " Propiedades "

    ''' <summary>
    ''' Stores the company code and caches its row, which the form title, the root node and the tree
    ''' loader all read. A code with no match leaves no row 0, so the indexer throws.
    ''' </summary>
    Public WriteOnly Property IDEmpresa() As String
        Set(ByVal Value As String)
            MIDEmpresa = Value
            MRowEmpresa = New RHEmpresa().SelOnPrimaryKey(Value).Rows(0)
        End Set
    End Property
#End Region

#Region " Funciones Privadas "
    ''' <summary>
    ''' Returns the width of a subtree in leaf slots: a node with no children counts 1, otherwise
    ''' the sum of its children's widths. For example, a root with one child holding three leaves
    ''' and a second childless child gives 3 + 1 = 4. The ByRef lngProfundidad is raised to the
    ''' deepest level reached, so the caller gets the depth as well.
    ''' </summary>
    Private Function fAnchura(ByVal lngID As Integer, ByRef Dt As DataTable, ByRef lngProfundidad As Integer, ByVal lngProfAct As Integer) As Integer
        Dim lngAnchura, lngAnchuraTmp As Integer
        Dim rowArray As DataRow()
        Dim Dr As DataRow

        If lngProfundidad < lngProfAct Then lngProfundidad = lngProfAct

        rowArray = Dt.Select(AdoFilterComposer.ComposeNumericFilter("IDPadre", FilterOperator.Equal, lngID))
        lngAnchura = rowArray.Length
        If lngAnchura > 0 Then
            For Each Dr In rowArray
                lngAnchuraTmp = lngAnchuraTmp + fAnchura(CInt(Dr("ID")), Dt, lngProfundidad, lngProfAct + 1)
            Next
            ' Each child's width is at least 1, so the sum is never below the child count.
            If lngAnchura < lngAnchuraTmp Then lngAnchura = lngAnchuraTmp
        Else
            lngAnchura = 1
        End If

        Return lngAnchura
    End Function

    Private Function PintarNodo(ByVal lngID As Integer, ByVal lngLeft As Integer, ByVal lngTop As Integer, ByVal lngWidth As Integer, ByVal lngHeight As Integer, ByVal lngAreaWidth As Integer) As System.Drawing.Point
        Dim lngCantidad As Double
        Dim C_ptoIni, C_ptoFin, C_ptoPadre As System.Drawing.Point
        Dim LeftNodo As Integer
        Dim Anchura As Integer
        Dim lngAnchuraTotal, lngAnchura As Integer, lngLeftNodo As Integer
        Dim lngSubNodoID As Integer
        Dim DrArray As DataRow()
        Dim ptoArray() As DataRowView
        Dim Dr As DataRow
        Dim aColorRGB As Color
        Dim lngProfundidad As Integer
        Dim desc As String

        ' Grows the array by one, because the new upper bound equals the old length, so every
        ' created label stays referenced.
        ReDim Preserve aLabels(aLabels.Length)
        Dim Added As Integer = aLabels.Length - 1
        Dim newLabel As New Windows.Forms.Label
        AddHandler newLabel.MouseMove, AddressOf lblArt_MouseMove
        PaintPnl.Controls.Add(newLabel)
        aLabels(Added) = newLabel

        If lngID > 0 Then
            ' FindRows searches on the view's sort key, so it depends on PintarArbol having set
            ' Sort to "ID" first.
            ptoArray = MdtEstruc.DefaultView.FindRows(lngID)
            With ptoArray(0)
                desc = .Item("IDEmpresa") & vbCrLf & .Item("DescEmpresa")
                lngCantidad = CDbl(.Item("Cantidad"))
                aColorRGB = GetColor(.Row)
            End With
        Else
            ' ID 0 is the root row, drawn from the cached company row with no quantity text.
            desc = MRowEmpresa.Item("IDEmpresa") & vbCrLf & MRowEmpresa.Item("DescEmpresa")
            aColorRGB = Color.Blue
        End If

        ' Centres the label in its horizontal slot. With left 10, slot 200 and width 60, the label
        ' starts at 10 + 70 = 80.
        LeftNodo = lngLeft + (lngAreaWidth - lngWidth) / 2
        newLabel.Left = LeftNodo
        newLabel.Top = lngTop
        newLabel.Width = lngWidth
        newLabel.Height = lngHeight
        newLabel.Text = desc
        newLabel.BackColor = aColorRGB
        newLabel.ForeColor = Color.White
        newLabel.Tag = lngID
        newLabel.Visible = True

        Anchura = fAnchura(lngID, MdtEstruc, 0, 0)

        ' Running left edge where the next child's slot begins.
        lngAnchuraTotal = lngLeft

        DrArray = MdtEstruc.Select(AdoFilterComposer.ComposeStringFilter("IDPadre", FilterOperator.Equal, CStr(lngID)))
        If DrArray.Length > 0 Then
            ' Stub from the bottom edge down half a node height. It is drawn only when the node
            ' has children.
            Me.aLines.Add(New Line(LeftNodo + lngWidth / 2, lngTop + lngHeight, LeftNodo + lngWidth / 2, 1 + lngTop + lngHeight * 1.5))
        End If
        If lngID > 0 Then
            ' Stub up from the top edge to the bar that joins the siblings. Its top end becomes
            ' the point this call returns, and the "x quantity" text is placed there.
            Me.aLines.Add(New Line(LeftNodo + lngWidth / 2, lngTop, LeftNodo + lngWidth / 2, lngTop - lngHeight * 0.5))
            C_ptoPadre.X = LeftNodo + lngWidth / 2
            C_ptoPadre.Y = 1 + lngTop - lngHeight * 0.5
            Me.aText.Add(New PaintText("x " & lngCantidad.ToString, LeftNodo + lngWidth / 2, 1 + lngTop - lngHeight * 0.5))
        End If
        For Each Dr In DrArray
            lngSubNodoID = CInt(Dr("ID"))
            ' Each child's slot is its share of the leaves. A child with 3 of 4 leaves in a
            ' 400-wide slot gets 300. Children sit two node heights lower.
            lngAnchura = lngAreaWidth * fAnchura(lngSubNodoID, MdtEstruc, 0, 0) / Anchura
            C_ptoIni = Me.PintarNodo(lngSubNodoID, lngAnchuraTotal, lngTop + lngHeight * 2, lngWidth, lngHeight, lngAnchura)
            lngAnchuraTotal = lngAnchuraTotal + lngAnchura

            ' The first child meets the default point with X = 0 and gets no bar. Later children
            ' get a bar from the previous sibling's stub top to their own.
            If C_ptoFin.X > 0 Then
                Me.aLines.Add(New Line(C_ptoFin.X, C_ptoFin.Y, C_ptoIni.X, C_ptoIni.Y))
            End If
            C_ptoFin = C_ptoIni
        Next
        ' The root leaves this point at its default value.
        Return C_ptoPadre
    End Function
#End Region

#Region " Variables "
    Dim MdtEstruc As DataTable
    Dim mlngID As Integer
    ''' <summary>
    ''' An upper bound of -1 makes an empty array for PintarNodo to grow.
    ''' </summary>
    Dim aLabels(-1) As System.Windows.Forms.Label
    Dim mMouseDownPoint As Drawing.Point
    Dim MIDEmpresa As String
    Dim MRowEmpresa As DataRow
#End Region

#Region " Estructuras de apoyo "
    Partial Private Structure Line
        ''' <summary>
        ''' Endpoints of one connector segment, drawn in PaintPnl_Paint.
        ''' </summary>
        Dim p1 As System.Drawing.Point
        Dim p2 As System.Drawing.Point
    End Structure

    Partial Private Structure PaintText
        Dim p As System.Drawing.PointF
        Dim Text As String
    End Structure

    Private aLines As LinesList = New LinesList
    Private aText As TextList = New TextList

    ''' <summary>
    ''' Typed wrapper over ArrayList, so Add and Item take and return Line values directly.
    ''' </summary>
    Private Class LinesList
        Inherits ArrayList
        Public Overloads Function Add(ByVal value As Line) As Integer
            Return MyBase.Add(value)
        End Function
        Default Public Overloads Property Item(ByVal index As Integer) As Line
            Get
                Dim o As Object = MyBase.Item(index)
                Return CType(o, Line)
            End Get
            Set(ByVal value As Line)
                MyBase.Item(index) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same typed wrapper for the quantity texts.
    ''' </summary>
    Private Class TextList
        Inherits ArrayList
        Public Overloads Function Add(ByVal value As PaintText) As Integer
            Return MyBase.Add(value)
        End Function
        Default Public Overloads Property Item(ByVal index As Integer) As PaintText
            Get
                Dim o As Object = MyBase.Item(index)
                Return CType(o, PaintText)
            End Get
            Set(ByVal value As PaintText)
                MyBase.Item(index) = value
            End Set
        End Property
    End Class

#End Region

#Region " Private Enumerations "
    ''' <summary>
    ''' Stored in the Type column of the tree table and used by GetColor to choose a node colour.
    ''' </summary>
    Private Enum enumTypeElement
        Empresa
        Seccion
    End Enum
#End Region

    ''' <summary>
    ''' Shows the hovered label's text above it. If that would pass the panel top, it goes below
    ''' instead. If it would pass the right edge, it is right-aligned with the label.
    ''' </summary>
    Private Sub lblArt_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        Dim aLabel As Windows.Forms.Label = eventSender
        Me.lblToolTip.Text = aLabel.Text
        If (aLabel.Top - Me.lblToolTip.Height) < 0 Then
            Me.lblToolTip.Top = aLabel.Top + aLabel.Height + 2
        Else
            Me.lblToolTip.Top = aLabel.Top - Me.lblToolTip.Height - 2
        End If
        If (aLabel.Left + Me.lblToolTip.Width > Me.PaintPnl.ClientRectangle.Width) Then
            Me.lblToolTip.Left = aLabel.Left + aLabel.Width - Me.lblToolTip.Width
        Else
            Me.lblToolTip.Left = aLabel.Left
        End If
        Me.lblToolTip.Visible = True
    End Sub

    Private Sub OrgEmpresa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Organigrama Empresa: " & MRowEmpresa.Item("IDEmpresa") & " " & MRowEmpresa.Item("DescEmpresa")
        PintarArbol()
        Me.PaintPnl.Refresh()
        Me.MaximizeBox = True
    End Sub

    ''' <summary>
    ''' Clears the previous drawing, builds the tree table, and sizes nodes so the whole tree fits
    ''' the panel.
    ''' </summary>
    Private Sub PintarArbol()
        Dim Anchura As Integer
        Dim lngTop, lngLeft As Integer
        Dim intMargin As Integer
        Dim AreaWidth As Integer
        Dim AreHeight As Integer
        Dim blnSaveData As Boolean
        Dim lngAnchura As Integer
        Dim lngProfundidad As Integer
        Dim LngAnchuraNodo, lngMed As Integer
        Dim lngID As Integer
        Dim IDEmpresa As String

        intMargin = 10

        AreHeight = Me.PaintPnl.ClientRectangle.Height - intMargin * 2
        AreaWidth = Me.PaintPnl.ClientRectangle.Width - intMargin * 2

        For Each lblArt As Windows.Forms.Label In Me.aLabels
            Me.PaintPnl.Controls.Remove(lblArt)
        Next

        Me.aLines.Clear()
        Me.aText.Clear()
        Me.lblToolTip.Visible = False
        Me.PaintPnl.Refresh()
        Me.SetScrollMin()

        IDEmpresa = CStr(Me.MRowEmpresa.Item("IDEmpresa"))
        If Length(IDEmpresa) Then
            MdtEstruc = LoadEstructureEmpresa()
            MdtEstruc.DefaultView.Sort = "ID"

            ' The width is in leaves, and lngProfundidad comes back as the maximum depth below the
            ' root.
            Anchura = fAnchura(0, MdtEstruc, lngProfundidad, 0)

            ' Splits the width among the leaves after margins. A width of 500 with 4 leaves gives
            ' (500 - 50) / 4, rounded to 112. The template label's width is the minimum.
            LngAnchuraNodo = (AreaWidth - (Anchura + 1) * intMargin) / Anchura
            If LngAnchuraNodo < Me._lblArt_0.Width Then LngAnchuraNodo = Me._lblArt_0.Width
            AreaWidth = (Anchura + 1) * intMargin + LngAnchuraNodo * Anchura
            ' A tree of depth d takes (2d + 1) node heights, since levels are two heights apart.
            ' If the resulting height is below half the node width, the width shrinks to twice
            ' that height.
            lngAnchura = AreHeight / (2 * lngProfundidad + 1)
            If lngAnchura < LngAnchuraNodo * 0.5 Then LngAnchuraNodo = lngAnchura * 2
            lngMed = LngAnchuraNodo * 0.5
            PintarNodo(0, intMargin, intMargin, LngAnchuraNodo, lngMed, AreaWidth)
        End If

        Me.SetScrollMin()
    End Sub

    ''' <summary>
    ''' Builds the tree table. The root is ID 0 with a null IDPadre, so filters on IDPadre = 0
    ''' return only its children.
    ''' </summary>
    Private Function LoadEstructureEmpresa() As DataTable
        Dim Dt As New DataTable
        Dt.Columns.Add("ID", GetType(Integer))
        Dt.Columns.Add("IDEmpresa", GetType(String))
        Dt.Columns.Add("DescEmpresa", GetType(String))
        Dt.Columns.Add("Cantidad", GetType(Integer))
        Dt.Columns.Add("IDPadre", GetType(Integer))
        Dt.Columns.Add("Type", GetType(Integer))

        Dim Dr As DataRow
        Dr = Dt.NewRow
        Dr("ID") = 0
        Dr("IDEmpresa") = MRowEmpresa("IDEmpresa")
        Dr("DescEmpresa") = MRowEmpresa("DescEmpresa")
        Dr("Cantidad") = 1
        Dr("Type") = enumTypeElement.Empresa
        Dt.Rows.Add(Dr)

        ProcesarBucleEstructura(0, Dt, MRowEmpresa("IDEmpresa"))

        Return Dt
    End Function

    ''' <summary>
    ''' Adds a row for each company whose EmpresaPadre is the given code, numbering each new row
    ''' after the last ID used. It then recurses into that company's children and appends its
    ''' sections. It returns the last ID used, or IDBucle when there are no children.
    ''' </summary>
    Private Function ProcesarBucleEstructura(ByVal IDBucle As Integer, ByRef DtEstruc As DataTable, ByVal Empresa As String) As Integer
        Dim DtEmpresa As DataTable
        Dim DrEmpresa, DrEstruc As DataRow
        Dim NewID As Integer

        DtEmpresa = New RHEmpresa().Filter(New FilterItem("EmpresaPadre", FilterOperator.Equal, Empresa), Nothing, Nothing)
        NewID = IDBucle
        For Each DrEmpresa In DtEmpresa.Select
            DrEstruc = DtEstruc.NewRow
            NewID = NewID + 1
            DrEstruc("ID") = NewID
            DrEstruc("IDEmpresa") = DrEmpresa("IDEmpresa")
            DrEstruc("DescEmpresa") = DrEmpresa("DescEmpresa")
            DrEstruc("Cantidad") = 1
            DrEstruc("IDPadre") = IDBucle
            DrEstruc("Type") = enumTypeElement.Empresa
            DtEstruc.Rows.Add(DrEstruc)

            NewID = ProcesarBucleEstructura(NewID, DtEstruc, DrEmpresa("IDEmpresa"))
            ' The sections attach to this company's row, and numbering continues past the IDs its
            ' descendants already took.
            NewID = ProcesarBucleSeccion(CInt(DrEstruc("ID")), DtEstruc, DrEmpresa("IDEmpresa"))
        Next

        Return NewID
    End Function

    Private Function ProcesarBucleSeccion(ByVal IDBucle As Integer, ByVal DtEstruc As DataTable, ByVal Empresa As String) As Integer
        Dim DtSeccion As DataTable
        Dim DrSeccion, DrEstruc As DataRow
        Dim NewID As Integer

        DtSeccion = New RHSeccion().Filter(New FilterItem("IDEmpresa", FilterOperator.Equal, Empresa), Nothing, Nothing)
        ' Starts numbering from the table's current maximum ID, so IDs stay unique however deep
        ' the recursion went.
        NewID = CInt(DtEstruc.Compute("Max(ID)", ""))
        For Each DrSeccion In DtSeccion.Select
            DrEstruc = DtEstruc.NewRow
            NewID = NewID + 1
            DrEstruc("ID") = NewID
            DrEstruc("IDEmpresa") = DrSeccion("IDSeccion")
            DrEstruc("DescEmpresa") = DrSeccion("DescSeccion")
            DrEstruc("Cantidad") = 1
            DrEstruc("IDPadre") = IDBucle
            DrEstruc("Type") = enumTypeElement.Seccion
            DtEstruc.Rows.Add(DrEstruc)
        Next
        Return NewID
    End Function

    ''' <summary>
    ''' Sets the panel's scroll area to the right and bottom extents of its child controls. The
    ''' drawn lines and texts are not counted.
    ''' </summary>
    Public Sub SetScrollMin()
        Dim lngMaxRight, lngMaxBottom As Integer
        Dim aControl As Windows.Forms.Control
        For Each aControl In Me.PaintPnl.Controls
            If lngMaxRight < aControl.Left + aControl.Width Then
                lngMaxRight = aControl.Left + aControl.Width
            End If
            If lngMaxBottom < aControl.Top + aControl.Height Then
                lngMaxBottom = aControl.Top + aControl.Height
            End If
        Next
        Me.PaintPnl.AutoScrollMinSize = New Size(lngMaxRight, lngMaxBottom)
    End Sub

    Private Function GetColor(ByVal DrEstruc As DataRow) As Color
        Dim aColor As Color
        Select Case DrEstruc("Type")
            Case enumTypeElement.Empresa
                aColor = Color.Blue
            Case enumTypeElement.Seccion
                aColor = Color.Green
            ' Any other type keeps the default Color value.
            Case Else
        End Select
        Return aColor
    End Function

    Private Sub PaintPnl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PaintPnl.Paint
        ' Works on a clone because the shared black pen cannot have its width changed.
        Dim myPen As Pen = CType(Drawing.Pens.Black.Clone, Pen)
        myPen.Width = 2
        ' Shifts drawing by the scroll offset, so the recorded lines and texts move with the
        ' labels.
        e.Graphics.TranslateTransform(PaintPnl.DisplayRectangle.Left, PaintPnl.DisplayRectangle.Top)
        For Each Elem As Line In Me.aLines
            e.Graphics.DrawLine(myPen, Elem.p1, Elem.p2)
        Next
        myPen.Dispose()
        For Each Elem As PaintText In Me.aText
            e.Graphics.DrawString(Elem.Text, PaintPnl.Font, Brushes.Black, Elem.p)
        Next
    End Sub
End Class
