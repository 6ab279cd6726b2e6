' Shows one calendar month as a user control: a month and year caption, seven weekday headers and
' a grid of six rows of seven day cells, each with a thin attribute strip laid over its bottom
' edge. The user selects days by clicking and dragging and can then stamp a day type or attribute
' onto them. Inicializar builds the 42 cells once, Pintar lays them out, LlenarMes places the day
' numbers from the month's first weekday onward, and ReadData then colors the cells from a
' MonthClass. Day state lives in the labels: a cell is selected when its BackColor equals
' m_DaySelectedColor, the day label's Tag holds the day type and the attribute label's Tag holds
' the attribute id, and SetDayValues and SetAttributeValues copy changes into m_Month. Mouse and
' drag handlers change little beyond selection colors; they raise events such as PopUpMenu,
' StartDraging, DayDragOver and DragDrop for the host to act on, and the mouse handlers only do so
' while Activate is true.
Option Compare Text

#Region " Imports "

Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports Cyrinex.Expertis.Engine

#End Region

Public Class Month

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        ' Estilo doble buffer para que los Controls no tengan flickering
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)

        ' Inicializar must follow InitializeComponent because its call to Pintar positions
        ' lblMonth and lblYear, and LlenarMes writes tooltips through ToolTip.
        Inicializar()
    End Sub

#End Region
#Region "Funciones y Variables Propias"

#Region "MyLabel"

    ''' <summary>
    ''' Label used for day and attribute cells that paints a one-pixel border in BorderColor on top
    ''' of the normal label drawing; it is kept out of the toolbox because Month creates it itself.
    ''' </summary>
    <System.ComponentModel.ToolboxItem(False)> Public Class MyLabel
        Inherits System.Windows.Forms.Label
#Region "Construcción"

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call
            ' Estilo doble buffer para que los Controls no tengan flickering
            Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        End Sub

        'UserControl overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            ' Owned components are released only on an explicit dispose; the base call runs in
            ' both cases.
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            components = New System.ComponentModel.Container
        End Sub

