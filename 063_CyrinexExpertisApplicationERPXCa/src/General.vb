' Holds shared calendar constants, enums and day colours. It also has a helper that rescales a
' container's child controls, and a holder for the state of one calendar day. ControlResizeHelper
' records each child's bounds and font once, when it is constructed. Each later OnResize call
' scales those stored values by the ratio of the container's current size to the size recorded
' then, so scaling never compounds. DayClass stores a day's number, type, attribute, colour and
' flags, and its numeric setters ignore negative values.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Public Module General
    Public Const CalendarCategory As String = "Expertis-Calendar"
    Public Const AttributeCategory As String = "Expertis-Attributes"
    Public Const ExpertisCategory As String = "Expertis"

    Public Enum enNavigationMode
        nmBlockMode
        nmOneMode
    End Enum

    Public Enum enSelectionMode
        smFreeDay
        smAllDay
    End Enum

    ''' <summary>
    ''' The values equal the number of months shown. MonthCount35Days and ver6Meses share the values
    ''' 1 and 6 with maUnMes and maSeisMeses, so a comparison or Select Case cannot tell each pair
    ''' apart.
    ''' </summary>
    Public Enum enMenuActionVer
        maUnMes = 1
        maCuatroMeses = 4
        maSeisMeses = 6
        maDoceMeses = 12
        ' The sick leave screens' names (054 MntoIT, frmCalendarioPartes): one month shown as its
        ' 35-day grid, six months.
        MonthCount35Days = maUnMes
        ver6Meses = maSeisMeses
    End Enum

    Public Enum enMenuActionDia
        maNormal
        maFestivo
        maVacacion
    End Enum

    Public Enum enClearCalendar
        ccDays
        ccTurns
        ccAll
    End Enum

    Public Class DayColors
        Public Shared Laborable As Color = Color.White
        Public Shared Festivo As Color = Color.Tomato
        Public Shared Vacación As Color = Color.LightGreen

        ''' <summary>
        ''' Builds a one-column table with three rows, in the order Laborable, Festivo, Vacación.
        ''' Each label is passed through Traslate before it is stored.
        ''' </summary>
        Public Shared Function ReturnValues() As DataTable
            Dim lTable As New DataTable
            lTable.Columns.Add("TipoDia", GetType(String))

            Dim r1 As DataRow = lTable.NewRow
            r1("TipoDia") = Traslate("Laborable")
            lTable.Rows.Add(r1)

            Dim r2 As DataRow = lTable.NewRow
            r2("TipoDia") = Traslate("Festivo")
            lTable.Rows.Add(r2)

            Dim r3 As DataRow = lTable.NewRow
            r3("TipoDia") = Traslate("Vacación")
            lTable.Rows.Add(r3)

            Return lTable
        End Function

    End Class

End Module

Public Class ControlResizeHelper
    Private mControl As Control
    Private mSize As Drawing.Size
    Private locs() As Point
    Private widths() As Integer
    Private heights() As Integer
    Private [font]() As Font

    ''' <summary>
    ''' Scales only undocked controls, starting from their current bounds, so calling it twice
    ''' compounds the factors. Height is never changed. For example, with XFactor 1.5, a control
    ''' that is not anchored right and has Left 100 and Width 40 becomes Left 150 and Width 60.
    ''' </summary>
    Public Shared Sub ResizeControlsCollection(ByVal Controls As System.Windows.Forms.Control.ControlCollection, ByVal XFactor As Double, ByVal YFactor As Double)
        Dim lNewLocation As Point
        Dim lWidth As Integer
        For index As Integer = 0 To Controls.Count - 1
            Dim lControl As Control = Controls.Item(index)
            'Comprobar el Dock
            If (lControl.Dock = DockStyle.None) Then
                ' A right-anchored control keeps its X and width, and a bottom-anchored one keeps
                ' its Y, so the anchoring can still place them.
                If ((lControl.Anchor And AnchorStyles.Right) <> 0) Then
                    lNewLocation.X = lControl.Left
                    lWidth = lControl.Width
                Else
                    lNewLocation.X = CInt(lControl.Left * XFactor)
                    lWidth = CInt(lControl.Width * XFactor)
                End If
                If ((lControl.Anchor And AnchorStyles.Bottom) <> 0) Then
                    lNewLocation.Y = lControl.Top
                Else
                    lNewLocation.Y = CInt(lControl.Top * YFactor)
                End If
                lControl.SetBounds(lNewLocation.X, lNewLocation.Y, lWidth, lControl.Height)
            End If
        Next index
    End Sub

    ''' <summary>
    ''' Records location, width, height and font by each child's index in the Controls collection at
    ''' this moment. OnResize assumes those indexes still refer to the same controls.
    ''' </summary>
    Public Sub New(ByVal control As Control)

        MyBase.New()
        mControl = control
        mSize = mControl.Size
        If Not mControl.Controls Is Nothing Then
            ReDim locs(mControl.Controls.Count - 1)
            ReDim widths(mControl.Controls.Count - 1)
            ReDim [font](mControl.Controls.Count - 1)
            ReDim heights(mControl.Controls.Count - 1)
            For index As Integer = 0 To mControl.Controls.Count - 1
                locs(index) = mControl.Controls(index).Location
                widths(index) = mControl.Controls(index).Width
                [font](index) = mControl.Controls(index).Font
                heights(index) = mControl.Controls(index).Height
            Next
        End If
    End Sub

    ''' <summary>
    ''' Has the event-handler signature, so it can be attached directly to the container's Resize
    ''' event.
    ''' </summary>
    Public Sub OnResize(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.OnResize()
    End Sub
    Public Sub OnResize()
        Dim lastCnt As Integer
        Dim pleft As Point
        Dim width As Integer
        Dim height As Integer
        Dim size As Integer
        Dim newFont As Font
        If Not (locs Is Nothing) Then
            lastCnt = locs.Length - 1
        End If
        ' Clamps the count to the current number of children, so removed controls are not indexed
        ' past the end. Children added after construction are never rescaled.
        If (lastCnt > (mControl.Controls.Count - 1)) Then
            lastCnt = mControl.Controls.Count - 1
        End If
        ' A zero width or height, as when the container is minimised, skips all work. This avoids
        ' zero scale factors and zero-size fonts.
        If ((mControl.Width > 0) And (mControl.Height > 0)) Then
            If Not (mSize.IsEmpty) Then
                ' For example, if the container was 400x300 at construction and is now 800x600,
                ' both factors are 2. A child recorded at (10,20) with size 50x30 is then set to
                ' (20,40) with size 100x60.
                Dim xfactor As Double = mControl.Width / mSize.Width
                Dim yfactor As Double = mControl.Height / mSize.Height
                For idx As Integer = 0 To lastCnt
                    Dim lControl As Control = mControl.Controls(idx)
                    pleft.X = CInt(locs(idx).X * xfactor)
                    width = CInt(widths(idx) * xfactor)
                    pleft.Y = CInt(locs(idx).Y * yfactor)
                    height = CInt(heights(idx) * yfactor)
                    lControl.SetBounds(pleft.X, pleft.Y, width, height)
                    ' Font size follows the smaller side of the container. At 800x600 that side is
                    ' 600, so lblDay gets 30pt, lblYear and lblMonth get 24pt, and other controls
                    ' get 12pt. frmAttributes instead uses its own new height divided by 40. Only
                    ' the recorded font name is reused, and the style is always Bold.
                    If mControl.Height <= mControl.Width Then
                        size = mControl.Height
                    Else
                        size = mControl.Width
                    End If

                    If lControl.Name.StartsWith("lblDay") Then
                        newFont = New Font([font](idx).Name, CSng(size / 20), FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                    ElseIf lControl.Name.StartsWith("lblYear") Or lControl.Name.StartsWith("lblMonth") Then
                        newFont = New Font([font](idx).Name, CSng(size / 25), FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                    ElseIf lControl.Name.StartsWith("frmAttributes") Then
                        newFont = New Font([font](idx).Name, CSng(lControl.Height / 40), FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                    Else
                        newFont = New Font([font](idx).Name, CSng(size / 50), FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                    End If
                    ' Only a different font is set. Mono invalidates a control on every Font set,
                    ' and a month paints this layout from OnPaint, which its transparent day
                    ' headers call back while painting, so an equal font set again repaints forever.
                    If Not lControl.Font.Equals(newFont) Then
                        lControl.Font = newFont
                    End If

                Next
            End If
        End If
    End Sub
End Class

''' <summary>
''' Holds the state of one calendar day. Index and Day start at 0, and Color starts as the empty
''' colour until it is set.
''' </summary>
Public Class DayClass
    Private mIndex As Integer
    Private mDay As Integer
    Private mColor As Color
    Private mDayType As Integer
    Private mDayAttribute As String
    Private mSelected As Boolean
    Private mChanged As Boolean

    Public Sub New()
        MyBase.New()
        mSelected = False
        mChanged = False
        mDayType = 0
        mDayAttribute = String.Empty
    End Sub

    Public Sub New(ByVal Day As Integer)
        MyBase.New()
        mSelected = False
        mChanged = False
        ' Goes through the property rather than the field, so a negative argument is ignored and
        ' Day stays 0.
        Me.Day = Day
        mDayType = 0
        mDayAttribute = String.Empty
    End Sub

    Public Property Index() As Integer
        Get
            Return mIndex
        End Get
        Set(ByVal value As Integer)
            ' A negative value is dropped without an exception, and the previous value is kept.
            ' Day and DayType follow the same rule.
            If value > -1 Then
                mIndex = value
            End If
        End Set
    End Property

    Public Property Day() As Integer
        Get
            Return mDay
        End Get
        Set(ByVal value As Integer)
            If value > -1 Then
                mDay = value
            End If
        End Set
    End Property

    Public Property Color() As Color
        Get
            Return mColor
        End Get
        Set(ByVal value As Color)
            mColor = value
        End Set
    End Property

    Public Property DayType() As Integer
        Get
            Return mDayType
        End Get
        Set(ByVal value As Integer)
            If value > -1 Then
                mDayType = value
            End If
        End Set
    End Property

    Public Property DayAttribute() As String
        Get
            Return mDayAttribute
        End Get
        Set(ByVal value As String)
            ' There is no null check here, so Nothing can replace the String.Empty default.
            mDayAttribute = value
        End Set
    End Property

    Public Property Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal value As Boolean)
            mSelected = value
        End Set
    End Property

    ''' <summary>
    ''' Changed is never set by the other setters, so callers must set it themselves after editing a
    ''' day.
    ''' </summary>
    Public Property Changed() As Boolean
        Get
            Return mChanged
        End Get
        Set(ByVal value As Boolean)
            mChanged = value
        End Set
    End Property

End Class