#End Region
#Region "Font & BackColor"

        ''' <summary>
        ''' Overridden only to add DesignerSerializationVisibility.Hidden, so the designer does not
        ''' write the font into form code; get and set pass straight to the base.
        ''' </summary>
        <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public Overrides Property Font() As System.Drawing.Font
            Get
                Return MyBase.Font
            End Get
            Set(ByVal Value As System.Drawing.Font)
                MyBase.Font = Value
            End Set
        End Property

        ''' <summary>
        ''' Like Font, hidden from designer serialization with no change in behavior.
        ''' </summary>
        <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public Overrides Property BackColor() As System.Drawing.Color
            Get
                Return MyBase.BackColor
            End Get
            Set(ByVal Value As System.Drawing.Color)
                MyBase.BackColor = Value
            End Set
        End Property

#End Region
#Region "Properties"

        ''' <summary>
        ''' Gainsboro is only the default; Month overwrites it with its own DayBorderColor when it
        ''' builds each cell.
        ''' </summary>
        Private m_bordercolor As System.Drawing.Color = Color.Gainsboro
        Public Property BorderColor() As Color
            Get
                Return m_bordercolor
            End Get
            Set(ByVal oValue As Color)
                m_bordercolor = oValue
            End Set
        End Property

#End Region
#Region "WndProc"

        ''' <summary>
        ''' The base draws background and text first, then the border goes on top at Width-1 and
        ''' Height-1, because DrawRectangle puts the right and bottom edges on those coordinates; a
        ''' 58 by 38 cell gets its frame at x 0..57 and y 0..37, inside the client area.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            With e.Graphics
                Using penBorder As New Pen(m_bordercolor)
                    .DrawRectangle(penBorder, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
                End Using
            End With
        End Sub

#End Region

    End Class

#End Region

#Region "Inicialización"

    ''' <summary>
    ''' Seven weekday headers and 42 day and attribute cells, enough for six weeks; every method
    ''' that walks them treats index i as column i Mod 7 and row i \ 7.
    ''' </summary>
    Private lblDayHeader(6) As UI.Label
    Private lblDay(41) As MyLabel
    Private lblAttribute(41) As MyLabel

    ''' <summary>
    ''' Builds every cell in a single pass of 42 steps, creating a header only in the first seven
    ''' steps, wires the handlers and adds each label to Controls, then calls Pintar for layout and
    ''' content. OrSZ is created last, so the null checks in Pintar and OnPaint skip it during this
    ''' first layout.
    ''' </summary>
    Private Sub Inicializar()
        Dim intIndex As Integer
        Dim lblNewDay As MyLabel
        Dim lblNewAttribute As MyLabel
        Dim lblNewHeader As UI.Label
        For intIndex = 0 To 41
            If intIndex < 7 Then
                lblNewHeader = New UI.Label
                With lblNewHeader
                    .AutoSize = False
                    .Name = "lblHeaderDay" & CStr(intIndex)
                    .BackColor = Color.Transparent
                    .BorderStyle = Windows.Forms.BorderStyle.None
                    .Cursor = Cursors.Default
                    .Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                    .ForeColor = m_HeaderForeColor
                    .TextAlign = ContentAlignment.TopCenter
                End With
                'asignando el manejador del evento a la instancia
                AddHandler lblNewHeader.MouseDown, AddressOf lblDayHeader_MouseDown
                'y estos los agrego a la coleccion
                lblDayHeader(intIndex) = lblNewHeader
                Controls.Add(lblNewHeader)
            End If

            lblNewDay = New MyLabel

            With lblNewDay
                .AutoSize = False
                .Name = "lblDay" & CStr(intIndex)
                .BackColor = Color.White
                .Cursor = Cursors.Default
                ' Day cells get a large bold font for the number; the attribute strips below keep
                ' the default font and never get text in this code.
                .Font = New System.Drawing.Font("Verdana", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                .ForeColor = m_DayForeColor
                .TextAlign = ContentAlignment.TopCenter
                .BorderColor = m_BorderColor
                ' AllowDrop lets day cells receive the drags handled by lblDay_DragOver and
                ' lblDay_DragDrop; attribute strips do not set it.
                .AllowDrop = True
            End With
            'asignando el manejador del evento a la instancia
            AddHandler lblNewDay.MouseDown, AddressOf lblDay_MouseDown
            AddHandler lblNewDay.DragOver, AddressOf lblDay_DragOver
            AddHandler lblNewDay.DragDrop, AddressOf lblDay_DragDrop
            'y estos los agrego a la coleccion
            lblDay(intIndex) = lblNewDay
            Controls.Add(lblNewDay)

            lblNewAttribute = New MyLabel

            With lblNewAttribute
                .AutoSize = False
                .Name = "lblAttribute" & CStr(intIndex)
                .BackColor = Color.White
                .Cursor = Cursors.Default
                .TextAlign = ContentAlignment.TopCenter
                .BorderColor = m_BorderColor
            End With
            'asignando el manejador del evento a la instancia
            AddHandler lblNewAttribute.MouseDown, AddressOf lblAttribute_MouseDown
            'y estos los agrego a la coleccion
            lblAttribute(intIndex) = lblNewAttribute
            Controls.Add(lblNewAttribute)
        Next

        Pintar()

        OrSZ = New ControlResizeHelper(Me)
    End Sub

#End Region
#Region "Evento MouseDown"

    ''' <summary>
    ''' Header, caption and attribute clicks only pass a right click on as PopUpMenu, and they send
    ''' Me rather than the clicked label as sender.
    ''' </summary>
    Private Sub lblDayHeader_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Right And m_Activate Then
            RaiseEvent PopUpMenu(Me, e)
        End If
    End Sub

    Private Sub lblMonth_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMonth.MouseDown
        If e.Button = MouseButtons.Right And m_Activate Then
            RaiseEvent PopUpMenu(Me, e)
        End If
    End Sub

    Private Sub lblYear_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblYear.MouseDown
        If e.Button = MouseButtons.Right And m_Activate Then
            RaiseEvent PopUpMenu(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Accepts a drop only when it carries an AttributeClass or a Color, and raises DragDrop with
    ''' the dropped object as sender so the host applies it. The target cell is not passed on;
    ''' lblDay_DragOver allowed these payloads only over a selected cell, so the drop concerns the
    ''' current selection.
    ''' </summary>
    Private Sub lblDay_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        Dim objData As Object

        'Hay cosas que se incluyeron en la actualización 2.01
        'Se trato dragdrop como "objectcopy". Se copio un attributo
        'de un día a otro en el calendario
        If e.Data.GetDataPresent(GetType(AttributeClass)) Then
            objData = e.Data.GetData(GetType(AttributeClass))
            RaiseEvent DragDrop(objData, e)
        ElseIf e.Data.GetDataPresent(GetType(System.Drawing.Color)) Then
            objData = e.Data.GetData(GetType(System.Drawing.Color))
            RaiseEvent DragDrop(objData, e)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the drop effect for each cell while something is dragged over it. A Month payload is
    ''' a day drag started by lblDay_MouseDown, whose DoDragDrop passes the control itself. It is
    ''' accepted only from a control with the same MonthNum, and then DayIndex becomes the hovered
    ''' cell so DayDragOver handlers can read it. Attribute and color payloads are accepted only
    ''' over a cell that is already selected.
    ''' </summary>
    Private Sub lblDay_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        Dim ctlSource As System.Windows.Forms.Label = sender
        Dim shtDayIndex As Short
        Dim objData As Object

        ctlSource.AutoSize = False
        shtDayIndex = Array.IndexOf(lblDay, ctlSource)
        'The mouse is over the control ctlSource and dragging monthXX
        If e.Data.GetDataPresent(GetType(Month)) Then
            objData = e.Data.GetData(GetType(Month))
            ' objData is typed Object, so MonthNum is read through late binding; the comparison
            ' keeps a day drag from one month control from being accepted by another.
            If objData.MonthNum = MonthNum Then
                DayIndex = shtDayIndex
                RaiseEvent DayDragOver(Me, e)
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
            'The mouse is over the control ctlSource and dragging attributeXX
        ElseIf e.Data.GetDataPresent(GetType(AttributeClass)) Then
            If IsSelected(shtDayIndex) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        ElseIf e.Data.GetDataPresent(GetType(System.Drawing.Color)) Then
            If IsSelected(shtDayIndex) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Left click without modifier keys toggles the cell. A selected cell goes back to the color of
    ''' its type in Tag, or to DayColor when untyped. An unselected cell turns SelectedDayColor,
    ''' becomes DayIndex and starts a drag of Me. DoDragDrop returns only when the drag ends, so
    ''' SimpleClick is raised after any drag-over selection has finished. In PaintDayAsAttribute
    ''' mode left clicks do nothing.
    ''' </summary>
    Private Sub lblDay_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim ctlSender As System.Windows.Forms.Label = sender
        Dim intDayIndex As Short
        Dim keyModifier As Keys
        Dim strToolTip As String

        ctlSender.AutoSize = False
        intDayIndex = Array.IndexOf(Me.lblDay, ctlSender)
        keyModifier = System.Windows.Forms.Control.ModifierKeys

        If m_Activate Then
            If e.Button = MouseButtons.Left Then
                If Not m_PaintDayAsAttribute Then
                    If keyModifier = Keys.None Then
                        If ctlSender.BackColor.Equals(m_DaySelectedColor) Then
                            If CStr(lblDay(intDayIndex).Tag) <> String.Empty Then
                                ctlSender.BackColor = GetDayColor(lblDay(intDayIndex).Tag)
                            Else
                                ctlSender.BackColor = m_DayColor
                            End If
                        Else
                            ctlSender.BackColor = m_DaySelectedColor
                            DayIndex = intDayIndex
                            RaiseEvent StartDraging(Me, e)
                            ctlSender.DoDragDrop(Me, DragDropEffects.Copy)
                        End If
                        RaiseEvent SimpleClick(Me, Nothing)
                    Else
                        'replegar un color
                        DayIndex = intDayIndex
                        RaiseEvent DaySelected(Me, e)
                        RaiseEvent StartDraging(Me, e)
                        ctlSender.DoDragDrop(Me, DragDropEffects.Copy)
                    End If
                End If
            ElseIf e.Button = MouseButtons.Right Then
                ' SelectedDate is cleared first. In PaintDayAsAttribute mode it is then taken from
                ' the cell's tooltip, but only when the tooltip holds nothing but the
                ' day/month/year date of up to 10 characters. CreateDayToolTip writes such a
                ' tooltip when UseSpecialToolTip is on and the cell has no attribute; longer
                ' tooltips leave SelectedDate empty.
                SelectedDate = String.Empty
                If m_PaintDayAsAttribute Then
                    strToolTip = ToolTip.GetToolTip(CType(sender, Control))
                    If strToolTip.Length <= 10 Then
                        'el tooltip solo puede tener una fecha.
                        m_SelectedDate = strToolTip
                    End If
                End If
                RaiseEvent PopUpMenu(Me, e)
            End If
        End If
    End Sub

    Private Sub lblAttribute_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Right And m_Activate Then
            RaiseEvent PopUpMenu(Me, e)
        End If
    End Sub

#End Region
#Region "Properties"

    ''' <summary>
    ''' Negative values are ignored, so the previous value stays.
    ''' </summary>
    Private m_Index As Integer
    Public Property Index() As Integer
        Get
            Return m_Index
        End Get
        Set(ByVal Value As Integer)
            If Value > -1 Then
                m_Index = Value
            End If
        End Set
    End Property

    '********
    Private m_DayIndex As Integer
    ''' <summary>
    ''' Grid index 0..41 of the cell the last click or drag-over touched, for event handlers to
    ''' read; negative values such as a failed Array.IndexOf are ignored.
    ''' </summary>
    Public Property DayIndex() As Integer
        Get
            Return m_DayIndex
        End Get
        Set(ByVal Value As Integer)
            If Value > -1 Then
                m_DayIndex = Value
            End If
        End Set
    End Property
    '********

    Private m_Activate As Boolean = False

    ''' <summary>
    ''' Gates every mouse handler in this class; while False, clicks neither select cells nor raise
    ''' PopUpMenu. The drag-over and drop handlers do not check it.
    ''' </summary>
    <System.ComponentModel.Category("Expertis"), System.ComponentModel.DefaultValue(GetType(Boolean), "False")> Public Property Activate() As Boolean
        Get
            Return m_Activate
        End Get
        Set(ByVal Value As Boolean)
            m_Activate = Value
        End Set
    End Property

    ''' <summary>
    ''' Zero-based month number, as shown by the MonthNames lookup in Pintar and the +1 added in
    ''' LlenarMes, ReadData and CreateDayToolTip. The setter repaints only in design mode, so at run
    ''' time the caller must call Pintar after changing this or MonthYear.
    ''' </summary>
    Private m_MonthNum As Short = System.DateTime.Today.Month - 1
    <System.ComponentModel.Category("Expertis")> Public Property MonthNum() As Short
        Get
            Return m_MonthNum
        End Get
        Set(ByVal Value As Short)
            m_MonthNum = Value
            If Me.DesignMode = True Then
                Pintar()
            End If
        End Set
    End Property

    ''' <summary>
    ''' A value of zero is replaced by the current year when Pintar runs.
    ''' </summary>
    Private m_MonthYear As Short = System.DateTime.Today.Year()
    <System.ComponentModel.Category("Expertis")> Public Property MonthYear() As Short
        Get
            Return m_MonthYear
        End Get
        Set(ByVal Value As Short)
            m_MonthYear = Value
            If Me.DesignMode = True Then
                Pintar()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Repaints every day cell, including selected and typed ones, so their selection and type
    ''' colors disappear from view while their Tags stay.
    ''' </summary>
    Private m_DayColor As Color = Color.White
    <System.ComponentModel.Category("Expertis")> Public Property DayColor() As Color
        Get
            Return m_DayColor
        End Get
        Set(ByVal Value As Color)
            Dim intIndex As Integer
            m_DayColor = Value
            For intIndex = LBound(lblDay) To UBound(lblDay)
                lblDay(intIndex).BackColor = m_DayColor
            Next
        End Set
    End Property

    ''' <summary>
    ''' Repaints every strip and hides attribute colors, though each strip's Tag keeps its id;
    ''' smFreeDay in PaintSelectdDays treats a strip in this color as having no attribute.
    ''' </summary>
    Private m_NormalAttributeColor As Color = Color.White
    <System.ComponentModel.Category("Expertis")> Public Property NormalAttributeColor() As Color
        Get
            Return m_NormalAttributeColor
        End Get
        Set(ByVal Value As Color)
            Dim intIndex As Integer
            m_NormalAttributeColor = Value
            For intIndex = LBound(lblAttribute) To UBound(lblAttribute)
                lblAttribute(intIndex).BackColor = m_NormalAttributeColor
            Next
        End Set
    End Property

    ''' <summary>
    ''' Setting it loads the month into the cells through ReadData; for Nothing, ReadData creates a
    ''' new MonthClass from MonthNum and MonthYear.
    ''' </summary>
    Private m_Month As MonthClass
    Public Property Month() As MonthClass
        Get
            Return m_Month
        End Get
        Set(ByVal Value As MonthClass)
            m_Month = Value
            ReadData(m_Month)
        End Set
    End Property

    ''' <summary>
    ''' Day cells and attribute strips share this border color; both arrays have 42 entries, so one
    ''' loop sets both.
    ''' </summary>
    Private m_BorderColor As Color = Color.FromArgb(125, 159, 190)
    <System.ComponentModel.Category("Expertis")> Public Property DayBorderColor() As Color
        Get
            Return m_BorderColor
        End Get
        Set(ByVal Value As Color)
            Dim intIndex As Integer
            m_BorderColor = Value
            For intIndex = LBound(lblDay) To UBound(lblDay)
                lblDay(intIndex).BorderColor = m_BorderColor
                lblAttribute(intIndex).BorderColor = m_BorderColor
            Next
        End Set
    End Property

    Private m_DayForeColor As Color = Color.FromArgb(0, 0, 128)
    <System.ComponentModel.Category("Expertis")> Public Property DayTextForeColor() As Color
        Get
            Return m_DayForeColor
        End Get
        Set(ByVal Value As Color)
            Dim intIndex As Integer
            m_DayForeColor = Value
            For intIndex = LBound(lblDay) To UBound(lblDay)
                lblDay(intIndex).ForeColor = m_DayForeColor
            Next
        End Set
    End Property

    Private m_HeaderForeColor As Color = Color.FromArgb(128, 0, 0)
    <System.ComponentModel.Category("Expertis")> Public Property MonthHeaderTextForeColor() As Color
        Get
            Return m_HeaderForeColor
        End Get
        Set(ByVal Value As Color)
            Dim intIndex As Integer
            m_HeaderForeColor = Value
            ' The caption labels and all seven weekday headers share this color.
            lblMonth.ForeColor = m_HeaderForeColor
            lblYear.ForeColor = m_HeaderForeColor
            For intIndex = LBound(lblDayHeader) To UBound(lblDayHeader)
                lblDayHeader(intIndex).ForeColor = m_HeaderForeColor
            Next
        End Set
    End Property

    ''' <summary>
    ''' Selection exists only as a day cell's BackColor equal to this value (see IsSelected,
    ''' ClearSelection, SetDay), so changing it while cells are selected leaves them in the old
    ''' color and they no longer count as selected.
    ''' </summary>
    Private m_DaySelectedColor As Color = Color.Gold
    <System.ComponentModel.Category("Expertis")> Public Property SelectedDayColor() As Color
        Get
            Return m_DaySelectedColor
        End Get
        Set(ByVal Value As Color)
            m_DaySelectedColor = Value
        End Set
    End Property

    Private m_Attributes As AttributesClass

    'En caso de q el calendario se coloque sin attributes
    Public ReadOnly Property Attributes() As AttributesClass
        Get
            Return m_Attributes
        End Get
    End Property

    Private m_UseSpecialTool As Boolean = False
    ''' <summary>
    ''' When True, tooltips show the date plus the attribute id and description, and no day type
    ''' line.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False), System.ComponentModel.Category("Expertis")> Public Property UseSpecialToolTip() As Boolean
        Get
            Return m_UseSpecialTool
        End Get
        Set(ByVal oValue As Boolean)
            m_UseSpecialTool = oValue
        End Set
    End Property

    Private m_PaintDayAsAttribute As Boolean = False
    ''' <summary>
    ''' When True, day cells show their attribute color instead of the type color, left clicks stop
    ''' selecting, and a right click captures the date into SelectedDate.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False), System.ComponentModel.Category("Expertis")> Public Property PaintDayAsAttribute() As Boolean
        Get
            Return m_PaintDayAsAttribute
        End Get
        Set(ByVal oValue As Boolean)
            m_PaintDayAsAttribute = oValue
        End Set
    End Property

    Private m_SelectedDate As String
    ''' <summary>
    ''' Plain text filled by a right click in PaintDayAsAttribute mode; any other right click leaves
    ''' it empty.
    ''' </summary>
    <System.ComponentModel.Category("Expertis")> Public Property SelectedDate() As String
        Get
            Return m_SelectedDate
        End Get
        Set(ByVal Value As String)
            m_SelectedDate = Value
        End Set
    End Property

#End Region
#Region "Paint & resize"

    Private OrSZ As ControlResizeHelper

    ''' <summary>
    ''' Replaces the control's own painting with a call to OrSZ.OnResize; the base OnPaint is not
    ''' called, so Paint event handlers are not raised.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If OrSZ IsNot Nothing Then
            OrSZ.OnResize()
        End If
    End Sub

    ''' <summary>
    ''' A resize forces an immediate repaint, which reaches OrSZ.OnResize through OnPaint; the base
    ''' OnResize is not called, so Resize handlers are not raised.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        Me.Refresh()
    End Sub

#End Region

    ''' <summary>
    ''' Lays out the whole control for MonthNum and MonthYear, then fills in the days. Positions are
    ''' fixed pixel values: cell i goes to x = 10 + 58 × (i Mod 7) and y = 63 + 38 × (i \ 7). For
    ''' example, cell 15 (column 1, row 2) lands at 68, 139, and its strip at y 165 covers the
    ''' cell's bottom 12 pixels. The day texts set here are placeholders that LlenarMes replaces.
    ''' </summary>
    Public Sub Pintar()
        Dim cInfo As System.Globalization.CultureInfo
        Dim intRow, intColumn, intSize As Integer
        cInfo = Globalization.CultureInfo.CurrentCulture

        intSize = clblDayHeaderHeight

        ' MonthNames is indexed from zero, so the zero-based MonthNum picks the current culture's
        ' name directly.
        lblMonth.Text = cInfo.DateTimeFormat.MonthNames(m_MonthNum).ToUpper
        lblMonth.Top = 2
        lblMonth.SetBounds(10, lblMonth.Top, Me.Width - 20, lblMonth.Height)

        If m_MonthYear = 0 Then m_MonthYear = System.DateTime.Today.Year
        lblYear.Text = CStr(m_MonthYear)
        ' lblYear keeps its own Top but takes lblMonth's left, width and height.
        lblYear.SetBounds(lblMonth.Left, lblYear.Top, lblMonth.Width, lblMonth.Height)

        For intIndex As Integer = 0 To 41
            intColumn = intIndex Mod 7
            intRow = intIndex \ 7

            If (intIndex < 7) Then
                ' Header font size follows the control's height: a control 300 pixels tall gets 6
                ' point text.
                lblDayHeader(intIndex).SetBounds(10 + (58 * intColumn), clblDayHeaderY, clblDayHeaderWidth, clblDayHeaderHeight)
                lblDayHeader(intIndex).Font = New Font("Verdana", CSng(Me.Height / 50), FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                ' DevolverDia moves each column one weekday on, so column 0 shows index 1 of
                ' AbbreviatedDayNames and column 6 shows index 0; since .NET lists Sunday first,
                ' weeks run Monday to Sunday.
                lblDayHeader(intIndex).Text = cInfo.DateTimeFormat.AbbreviatedDayNames(DevolverDia(intIndex)).ToUpper
                lblDayHeader(intIndex).Visible = True
                lblDayHeader(intIndex).AutoSize = False
            End If
            lblDay(intIndex).SetBounds((clblDayX + (clblDayWidth * intColumn)), (clblDayY + (clblDayHeight * intRow)), clblDayWidth, clblDayHeight)
            lblAttribute(intIndex).SetBounds((clblDayX + (clblDayWidth * intColumn)), lblDay(intIndex).Top + 26, clblDayWidth, clblAttributeHeight)
            ' The strip is brought to the front because it overlaps the lower part of its day
            ' cell.
            lblAttribute(intIndex).BringToFront()
            lblAttribute(intIndex).Visible = True
            lblAttribute(intIndex).AutoSize = False
            lblDay(intIndex).Text = CStr(intIndex)
        Next
        ' LlenarMes runs after layout so it can hide the cells outside the month and write the
        ' real day numbers.
        LlenarMes()
        If OrSZ IsNot Nothing Then
            OrSZ.OnResize()
        End If
    End Sub

    ''' <summary>
    ''' Colors a range of day cells as selected while a range is being picked. With intMaxSecondDay
    ''' at -1 it selects intFirstDay..intSecondDay, or with blnClear resets them to DayColor. When
    ''' intMaxSecondDay holds the furthest cell reached so far, cells passed earlier but outside the
    ''' current range get their type color back, so the selection shrinks when the pointer moves
    ''' back. smFreeDay touches only cells still in DayColor with a plain strip, and a weekday value
    ''' limits selection to that column.
    ''' </summary>
    Public Sub PaintSelectdDays(ByVal intFirstDay As Short, _
                                ByVal intSecondDay As Short, _
                                Optional ByVal intVerticalSelectionWeekDay As Short = -1, _
                                Optional ByVal blnClear As Boolean = False, _
                                Optional ByVal intMaxSecondDay As Short = -1, _
                                Optional ByVal intSelectionMode As General.enSelectionMode = General.enSelectionMode.smAllDay)

        Dim intIndex As Integer
        Dim blnOk As Boolean

        ' Furthest cell before the start: the loop runs from it to intSecondDay, restoring cells
        ' before intFirstDay and selecting the rest. First 10, furthest 3 and second 12 restore
        ' 3..9 and select 10..12.
        If intMaxSecondDay <> -1 Then
            If intMaxSecondDay < intFirstDay Then
                For intIndex = intMaxSecondDay To intSecondDay
                    If intSelectionMode = General.enSelectionMode.smAllDay Then
                        blnOk = lblDay(intIndex).Visible
                    ElseIf intSelectionMode = General.enSelectionMode.smFreeDay Then
                        blnOk = lblDay(intIndex).Visible And (lblDay(intIndex).BackColor.Equals(m_DayColor)) And (lblAttribute(intIndex).BackColor.Equals(m_NormalAttributeColor))
                    End If
                    If blnOk Then
                        If intIndex < intFirstDay Then
                            If CStr(lblDay(intIndex).Tag) <> String.Empty Then
                                lblDay(intIndex).BackColor = GetDayColor(lblDay(intIndex).Tag)
                            Else
                                lblDay(intIndex).BackColor = m_DayColor
                            End If
                        ElseIf intVerticalSelectionWeekDay >= 0 Then
                            If (intIndex Mod 7) = intVerticalSelectionWeekDay Then
                                lblDay(intIndex).BackColor = m_DaySelectedColor
                            End If
                        Else
                            lblDay(intIndex).BackColor = m_DaySelectedColor
                        End If
                    End If
                Next
            Else
                ' Furthest cell at or after the start: the loop runs intFirstDay..intMaxSecondDay,
                ' restoring cells beyond intSecondDay and selecting the rest. First 10, second 12
                ' and furthest 15 select 10..12 and restore 13..15.
                For intIndex = intFirstDay To intMaxSecondDay
                    If intSelectionMode = General.enSelectionMode.smAllDay Then
                        blnOk = lblDay(intIndex).Visible
                    ElseIf intSelectionMode = General.enSelectionMode.smFreeDay Then
                        ' Cells already selected also pass here so they can be restored when left
                        ' behind, while the inner check below still selects only cells in
                        ' DayColor.
                        blnOk = (lblDay(intIndex).Visible And (lblDay(intIndex).BackColor.Equals(m_DayColor)) And (lblAttribute(intIndex).BackColor.Equals(m_NormalAttributeColor))) _
                                Or _
                                (lblDay(intIndex).Visible And (lblDay(intIndex).BackColor.Equals(m_DaySelectedColor)))
                    End If
                    If blnOk Then
                        If intIndex > intSecondDay Then
                            If CStr(lblDay(intIndex).Tag) <> String.Empty Then
                                lblDay(intIndex).BackColor = GetDayColor(lblDay(intIndex).Tag)
                            Else
                                lblDay(intIndex).BackColor = m_DayColor
                            End If
                        Else
                            If intSelectionMode = General.enSelectionMode.smAllDay Then
                                blnOk = True
                            ElseIf intSelectionMode = General.enSelectionMode.smFreeDay Then
                                blnOk = (lblDay(intIndex).BackColor.Equals(m_DayColor))
                            End If
                            If blnOk Then
                                If intVerticalSelectionWeekDay >= 0 Then
                                    ' Column filter: with value 2 (Wednesday in this Monday-first
                                    ' grid) only cells 2, 9, 16, 23, 30 and 37 are selected.
                                    If (intIndex Mod 7) = intVerticalSelectionWeekDay Then
                                        lblDay(intIndex).BackColor = m_DaySelectedColor
                                    End If
                                Else
                                    lblDay(intIndex).BackColor = m_DaySelectedColor
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        Else
            For intIndex = intFirstDay To intSecondDay
                ' blnClear sets DayColor without looking at the type in Tag, unlike
                ' ClearSelection.
                If blnClear Then
                    lblDay(intIndex).BackColor = m_DayColor
                Else
                    If intSelectionMode = General.enSelectionMode.smAllDay Then
                        blnOk = lblDay(intIndex).Visible
                    ElseIf intSelectionMode = General.enSelectionMode.smFreeDay Then
                        blnOk = lblDay(intIndex).Visible And (lblDay(intIndex).BackColor.Equals(m_DayColor)) And (lblAttribute(intIndex).BackColor.Equals(m_NormalAttributeColor))
                    End If
                    If blnOk Then
                        If intVerticalSelectionWeekDay >= 0 Then
                            If (intIndex Mod 7) = intVerticalSelectionWeekDay Then
                                lblDay(intIndex).BackColor = m_DaySelectedColor
                            End If
                        Else
                            lblDay(intIndex).BackColor = m_DaySelectedColor
                        End If
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Unselects every cell showing SelectedDayColor and restores its type color from Tag, or
    ''' DayColor when untyped; cells in any other color are left alone.
    ''' </summary>
    Public Sub ClearSelection()
        Dim intIndex As Integer

        For intIndex = LBound(lblDay) To UBound(lblDay)
            If lblDay(intIndex).BackColor.Equals(m_DaySelectedColor) Then
                If CStr(lblDay(intIndex).Tag) = String.Empty Then
                    lblDay(intIndex).BackColor = m_DayColor
                Else
                    lblDay(intIndex).BackColor = GetDayColor(lblDay(intIndex).Tag)
                End If
            End If
        Next

    End Sub
    '*****
    Public Sub RecalcularAttributes(ByVal oAttributes As AttributesClass)
        ' Only the reference is stored; no cell is recolored here.
        m_Attributes = oAttributes
    End Sub
    '*****
    Public Sub ReadData(ByVal oMonth As MonthClass)
        Dim intIndex As Integer
        Dim oDay As DayClass

        ' Loads day data into the grid, so Pintar must already have written the day numbers. Each
        ' DayClass is matched to the cell whose number equals its Day, stopping at the first
        ' match; blank cells outside the month are skipped before CDbl runs on their text. The
        ' matched cell gets the type in its Tag and the attribute id in its strip's Tag, and the
        ' DayClass gets the grid Index that SetDayValues and SetAttributeValues later pass to
        ' m_Month.Item. Cells with no DayClass keep their previous colors and Tags.
        If oMonth Is Nothing Then
            m_Month = New MonthClass(MonthNum + 1, MonthYear)
        Else
            m_Month = oMonth
        End If

        For Each oDay In m_Month.Days
            For intIndex = LBound(lblDay) To UBound(lblDay)
                If lblDay(intIndex).Text <> String.Empty Then
                    If CDbl(lblDay(intIndex).Text) = (oDay.Day) Then
                        ' Outside PaintDayAsAttribute mode a day that is marked Selected keeps
                        ' SelectedDayColor, so the selection survives a reload.
                        If Not m_PaintDayAsAttribute Then
                            If oDay.Selected Then
                                lblDay(intIndex).BackColor = m_DaySelectedColor
                            Else
                                lblDay(intIndex).BackColor = GetDayColor(oDay.DayType)
                            End If
                        Else
                            lblDay(intIndex).BackColor = m_Attributes.ReturnAttributeColor(oDay.DayAttribute)
                        End If
                        lblDay(intIndex).Tag = oDay.DayType
                        If oDay.DayAttribute = String.Empty Then
                            lblAttribute(intIndex).BackColor = m_NormalAttributeColor
                        Else
                            lblAttribute(intIndex).BackColor = m_Attributes.ReturnAttributeColor(oDay.DayAttribute)
                        End If
                        lblAttribute(intIndex).Tag = oDay.DayAttribute
                        oDay.Index = intIndex
                        ' The tooltip is rebuilt after both Tags are set because CreateDayToolTip
                        ' reads them.
                        CreateDayToolTip(intIndex, lblDay(intIndex).Text)
                        Exit For
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Returns the bound m_Month when there is one; it already holds the edits made through
    ''' SetDayValues and SetAttributeValues. Only when none is bound does it build a new MonthClass
    ''' from the cells that show a day number, copying the number, the type Tag and the attribute
    ''' Tag.
    ''' </summary>
    Public Function ReturnData() As MonthClass
        Dim oDay As MonthClass
        Dim intIndex As Integer
        Dim oDayClass As DayClass

        If m_Month IsNot Nothing Then
            Return m_Month
        Else
            oDay = New MonthClass
            For intIndex = LBound(lblDay) To UBound(lblDay)
                If lblDay(intIndex).Text <> String.Empty Then
                    oDayClass = New DayClass
                    oDayClass.Index = intIndex
                    oDayClass.Day = lblDay(intIndex).Text
                    oDayClass.DayType = lblDay(intIndex).Tag
                    ' A strip with an empty Tag leaves DayAttribute unassigned.
                    If lblAttribute(intIndex).Tag <> String.Empty Then
                        oDayClass.DayAttribute = lblAttribute(intIndex).Tag
                    End If
                    oDay.Add(oDayClass)
                End If
            Next
            Return oDay
        End If

    End Function
    '*****
    Public Sub SetAttribute(ByVal strIdAttribute As String, ByVal ColorAttribute As Color)
        Dim intIndex As Integer

        ' For each visible selected cell, the selection is dropped by restoring the type color,
        ' then the attribute is applied, so stamping an attribute also ends the selection.
        For intIndex = LBound(lblDay) To UBound(lblDay)
            If lblDay(intIndex).Visible Then
                If lblDay(intIndex).BackColor.Equals(m_DaySelectedColor) Then
                    If CStr(lblDay(intIndex).Tag) <> String.Empty Then
                        lblDay(intIndex).BackColor = GetDayColor(lblDay(intIndex).Tag)
                    Else
                        lblDay(intIndex).BackColor = m_DayColor
                    End If
                    SetAttributeValues(intIndex, strIdAttribute, ColorAttribute)
                End If
            End If
        Next
    End Sub

    Public Sub SetDay(ByVal intDayType As Integer, ByVal ColorDay As Color)
        Dim intIndex As Integer

        ' Only visible selected cells change; SetDayValues paints them in ColorDay, so they
        ' normally stop counting as selected.
        For intIndex = LBound(lblDay) To UBound(lblDay)
            If lblDay(intIndex).Visible Then
                If lblDay(intIndex).BackColor.Equals(m_DaySelectedColor) Then
                    SetDayValues(intIndex, intDayType, ColorDay)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' ccAll resets both the day type (to 0 with DayColor) and the attribute, ccDays resets only
    ''' the type, and ccTurns resets only the attribute. Cells outside the month are skipped, and
    ''' when a month is bound each reset also marks the DayClass Changed.
    ''' </summary>
    Public Sub ClearCalendar(ByVal intClearCalendar As General.enClearCalendar)
        Dim intIndex As Integer

        For intIndex = LBound(lblDay) To UBound(lblDay)
            If lblDay(intIndex).Visible Then
                If intClearCalendar = General.enClearCalendar.ccAll Then
                    SetDayValues(intIndex, 0, m_DayColor)
                    SetAttributeValues(intIndex, String.Empty, m_NormalAttributeColor)
                ElseIf intClearCalendar = General.enClearCalendar.ccDays Then
                    SetDayValues(intIndex, 0, m_DayColor)
                ElseIf intClearCalendar = General.enClearCalendar.ccTurns Then
                    SetAttributeValues(intIndex, String.Empty, m_NormalAttributeColor)
                End If
            End If
        Next

    End Sub

#Region "Funciones Privadas"

    ''' <summary>
    ''' Writes the day numbers for MonthNum and MonthYear into the grid. The month's first weekday
    ''' gives the number of blank cells before day 1 in the Monday-first grid, and the month length
    ''' gives the last used cell. Cells before and after are hidden and their text cleared, which
    ''' ReadData and ReturnData use to skip them. A 31-day month starting on Sunday gives offset 6,
    ''' fills cells 6..36 and hides 37..41; six rows always suffice since 6 + 31 = 37 ≤ 42.
    ''' </summary>
    Private Sub LlenarMes()
        Dim intRowOffset As Integer
        Dim intColumnCount As Integer
        Dim intIndex As Integer
        Dim dtFechaTmp As Date
        Dim intYear, intMonth As Integer

        intYear = m_MonthYear
        'Verificar si el mes es -1
        If m_MonthNum = -1 Then
            m_MonthNum = Date.Today.Month
            intMonth = m_MonthNum
        Else
            intMonth = m_MonthNum + 1
        End If

        'La funcion DevolverDia lo que devuelve es un numero
        'e por nosotros fijos entonces que puede ser de 0-6
        'ahora para invertir esto como se encuentra proparado
        'cuadno es false entonce solo devolvemos el dia
        'Pero cuando sea true entonces si se invertira
        intRowOffset = DevolverDia(New Date(intYear, intMonth, 1).DayOfWeek, True)

        ' intColumnCount holds the month length: adding a month to day 1 and stepping back a day
        ' lands on the last day, for example 29 for February in a leap year.
        dtFechaTmp = New Date(intYear, intMonth, 1)
        'ahora en la siguiente linea "Date + AddMonths(1) -(minus) AddDays(-1)
        'nos devuelve el último dia del mes
        intColumnCount = (dtFechaTmp.AddMonths(1).AddDays(-1)).Day


        For intIndex = 0 To intRowOffset - 1
            lblDay(intIndex).Visible = False
            lblDay(intIndex).Text = String.Empty
            lblAttribute(intIndex).Visible = False
        Next
        For intIndex = intRowOffset To intColumnCount - 1 + intRowOffset
            ' The Integer is converted to text implicitly; cell intRowOffset gets 1.
            lblDay(intIndex).Text = intIndex - intRowOffset + 1
            lblDay(intIndex).Visible = True
            lblAttribute(intIndex).Visible = True
            CreateDayToolTip(intIndex, lblDay(intIndex).Text)
        Next
        For intIndex = (intColumnCount + intRowOffset) To 41
            lblDay(intIndex).Visible = False
            lblDay(intIndex).Text = String.Empty
            lblAttribute(intIndex).Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Converts between a DayOfWeek number (Sunday 0) and a column of the Monday-first grid.
    ''' Forward, a column gives the next day number, with 6 wrapping to 0, so column 0 names Monday
    ''' and column 6 Sunday. Inverse, a DayOfWeek gives its column: Sunday 0 becomes 6 and Wednesday
    ''' 3 becomes 2.
    ''' </summary>
    Private Function DevolverDia(ByVal i As Integer, Optional ByVal blnInverso As Boolean = False) As Integer
        If blnInverso Then
            If i = 0 Then
                Return 6
            Else
                Return i - 1
            End If
        Else
            If i = 6 Then
                Return 0
            Else
                Return i + 1
            End If
        End If
    End Function

    ''' <summary>
    ''' A cell counts as selected exactly when its BackColor equals SelectedDayColor; no other
    ''' selection state exists.
    ''' </summary>
    Private Function IsSelected(ByVal DayIndex As Short) As Boolean
        Dim blnResponse As Boolean = False

        If (lblDay(DayIndex).BackColor.Equals(m_DaySelectedColor)) Then
            blnResponse = True
        End If
        Return blnResponse
    End Function

    ''' <summary>
    ''' Maps the three known day types to General.DayColors; any other value leaves the return value
    ''' unassigned, giving the default Color, which is Color.Empty.
    ''' </summary>
    Private Function GetDayColor(ByVal intDaytype As General.enMenuActionDia) As Color

        If intDaytype = General.enMenuActionDia.maNormal Then
            GetDayColor = General.DayColors.Laborable
        ElseIf intDaytype = General.enMenuActionDia.maFestivo Then
            GetDayColor = General.DayColors.Festivo
        ElseIf intDaytype = General.enMenuActionDia.maVacacion Then
            GetDayColor = General.DayColors.Vacación
        End If

    End Function

    ''' <summary>
    ''' Applies an attribute to cell i: strip color and Tag first, then a new tooltip. When a month
    ''' is bound, the matching DayClass is updated; if m_Month.Item(i, True) finds none, one is
    ''' first added with the cell's day number and index. The DayClass is then marked Changed.
    ''' </summary>
    Private Sub SetAttributeValues(ByVal i As Integer, ByVal strIdAttribute As String, ByVal ColorAttribute As Color)


        lblAttribute(i).BackColor = ColorAttribute
        lblAttribute(i).Tag = strIdAttribute

        'Inserto el ToolTip
        CreateDayToolTip(i, lblDay(i).Text)
        If Not m_Month Is Nothing Then
            If m_Month.Item(i, True) Is Nothing Then
                'No esta capturando nada
                'Cargarle uno nuevo
                Dim g As New DayClass
                g.Day = lblDay(i).Text
                g.Index = i
                m_Month.Add(g)
            End If
            m_Month(i, True).Changed = True
            m_Month(i, True).DayAttribute = strIdAttribute
        End If

    End Sub

    ''' <summary>
    ''' Works the same way as SetAttributeValues but for the day type: the cell color and Tag are
    ''' set before the tooltip because CreateDayToolTip reads the Tag, then the bound DayClass,
    ''' created if missing, is marked Changed and given the type.
    ''' </summary>
    Private Sub SetDayValues(ByVal i As Integer, ByVal intDayType As Integer, ByVal ColorDay As Color)

        lblDay(i).BackColor = ColorDay
        lblDay(i).Tag = intDayType

        'INSERTO el Tooltip
        CreateDayToolTip(i, lblDay(i).Text)

        If Not m_Month Is Nothing Then
            If m_Month.Item(i, True) Is Nothing Then
                'No esta capturando nada
                'Cargarle uno nuevo
                Dim g As New DayClass
                g.Day = lblDay(i).Text
                g.Index = i
                m_Month.Add(g)
            End If
            m_Month(i, True).Changed = True
            m_Month(i, True).DayType = intDayType
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Builds the text shared by the day cell and its strip, starting with day/month/year using the
    ''' one-based month. By default it adds a translated "Día" line naming the type from the cell's
    ''' Tag and a line with the attribute description. With UseSpecialToolTip only the attribute id
    ''' and description are added. Descriptions come from m_Attributes, so it must be set before any
    ''' cell with an attribute Tag reaches this point.
    ''' </summary>
    Private Sub CreateDayToolTip(ByVal i As Integer, ByVal strDay As String)
        Dim strToolTip As String

        strToolTip = strDay & "/" & CStr(m_MonthNum + 1) & "/" & CStr(m_MonthYear)
        If Not m_UseSpecialTool Then
            If CStr(lblDay(i).Tag) <> String.Empty Then
                strToolTip = strToolTip & vbCrLf & UI.ExpertisApp.Traslate("Día") & ": "

                If lblDay(i).Tag = General.enMenuActionDia.maNormal Then
                    strToolTip = strToolTip & UI.ExpertisApp.Traslate("Laborable")
                End If
                If lblDay(i).Tag = General.enMenuActionDia.maFestivo Then
                    strToolTip = strToolTip & UI.ExpertisApp.Traslate("Festivo")
                End If
                If lblDay(i).Tag = General.enMenuActionDia.maVacacion Then
                    strToolTip = strToolTip & UI.ExpertisApp.Traslate("Vacación")
                End If

            Else

                strToolTip = strToolTip & vbCrLf & UI.ExpertisApp.Traslate("Día") & ": "

                ' With no Tag, only the normal type can be named, so the "Día" line may end with
                ' no type name.
                If lblDay(i).Tag = General.enMenuActionDia.maNormal Then
                    strToolTip = strToolTip & UI.ExpertisApp.Traslate("Laborable")
                End If

            End If
            If lblAttribute(i).Tag <> String.Empty Then
                strToolTip = strToolTip & vbCrLf
                strToolTip = strToolTip & m_Attributes.ReturnAttributeDesc(lblAttribute(i).Tag)
            End If
        Else
            If lblAttribute(i).Tag <> String.Empty Then
                strToolTip = strToolTip & vbCrLf
                strToolTip = strToolTip & lblAttribute(i).Tag & ": "
                strToolTip = strToolTip & m_Attributes.ReturnAttributeDesc(lblAttribute(i).Tag)
            End If
        End If

        Me.ToolTip.SetToolTip(Me.lblDay(i), strToolTip)
        Me.ToolTip.SetToolTip(Me.lblAttribute(i), strToolTip)

    End Sub

#End Region
#Region "Estructuras"

    ''' <summary>
    ''' Events through which the host reacts to the grid; every raise in this class passes Me as
    ''' sender, except DragDrop, which passes the dropped object.
    ''' </summary>
    Public Event DaySelected(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event DayDragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
    Public Event StartDraging(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event EditCalendar(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event SimpleClick(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event PopUpMenu(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
    Public Event DayTypeChanged(ByVal sender As Object)
    Public Event DayTypeAttributeChanged(ByVal sender As Object)

#End Region
#Region "Constantes"

    ''' <summary>
    ''' Pixel layout used by Pintar: one 58 pixel column width for headers, days and strips, headers
    ''' at y 43, day rows from y 63 every 38 pixels, and 12 pixel strips placed 26 pixels into each
    ''' day cell.
    ''' </summary>
    Private Const clblDayHeaderWidth As Integer = 58
    Private Const clblDayHeaderHeight As Integer = 18
    Private Const clblDayHeaderX As Integer = 10
    Private Const clblDayHeaderY As Integer = 43
    Private Const clblDayWidth As Integer = 58
    Private Const clblDayHeight As Integer = 38
    Private Const clblDayX As Integer = 10
    Private Const clblDayY As Integer = 63
    Private Const clblAttributeWidth As Integer = 58
    Private Const clblAttributeHeight As Integer = 12

#End Region

End Class
