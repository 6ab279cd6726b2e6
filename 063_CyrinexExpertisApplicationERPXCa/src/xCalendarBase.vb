' Hosts a grid of Month child controls that shows a run of consecutive months. It reads each
' month's day types and attributes from a working copy of a DataTable and writes the user's edits
' back into that copy. Data enters through dsCalendar or RefreshCalendar, which fill
' m_dtCalModificaciones through CopyMonths; ReadData then filters that copy month by month and
' hands each Month a MonthClass. Shift/Control clicks and drags are forwarded to the months as
' selections, and menus or drops apply a day type or attribute through SetDay, SetAttribute or
' ClearCalendar, each ending in SaveCalendarChanges and CalendarChanged. The arrows and view menus
' change m_FirstMonth, m_MonthYear or m_MonthCountView, raise CalendarNavigated and reload the
' months. Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.Drawing.Design
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.UI.CommandBars
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

''' <summary>
''' Shared state: usrMonth holds the live Month controls, m_dtCalModificaciones the working rows,
''' and m_FirstMonth, m_MonthYear and m_MonthCountView decide which months are shown; most members
''' index usrMonth without a Nothing check, relying on the constructor's LoadMonths call to have
''' allocated it.
''' </summary>
Public Class xCalendarBase

#Region " Constantes "
    ''' <summary>
    ''' Left and top offset of the first month in every layout; ResizeCalendar places every other
    ''' month relative to it and pins the previous arrow at x = c_ctlMonthX, so the grid starts 30
    ''' pixels down.
    ''' </summary>
    Private Const c_ctlMonthX As Integer = 10
    Private Const c_ctlMonthY As Integer = 30
    Private Const c_ctlMonthWidth As Integer = 240
    Private Const c_ctlMonthHeight As Integer = 200
#End Region

#Region " Inicializar "

    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        ' User painting with double buffering makes the control draw its own surface into an
        ' off-screen buffer before showing it.
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        ' Must follow InitializeComponent because it sets the menu commands and arrow images that
        ' the designer code creates.
        Inicializar()
    End Sub

    Private Sub Inicializar()
        ' Starts with an empty click list; usrMonth_DaySelected collects Shift/Control clicks in
        ' it.
        m_ClickDays = InitializeRecordset()

        Me.mnuSoloLibres.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.mnuTodos.Checked = Janus.Windows.UI.InheritableBoolean.True

        Me.mnuBloqueaBloque.Enabled = Janus.Windows.UI.InheritableBoolean.True

        Me.mnuAttributes.Text = ExpertisApp.Traslate(m_strAttributes)
        Me.mnuLimpiarAttributes.Text = ExpertisApp.Traslate(m_strAttributes)

        ' The FirstMonth setter stores Value - 1, so m_FirstMonth ends up as the zero-based
        ' current month, replacing the Today.Month + 1 field initializer; in March, FirstMonth = 3
        ' leaves m_FirstMonth = 2. With ParentDesingMode still False neither setter loads months,
        ' so LoadMonths below builds them once with the default count of four.
        Me.MonthYear = System.DateTime.Today.Year
        Me.FirstMonth = System.DateTime.Today.Month
        Me.LoadMonths()

        Dim bmpGoNext As Bitmap
        Dim bmpGoPrevious As Bitmap

        ' Both arrow icons are scaled to 16x16, the size ResizeCalendar keeps for them in every
        ' layout.
        bmpGoNext = New System.Drawing.Bitmap(Cyrinex.Expertis.Engine.UI.Resources.GoNextIcon.ToBitmap, 16, 16)
        bmpGoPrevious = New System.Drawing.Bitmap(Cyrinex.Expertis.Engine.UI.Resources.GoPreviousIcon.ToBitmap, 16, 16)
        Me.imgGoNext.Image = bmpGoNext
        Me.imgGoPrevious.Image = bmpGoPrevious

        ' Default column names read by ReadData, SaveCalendarChanges, CopyMonths and
        ' CreateMonthFilter; they must match the table assigned later. No key column name is set
        ' here, so key handling stays off until KeyFieldName is given.
        Me.DateFieldName = "Fecha"
        Me.DayTypeFieldName = "TipoDia"
        Me.AttributeTypeFieldName = "IDTipoTurno"

    End Sub
#End Region

#Region " Variables globales "
    ''' <summary>
    ''' Colors handed to each new Month in LoadMonths; the matching properties push later changes
    ''' into the existing months.
    ''' </summary>
    Private m_DayColor As Color = Color.White
    Private m_DaySelectedColor As Color = Color.Gold
    Private m_NormalAttributeColor As Color = Color.White
    Private m_BorderColor As Color = Color.FromArgb(125, 159, 190)
    Private m_DayForeColor As Color = Color.FromArgb(0, 0, 128)
    Private m_HeaderForeColor As Color = Color.FromArgb(128, 0, 0)
    ''' <summary>
    ''' Pending clicks as (MonthIndex, DayIndex) rows; it never holds more than one row between
    ''' clicks because the table is replaced as soon as a second row arrives.
    ''' </summary>
    Private m_ClickDays As DataTable
    ''' <summary>
    ''' Anchor cell of the current drag and the highest and lowest cell reached;
    ''' usrMonth_StartDraging resets all three to the pressed cell.
    ''' </summary>
    Private m_intFirstDayDrag As Short
    Private m_intMaxDayDrag As Short
    Private m_intMinDayDrag As Short
    ''' <summary>
    ''' Chooses the arrow step: nmOneMode moves one month, nmBlockMode moves by m_MonthCountView.
    ''' </summary>
    Private m_intNavigationMode As General.enNavigationMode
    ''' <summary>
    ''' Passed with every range to PaintSelectdDays; the mnuSoloLibres and mnuTodos commands switch
    ''' it.
    ''' </summary>
    Private m_intSelectionMode As General.enSelectionMode = General.enSelectionMode.smAllDay
    ''' <summary>
    ''' Gate for both navigation arrows and the value copied into each Month.Activate.
    ''' </summary>
    Private m_Activate As Boolean = False
    Private m_strAttributes As String = ExpertisApp.Traslate("Turnos")
    Private m_MonthYear As Short = DateTime.Today.Year
    ''' <summary>
    ''' Zero-based (0 = January) month of the first visible month; the public FirstMonth property
    ''' adds and subtracts 1 around it.
    ''' </summary>
    Private m_FirstMonth As Short = DateTime.Today.Month + 1
    Private m_Enabled As Boolean = False
    ''' <summary>
    ''' Number of Month controls; ResizeCalendar has layouts only for 1, 4, 6 and 12.
    ''' </summary>
    Private m_MonthCountView As Int16 = 4
    Private m_ParentDesignMode As Boolean = False
    ''' <summary>
    ''' Column names of the key, date, day type and attribute fields; m_strID is the key value read
    ''' from the parent form's current row.
    ''' </summary>
    Private m_strIDName As String
    Private m_strFechaName As String
    Private m_strTipoDiaName As String
    Private m_strIDAttributesTypeName As String
    Private m_strID As String
    ''' <summary>
    ''' m_dtCalendar is the table last supplied by the host, while m_dtCalModificaciones holds
    ''' imported copies of its rows that ReadData reads and SaveCalendarChanges writes, so edits do
    ''' not change m_dtCalendar's own rows.
    ''' </summary>
    Private m_dtCalendar As DataTable
    Private m_Attributes As AttributesClass
    Private m_dtCalModificaciones As DataTable
    Private m_ShowPopUpSpecial As Boolean = False
    Private m_UseSpecialTool As Boolean = False
    Private m_PaintDayAsAttribute As Boolean = False

    ''' <summary>
    ''' One command per attribute plus a final remove entry, rebuilt by AddTurnsToMenu.
    ''' </summary>
    Private mnuTypeAttribute() As Janus.Windows.UI.CommandBars.UICommand
#End Region

#Region " Métodos de Calendario "
    '************Método *************
    '*
    Private Sub InitUserMonth()
        ' Removes and disposes the current months before reallocating, the same teardown
        ' LoadMonths does when blnMantener is False; ReDim without Preserve leaves every slot
        ' Nothing until LoadMonths fills it.
        If Not usrMonth Is Nothing Then
            For idx As Integer = 0 To usrMonth.Length - 1
                Me.Controls.Remove(usrMonth(idx))
                usrMonth(idx).Dispose()
            Next
        End If
        ReDim usrMonth(m_MonthCountView - 1)
    End Sub

    ''' <summary>
    ''' Months in display order; slot i holds the Month whose Index is i, which is how handlers turn
    ''' a Sender's Index into the usrMonth(i) that AddSelectionDays draws on.
    ''' </summary>
    Private usrMonth() As Month

#End Region


#Region " Métodos privados "

    '************Método *************
    '*
    Private Sub LoadMonths(Optional ByVal blnMantener As Boolean = False)
        'Crea dinámicamente los controles de tiempo
        Try
            ' blnMantener = True reuses the existing controls and only refreshes their month, year
            ' and flags; False disposes them and builds m_MonthCountView new ones. Reuse assumes
            ' the count is unchanged, so every caller that changes the count passes False.
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim intF, intY As Short
            Dim intIndex As Short
            Dim i As Integer

            'Creo y dimensiono la matriz de controles
            If Not blnMantener Then

                If Not usrMonth Is Nothing Then

                    For i = 0 To usrMonth.Length - 1
                        Me.Controls.Remove(usrMonth(i))
                        usrMonth(i).Dispose()
                    Next
                End If
                ReDim usrMonth(m_MonthCountView - 1)
            End If
            ' intF walks zero-based month numbers and intY the year. Example: m_FirstMonth = 10
            ' (November) with four months gives November and December of m_MonthYear, then intF
            ' reaches 12, resets to 0, and January and February get m_MonthYear + 1. With at most
            ' 12 months the year can roll over only once.
            intF = m_FirstMonth
            'intY se inicializa al primer año que se consulta
            intY = m_MonthYear

            For intIndex = 0 To m_MonthCountView - 1
                Dim usrMonthTemp As Month
                If Not blnMantener Then
                    usrMonthTemp = New Month()
                    With usrMonthTemp
                        ' Each new month starts with the control's current colors.
                        .Name = "usrMonth" & intIndex
                        .DayColor = Me.m_DayColor
                        .NormalAttributeColor = Me.m_NormalAttributeColor
                        .SelectedDayColor = Me.m_DaySelectedColor
                        .DayBorderColor = Me.m_BorderColor
                        .DayTextForeColor = Me.m_DayForeColor
                        .MonthHeaderTextForeColor = Me.m_HeaderForeColor

                        ' Handlers are attached only to newly created months, so a reused month is
                        ' never subscribed twice.
                        AddHandler .DayDragOver, AddressOf usrMonth_DayDragOver
                        AddHandler .DaySelected, AddressOf usrMonth_DaySelected
                        AddHandler .DragDrop, AddressOf usrMonth_DragDrop
                        AddHandler .PopUpMenu, AddressOf usrMonth_PopUpMenu
                        AddHandler .SimpleClick, AddressOf usrMonth_SimpleClick
                        AddHandler .StartDraging, AddressOf usrMonth_StartDraging
                    End With
                Else
                    usrMonthTemp = usrMonth(intIndex)
                End If

                ' Month.MonthNum 0 = Enero, 11=Diciembre
                If intF > 11 Then
                    intF = 0
                    intY = m_MonthYear + 1
                End If

                With usrMonthTemp
                    ' Index links the Month back to its usrMonth slot; selection handlers pass it
                    ' to AddSelectionDays.
                    .Index = intIndex
                    .MonthNum = intF
                    .MonthYear = intY
                    .Activate = Me.m_Activate
                    .AllowDrop = True
                    .UseSpecialToolTip = m_UseSpecialTool
                    .PaintDayAsAttribute = m_PaintDayAsAttribute
                End With
                PaintMonth(usrMonthTemp)
                ' Equivalent to usrMonth(intIndex) = usrMonthTemp; the month is then added to
                ' Controls on both paths.
                usrMonth.SetValue(usrMonthTemp, intIndex)
                'Añadimos el control usrMonth al vector de los demás
                'controles del formulario mediante el método add:
                Me.Controls.Add(usrMonthTemp)
                intF += 1

            Next
            ' The layout is recomputed on every load, so a changed count gets its grid
            ' immediately.
            ResizeCalendar()

        Catch ex As Exception
            ' Callers receive a plain Exception carrying only the original message.
            Throw New Exception(ex.Message)
        Finally
            ' The wait cursor is restored whether loading succeeded or failed.
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    '************Método *************
    '*
    Private Sub ReadData()
        ' Does nothing until a calendar table is assigned; it then expects m_dtCalModificaciones
        ' to exist, which dsCalendar and RefreshCalendar ensure through CopyMonths.
        If Not m_dtCalendar Is Nothing Then
            For i As Integer = 0 To usrMonth.Length - 1
                Dim objFilter As New Filter
                Dim dtFechaIni, dtFechaFin As Date
                Dim objMonthClass As MonthClass

                ' MonthNum is zero-based, hence + 1. The last day is the first plus one month
                ' minus one day, so February of a leap year runs from the 1st to the 29th.
                dtFechaIni = New Date(usrMonth(i).MonthYear, usrMonth(i).MonthNum + 1, 1)
                dtFechaFin = New Date(usrMonth(i).MonthYear, usrMonth(i).MonthNum + 1, dtFechaIni.AddMonths(1).AddDays(-1).Day)

                objFilter.Add(New DateFilterItem(m_strFechaName, FilterOperator.MoreThanOrEqual, dtFechaIni))
                objFilter.Add(New DateFilterItem(m_strFechaName, FilterOperator.LessThanOrEqual, dtFechaFin))
                ' Reads the working copy rather than m_dtCalendar, so edits saved by
                ' SaveCalendarChanges reappear after navigation; the DefaultView RowFilter is
                ' overwritten for each month and left at the last month's range.
                Dim objView As DataView = m_dtCalModificaciones.DefaultView

                objView.RowFilter = objFilter.Compose(New AdoFilterComposer)

                If objView.Count > 0 Then
                    objMonthClass = New MonthClass
                    Dim intJ As Integer
                    Dim objDayClass As DayClass

                    For intJ = 0 To objView.Count - 1
                        objDayClass = New DayClass
                        objDayClass.Day = CDate(objView(intJ)(m_strFechaName)).Day
                        objDayClass.DayType = objView(intJ)(m_strTipoDiaName)
                        ' A null attribute leaves DayAttribute as the new DayClass has it.
                        If Not objView(intJ)(m_strIDAttributesTypeName) Is DBNull.Value Then _
                            objDayClass.DayAttribute = CStr(objView(intJ)(m_strIDAttributesTypeName))
                        objMonthClass.Add(objDayClass)
                    Next
                End If
                ' Months that have no attribute list yet get m_Attributes before their days are
                ' loaded.
                If usrMonth(i).Attributes Is Nothing Then
                    usrMonth(i).RecalcularAttributes(m_Attributes)
                End If

                ' Receives Nothing when no rows fall inside the month.
                usrMonth(i).ReadData(objMonthClass)

                ' Needed because a VB local declared inside a loop without an initializer keeps
                ' its value between iterations; without this reset a month with no rows would be
                ' handed the previous month's days.
                objMonthClass = Nothing

            Next
        End If
    End Sub

    '************Método *************
    '*
    Private Function InitializeRecordset() As DataTable
        ' Empty click list with the two integer columns usrMonth_DaySelected fills; replacing the
        ' whole table is how pending clicks are discarded.
        Dim dtTempCommand As New DataTable
        dtTempCommand.Columns.Add("MonthIndex", GetType(Integer))
        dtTempCommand.Columns.Add("DayIndex", GetType(Integer))
        Return dtTempCommand
    End Function

    '************Método *************
    '*
    Private Sub PaintMonth(ByVal objMonth As Month)
        objMonth.Pintar()
        objMonth.Pintar()
    End Sub

    '************Método *************
    '*
    Private Sub AddSelectionDays(ByVal intMonth As Short, ByVal intFirstDay As Short, ByVal intSecondDay As Short, _
                Optional ByVal intVerticalSelectionWeekDay As Short = -1, _
                Optional ByVal intMaxDayDrag As Short = -1)
        ' Forwards one range to one Month: intMonth is the usrMonth index, the two day values are
        ' grid cells, intVerticalSelectionWeekDay is a weekday column or -1, intMaxDayDrag is the
        ' drag extreme or -1, and the current m_intSelectionMode is passed every time.
        usrMonth(intMonth).PaintSelectdDays(intFirstDay, intSecondDay, intVerticalSelectionWeekDay, _
                                                                    False, intMaxDayDrag, m_intSelectionMode)
    End Sub

    '************Método *************
    '*
    Private Function IsVerticalSelection(ByVal intFirstIndexDay As Short, ByVal intSecondIndexDay As Short, _
                                            ByVal Shift As System.Windows.Forms.Keys) As Short
        Dim intFirstWeekDay, intSecondWeekDay As Short

        ' Day indexes are cells of a seven-column grid, so index Mod 7 is the column, and only
        ' Control pressed alone (Control+Shift fails the equality) can give a vertical selection.
        ' Example: cells 3 and 17 are both column 3, so 3 is returned; cells 3 and 18 return -1,
        ' an ordinary range.
        If Shift = System.Windows.Forms.Keys.Control Then
            intFirstWeekDay = intFirstIndexDay Mod 7
            intSecondWeekDay = intSecondIndexDay Mod 7
            If intFirstWeekDay = intSecondWeekDay Then
                Return intFirstWeekDay
            End If
        End If
        Return -1
    End Function

    '************Método *************
    '*
    Private Sub AddTurnsToMenu()
        ' Without an attribute list the menu is left as it is.
        If Not m_Attributes Is Nothing Then

            ' The expected size is one command per attribute plus the remove entry, so the menu is
            ' rebuilt only when the count differs, such as after dsAttributes supplies a list of
            ' another size.
            If mnuAttributes.Commands.Count <> m_Attributes.Count + 1 Then

                Me.mnuAttributes.Commands.Clear()
                Dim intIndex As Int16 = 0
                Dim objDays As AttributeClass

                ' VB array bounds are inclusive, so this allocates Count + 1 slots: 0 to Count - 1
                ' for the attributes and the last for the remove entry.
                Me.mnuTypeAttribute = New Janus.Windows.UI.CommandBars.UICommand(m_Attributes.Count) {}

                ' With no attributes the menu stays empty after Clear, and since 0 commands never
                ' equals 0 + 1 the clear repeats on each call.
                If m_Attributes.Count <> 0 Then

                    For Each objDays In m_Attributes
                        Dim Item As New MymnuTypeAttributeItem
                        Item.Attribute = objDays
                        AddHandler Item.Click, AddressOf mnuTypeAttribute_Click
                        Me.mnuTypeAttribute.SetValue(Item, intIndex)
                        intIndex += 1
                    Next

                    Dim Item1 As New MymnuTypeAttributeItem
                    ' The remove entry carries an empty ID and the normal attribute color,
                    ' labelled with the translated word for remove plus the attributes label;
                    ' clicking it sends those values through SetAttribute like any other
                    ' attribute.
                    Item1.Attribute = New AttributeClass("", ExpertisApp.Traslate("Quitar") & " " & ExpertisApp.Traslate(m_strAttributes), m_NormalAttributeColor)
                    Item1.Visible = True
                    AddHandler Item1.Click, AddressOf mnuTypeAttribute_Click
                    Me.mnuTypeAttribute.SetValue(Item1, intIndex)
                    Me.mnuAttributes.Commands.AddRange(Me.mnuTypeAttribute)
                End If
            End If
        End If
    End Sub

    '************Método *************
    '*
    Private Sub LoadTranslations()
        ' Translates the designer texts in place; it runs from the Load handler, after
        ' InitializeComponent has set them.
        Me.mnuAttributes.Text = ExpertisApp.Traslate(Me.mnuAttributes.Text)
        Me.mnuBloqueaBloque.Text = ExpertisApp.Traslate(Me.mnuBloqueaBloque.Text)
        Me.mnuCuatroMeses.Text = ExpertisApp.Traslate(Me.mnuCuatroMeses.Text)
        Me.mnuDiaFestivo.Text = ExpertisApp.Traslate(Me.mnuDiaFestivo.Text)
        Me.mnuDiaNormal.Text = ExpertisApp.Traslate(Me.mnuDiaNormal.Text)
        Me.mnuDias.Text = ExpertisApp.Traslate(Me.mnuDias.Text)
        Me.mnuDiaVacacion.Text = ExpertisApp.Traslate(Me.mnuDiaVacacion.Text)
        Me.mnuDoceMeses.Text = ExpertisApp.Traslate(Me.mnuDoceMeses.Text)
        Me.mnuLimpiar.Text = ExpertisApp.Traslate(Me.mnuLimpiar.Text)
        Me.mnuLimpiarAttributes.Text = ExpertisApp.Traslate(Me.mnuLimpiarAttributes.Text)
        Me.mnuLimpiarDias.Text = ExpertisApp.Traslate(Me.mnuLimpiarDias.Text)
        Me.mnuLimpiarTodo.Text = ExpertisApp.Traslate(Me.mnuLimpiarTodo.Text)
        Me.mnuMesaMes.Text = ExpertisApp.Traslate(Me.mnuMesaMes.Text)
        Me.mnuModoNavegacion.Text = ExpertisApp.Traslate(Me.mnuModoNavegacion.Text)
        Me.mnuQuitarDías.Text = ExpertisApp.Traslate(Me.mnuQuitarDías.Text)
        Me.mnuQuitarSeleccion.Text = ExpertisApp.Traslate(Me.mnuQuitarSeleccion.Text)
        Me.mnuSeisMeses.Text = ExpertisApp.Traslate(Me.mnuSeisMeses.Text)
        Me.mnuSeleccionMultiple.Text = ExpertisApp.Traslate(Me.mnuSeleccionMultiple.Text)
        Me.mnuSoloLibres.Text = ExpertisApp.Traslate(Me.mnuSoloLibres.Text)
        Me.mnuTodos.Text = ExpertisApp.Traslate(Me.mnuTodos.Text)
        Me.mnuUnMes.Text = ExpertisApp.Traslate(Me.mnuUnMes.Text)
        Me.mnuVer.Text = ExpertisApp.Traslate(Me.mnuVer.Text)

    End Sub

    '************Método *************
    '*
    Private Sub ResizeCalendar()
        Dim intSecondWidth As Integer
        Dim intFirstWidth As Integer

        ' Months share 97% of the control width; the Double product is rounded on assignment to
        ' Integer, so a width of 500 gives intAncho = 485.
        intSecondWidth = Me.Width * 0.97
        intFirstWidth = Me.Width * 0.2
        Dim intAncho As Integer = intSecondWidth

        'se mantiene el tamaño de las flechas de siguiente y atrás
        Me.imgGoPrevious.SetBounds(c_ctlMonthX, Me.imgGoPrevious.Top, 16, 16)

        If Not usrMonth Is Nothing AndAlso usrMonth.Length > 0 Then
            ' Switches on count - 1: one month fills the area, four form a 2x2 grid, six a 3x2
            ' grid and twelve a 3x4 grid, each cell being intAncho over the columns wide and
            ' (Height - 20) over the rows high, placed right of or below its neighbour. Any other
            ' count matches no case and the months are not positioned here.
            Select Case m_MonthCountView - 1
                Case 0  '1 mes
                    usrMonth(0).SetBounds(c_ctlMonthX, c_ctlMonthY, intAncho, Me.Height - 20)

                    ' In every layout imgGoNext is right-aligned with the right edge of the last
                    ' month in the top row.
                    Me.imgGoNext.SetBounds(usrMonth(0).Left + usrMonth(0).Width - imgGoNext.Width, Me.imgGoPrevious.Top, 16, 16)
                Case 3
                    '4 meses
                    ' Primera fila
                    usrMonth(0).SetBounds(c_ctlMonthX, c_ctlMonthY, CInt(intAncho / 2), CInt((Me.Height - 20) / 2))
                    usrMonth(1).SetBounds(usrMonth(0).Width + usrMonth(0).Left, usrMonth(0).Top, CInt(intAncho / 2), CInt((Me.Height - 20) / 2))
                    ' Segunda fila
                    usrMonth(2).SetBounds(usrMonth(0).Left, usrMonth(0).Height + usrMonth(0).Top, CInt(intAncho / 2), CInt((Me.Height - 20) / 2))
                    usrMonth(3).SetBounds(usrMonth(2).Width + usrMonth(2).Left, usrMonth(0).Height + usrMonth(0).Top, CInt(intAncho / 2), CInt((Me.Height - 20) / 2))

                    ' Example: width 500, height 420 gives cells CInt(242.5) = 242 wide (CInt
                    ' rounds halves to even) and 200 high, months at x 10 and 252, y 30 and 230,
                    ' and the next arrow at 252 + 242 - 16 = 478.
                    Me.imgGoNext.SetBounds(usrMonth(1).Left + usrMonth(1).Width - imgGoNext.Width, Me.imgGoPrevious.Top, 16, 16)
                Case 5
                    '6 meses
                    ' Primera fila
                    usrMonth(0).SetBounds(c_ctlMonthX, c_ctlMonthY, CInt(intAncho / 3), CInt((Me.Height - 20) / 2))
                    usrMonth(1).SetBounds(usrMonth(0).Width + usrMonth(0).Left, usrMonth(0).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 2))
                    usrMonth(2).SetBounds(usrMonth(1).Width + usrMonth(1).Left, usrMonth(0).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 2))
                    ' Segunda fila
                    usrMonth(3).SetBounds(usrMonth(0).Left, usrMonth(0).Height + usrMonth(0).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 2))
                    usrMonth(4).SetBounds(usrMonth(3).Width + usrMonth(3).Left, usrMonth(0).Height + usrMonth(0).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 2))
                    usrMonth(5).SetBounds(usrMonth(4).Width + usrMonth(4).Left, usrMonth(0).Height + usrMonth(0).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 2))

                    Me.imgGoNext.SetBounds(usrMonth(2).Left + usrMonth(2).Width - imgGoNext.Width, Me.imgGoPrevious.Top, 16, 16)

                Case 11
                    '12 meses
                    ' Primera fila
                    usrMonth(0).SetBounds(c_ctlMonthX, c_ctlMonthY, CInt(intAncho / 3), CInt((Me.Height - 20) / 4))
                    usrMonth(1).SetBounds(usrMonth(0).Width + usrMonth(0).Left, usrMonth(0).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 4))
                    usrMonth(2).SetBounds(usrMonth(1).Width + usrMonth(1).Left, usrMonth(0).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 4))
                    ' Segunda fila
                    usrMonth(3).SetBounds(usrMonth(0).Left, usrMonth(0).Height + usrMonth(0).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 4))
                    usrMonth(4).SetBounds(usrMonth(3).Width + usrMonth(3).Left, usrMonth(0).Height + usrMonth(0).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 4))
                    usrMonth(5).SetBounds(usrMonth(4).Width + usrMonth(4).Left, usrMonth(0).Height + usrMonth(0).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 4))
                    'tercera fila
                    usrMonth(6).SetBounds(usrMonth(0).Left, usrMonth(3).Height + usrMonth(3).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 4))
                    usrMonth(7).SetBounds(usrMonth(6).Width + usrMonth(6).Left, usrMonth(3).Height + usrMonth(3).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 4))
                    usrMonth(8).SetBounds(usrMonth(7).Width + usrMonth(7).Left, usrMonth(3).Height + usrMonth(3).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 4))
                    'cuarta fila
                    usrMonth(9).SetBounds(usrMonth(0).Left, usrMonth(6).Height + usrMonth(6).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 4))
                    usrMonth(10).SetBounds(usrMonth(9).Width + usrMonth(9).Left, usrMonth(6).Height + usrMonth(6).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 4))
                    usrMonth(11).SetBounds(usrMonth(10).Width + usrMonth(10).Left, usrMonth(6).Height + usrMonth(6).Top, CInt(intAncho / 3), CInt((Me.Height - 20) / 4))
                    Me.imgGoNext.SetBounds(usrMonth(2).Left + usrMonth(2).Width - imgGoNext.Width, Me.imgGoPrevious.Top, 16, 16)
            End Select



            ' Months are shown only once every bound is set.
            For intIndex As Int32 = 0 To m_MonthCountView - 1
                usrMonth(intIndex).Visible = True
            Next
        End If

    End Sub

    ''' <summary>
    ''' Copies every day a Month reports as Changed into m_dtCalModificaciones: the row with that
    ''' date, and that key value when a key column is set, is updated, otherwise a new row is added.
    ''' Updated rows become Modified and new rows Added, the two states ModifiedCalendar and
    ''' CopyMonths treat as pending edits.
    ''' </summary>
    Private Sub SaveCalendarChanges()
        Dim objMonth As MonthClass
        Dim objDay As DayClass
        For idx As Integer = 0 To usrMonth.Length - 1
            objMonth = usrMonth(idx).ReturnData()
            For Each objDay In objMonth.Days

                If objDay.Changed Then
                    ' Rebuilds the date from the month's year, its zero-based MonthNum + 1 and the
                    ' day number.
                    Dim dFecha As New Date(usrMonth(idx).MonthYear, usrMonth(idx).MonthNum + 1, objDay.Day)
                    Dim objFilt As New Filter
                    Dim objRows() As DataRow
                    Dim objRow As DataRow

                    objFilt.Add(New DateFilterItem(m_strFechaName, dFecha))
                    ' And evaluates both sides; VB compares Nothing as equal to an empty string,
                    ' so the test is true only for a non-empty key name and does not throw on
                    ' Nothing.
                    If Not m_strIDName Is Nothing And m_strIDName <> String.Empty Then
                        objFilt.Add(New StringFilterItem((Me.m_strIDName), m_strID))
                    End If
                    objRows = m_dtCalModificaciones.Select(objFilt.Compose(New AdoFilterComposer))
                    ' Only the first matching row is updated; further rows with the same date and
                    ' key are left unchanged.
                    If objRows.Length > 0 Then
                        objRows(0).Item(m_strTipoDiaName) = objDay.DayType
                        objRows(0).Item(m_strIDAttributesTypeName) = objDay.DayAttribute
                    Else
                        objRow = m_dtCalModificaciones.NewRow()
                        objRow(m_strFechaName) = dFecha
                        objRow(m_strTipoDiaName) = objDay.DayType
                        objRow(m_strIDAttributesTypeName) = objDay.DayAttribute
                        If Not m_strIDName Is Nothing And m_strIDName <> String.Empty Then
                            objRow(Me.m_strIDName) = m_strID
                        End If
                        m_dtCalModificaciones.Rows.Add(objRow)
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Applies the attribute to every month, saves the changed days, then notifies the host; SetDay
    ''' and ClearCalendar follow the same order, so CalendarChanged is raised only after the working
    ''' table is up to date.
    ''' </summary>
    Private Sub SetAttribute(ByVal strIdAttribute As String, ByVal ColorAttribute As Color)
        Dim i As Integer
        For i = 0 To usrMonth.Length - 1
            usrMonth(i).SetAttribute(strIdAttribute, ColorAttribute)
        Next
        SaveCalendarChanges()
        RaiseEvent CalendarChanged(Me, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' The callers here pass 0, 1 or 2 together with the Laborable, Festivo or Vacación color of
    ''' General.DayColors.
    ''' </summary>
    Private Sub SetDay(ByVal intDayType As Int32, ByVal ColorDay As Color)
        For i As Integer = 0 To usrMonth.Length - 1
            usrMonth(i).SetDay(intDayType, ColorDay)
        Next
        SaveCalendarChanges()
        RaiseEvent CalendarChanged(Me, New System.EventArgs)
    End Sub


    Private Sub ClearCalendar(ByVal intClearCalendar As General.enClearCalendar)
        For i As Integer = 0 To usrMonth.Length - 1
            usrMonth(i).ClearCalendar(intClearCalendar)
        Next
        SaveCalendarChanges()
        RaiseEvent CalendarChanged(Me, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Clears only the highlight in each month; nothing is saved and no event is raised.
    ''' </summary>
    Private Sub ClearSelection()
        For i As Integer = 0 To usrMonth.Length - 1
            usrMonth(i).ClearSelection()
        Next
    End Sub
    '************Método *************
    '*
    Private Sub CancelChanges()
        ' Clears days and attributes on screen without SaveCalendarChanges, so the working table
        ' is untouched; RefreshCalendar uses it before reloading.
        For i As Integer = 0 To usrMonth.Length - 1
            usrMonth(i).ClearCalendar(General.enClearCalendar.ccAll)
        Next
    End Sub
    '************Método *************
    '*
    Private Sub CopyMonths(ByVal dtSource As DataTable)
        ' Ahora el data no sé, en el calendario hay dos fechas, y es 
        ' necesario pasar en campo. Lo reescribo

        If m_dtCalModificaciones Is Nothing Then
            ' First load copies the schema and every row. ImportRow keeps each row's RowState, so
            ' rows the source already marks Added or Modified count as pending in the copy too.
            m_dtCalModificaciones = dtSource.Clone
            For Each dr As DataRow In dtSource.Rows
                m_dtCalModificaciones.ImportRow(dr)
            Next
        Else
            ' On later loads pending edits survive. aModifDr grows by one slot per pending row, so
            ' its last slot is always Nothing, which the null check below skips.
            Dim aModifDr(0) As DataRow
            For Each dr As DataRow In m_dtCalModificaciones.Rows
                If dr.RowState = DataRowState.Added Or dr.RowState = DataRowState.Modified Then
                    aModifDr(aModifDr.Length - 1) = dr
                    ReDim Preserve aModifDr(aModifDr.Length + 1 - 1)
                End If
            Next
            ' The copy is rebuilt from the source schema with the pending rows first; each source
            ' row is then imported only if no row with its date exists yet, so a pending edit wins
            ' over fresh data for that date. Example: an edited row for one date plus source rows
            ' for that date and the next leaves the edited row and the source row for the next
            ' date.
            m_dtCalModificaciones = dtSource.Clone
            For Each dr As DataRow In aModifDr
                If Not dr Is Nothing Then
                    m_dtCalModificaciones.ImportRow(dr)
                End If
            Next
            Dim dRowFechas As Date
            For Each DrFechas As DataRow In dtSource.Rows
                dRowFechas = CDate(DrFechas.Item(m_strFechaName))

                Dim objFilterFechas As New Filter
                objFilterFechas.Add(New DateFilterItem(m_strFechaName, FilterOperator.Equal, dRowFechas))
                ' The match is on the date alone, so at most one source row per date is imported
                ' and the key column plays no part.
                If m_dtCalModificaciones.Select(objFilterFechas.Compose(New AdoFilterComposer)).Length = 0 Then
                    m_dtCalModificaciones.ImportRow(DrFechas)
                End If
            Next
        End If

    End Sub
#End Region

#Region " Métodos públicos "
    '**************************************************
    'Hacer público el comportamiento para
    'poder refrescar el calendario desde fuera de esté control
    '**************************************************
    Public Sub RefreshAttributes(ByVal objAttributesClass As AttributesClass)
        ' Pushes a new attribute list into every month and reloads their days; unlike dsAttributes
        ' it does not store the list in m_Attributes or rebuild the menu.
        Dim idx As Int32
        For idx = 0 To usrMonth.Length - 1
            usrMonth(idx).RecalcularAttributes(objAttributesClass)
        Next
        Me.ReadData()
    End Sub
    Public Function ModifiedCalendar() As DataTable
        Dim objModifCalendar As DataTable
        ' Returns a detached table holding only the Added or Modified rows of the working copy;
        ' deleted rows are not included, and m_dtCalModificaciones must already exist.
        objModifCalendar = m_dtCalModificaciones.Clone
        For Each dr As DataRow In m_dtCalModificaciones.Rows
            If dr.RowState = DataRowState.Added Or dr.RowState = DataRowState.Modified Then
                objModifCalendar.ImportRow(dr)
            End If
        Next
        Return objModifCalendar
    End Function

    '************Método *************
    '*
    Public Sub RefreshCalendar(ByVal dtNewTable As DataTable, _
                                Optional ByVal blnCancel As Boolean = False)
        ' Starting from an empty clone means CopyMonths finds no pending rows, so unsaved edits
        ' are dropped and each dtNewTable row whose date is not yet present is imported.
        m_dtCalModificaciones = dtNewTable.Clone
        m_dtCalendar = dtNewTable
        Me.CopyMonths(m_dtCalendar)

        ' Clears the months on screen; days are reloaded only when blnCancel is True, so with the
        ' default the months stay empty until ReadData runs again.
        Me.CancelChanges()
        If blnCancel Then
            Me.Visible = False
            Me.ReadData()
            Me.Visible = True
        End If

    End Sub

#End Region

#Region " Propiedades "
    '************Método *************
    '*
    Public ReadOnly Property LastMonth() As Short
        Get
            ' Returns the one-based number of the last visible month: m_FirstMonth + count, less
            ' 12 when that passes December. Example: m_FirstMonth = 2 (March) with six months
            ' gives 8 (August); m_FirstMonth = 9 with four gives 12 - 13 = -1, returned as 1.
            Dim intLM As Integer = 12 - (m_FirstMonth + 1 + m_MonthCountView - 1)
            If intLM < 0 Then
                Return CShort(intLM * -1)
            Else
                Return CShort(m_FirstMonth + 1 + m_MonthCountView - 1)
            End If
        End Get
    End Property

    '************Método *************
    '*
    <Browsable(False)> _
    Public Property dsCalendar() As DataTable
        Get
            Return m_dtCalendar
        End Get
        Set(ByVal Value As DataTable)
            ' Hidden while the data is merged and the months refreshed.
            Me.Visible = False
            If Not Value Is Nothing Then
                m_dtCalendar = Value
                ' TypeOf on a Nothing parent yields False, so this non-short-circuit And does not
                ' throw; the key value is read only on a SimpleMnto form with a current row and a
                ' key column name, otherwise m_strID keeps its previous value.
                If Not Me.ParentForm Is Nothing And _
                        TypeOf Me.ParentForm Is SimpleMnto Then
                    If Not Me.m_strIDName Is Nothing And m_strIDName <> String.Empty Then
                        If Not CType(ParentForm, SimpleMnto).CurrentRow Is Nothing Then
                            ' Concatenating String.Empty turns the key value into the string used
                            ' by the key filters in SaveCalendarChanges and CreateMonthFilter.
                            m_strID = CStr(CType(ParentForm, SimpleMnto).CurrentRow.Item(m_strIDName) & String.Empty)
                        End If
                    End If
                End If
                ' Merges into the existing working copy, so pending edits survive a new
                ' assignment.
                Me.CopyMonths(m_dtCalendar)
            End If
            ' Runs even when Value is Nothing: the existing months are refreshed in place and
            ' their days re-read from the working copy.
            LoadMonths(True)
            ReadData()
            Me.Visible = True
        End Set
    End Property

    <Browsable(False)> _
    Public Property dsAttributes() As AttributesClass
        Get
            Return m_Attributes
        End Get
        Set(ByVal Value As AttributesClass)
            Dim i As Integer
            ' Nothing is ignored; otherwise every month recalculates its attributes and the
            ' attribute menu is rebuilt if its size changed.
            If Not Value Is Nothing Then
                m_Attributes = Value
                For i = 0 To usrMonth.Length - 1
                    usrMonth(i).RecalcularAttributes(m_Attributes)
                Next
                AddTurnsToMenu()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Lets a host force the design-time path of the FirstMonth, MonthYear and color setters, which
    ''' reload the months only when this or DesignMode is True.
    ''' </summary>
    <Browsable(False)> _
    Public Property ParentDesingMode() As Boolean
        Get
            Return m_ParentDesignMode
        End Get
        Set(ByVal Value As Boolean)
            m_ParentDesignMode = Value
        End Set
    End Property

    '************Método *************
    '*
    <Category("Expertis-Calendar"), _
    DefaultValue(GetType(General.enMenuActionVer), "maCuatroMeses")> _
    Public Property MonthCountView() As General.enMenuActionVer
        Get
            Return CType(m_MonthCountView, General.enMenuActionVer)
        End Get
        Set(ByVal Value As General.enMenuActionVer)
            Me.Visible = False
            ' The enum's numeric value is used directly as the month count. Setting it rebuilds
            ' every month through LoadMonths but does not call ReadData, unlike the count menu
            ' commands.
            m_MonthCountView = Value
            Me.LoadMonths()
            Me.Visible = True
        End Set
    End Property

    '************Método *************
    '*
    <Category("Expertis-Calendar"), _
    DefaultValue(GetType(Short), "1"), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property FirstMonth() As Short
        Get
            ' The public value is one-based (1 = January) while m_FirstMonth is zero-based, so
            ' setting 3 stores 2.
            Return CShort(m_FirstMonth + 1)
        End Get
        Set(ByVal Value As Short)
            Me.Visible = False
            m_FirstMonth = CShort(Value - 1)
            ' Outside design mode the value is only stored and takes effect at the next LoadMonths
            ' or navigation; MonthYear below behaves the same.
            If Me.DesignMode Or ParentDesingMode Then Me.LoadMonths(True)
            Me.Visible = True
        End Set
    End Property

    '************Método *************
    '*
    <Category("Expertis-Calendar"), _
    DefaultValue(GetType(Short), "0"), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property MonthYear() As Short

        Get
            Return m_MonthYear
        End Get
        Set(ByVal Value As Short)
            Me.Visible = False
            ' Year of the first visible month; months that pass December get this value + 1 in
            ' LoadMonths.
            m_MonthYear = Value
            If Me.DesignMode Or ParentDesingMode Then Me.LoadMonths(True) 'Controla el primer mes
            Me.Visible = True

        End Set
    End Property

    '************Método *************
    '*
    <Category("Expertis-Calendar")> _
    Public Property DayColor() As Color
        Get
            Return m_DayColor
        End Get
        Set(ByVal Value As Color)
            Me.Visible = False
            Dim i As Integer
            m_DayColor = Value
            For i = 0 To usrMonth.Length - 1
                usrMonth(i).DayColor = m_DayColor
            Next
            ' Also writes General.DayColors.Laborable, the color usrMonth_DragDrop compares drops
            ' against for day type 0 and that mnuDiaNormal and mnuQuitarDías apply.
            General.DayColors.Laborable = Me.m_DayColor
            If Me.DesignMode Or ParentDesingMode Then Me.LoadMonths(True)
            Me.Visible = True
        End Set
    End Property
    '************Método *************
    '*
    <Category("Expertis-Calendar")> _
    Public Property NormalAttributeColor() As Color
        Get
            Return m_NormalAttributeColor
        End Get
        Set(ByVal Value As Color)
            Me.Visible = False
            Dim i As Integer
            ' The remove entry of the attribute menu keeps the color it was built with until
            ' AddTurnsToMenu rebuilds it.
            m_NormalAttributeColor = Value
            For i = 0 To usrMonth.Length - 1
                usrMonth(i).NormalAttributeColor = m_NormalAttributeColor
            Next
            If Me.DesignMode Or ParentDesingMode Then Me.LoadMonths(True)
            Me.Visible = True
        End Set
    End Property
    '************Método *************
    '*
    <Category("Expertis-Calendar")> _
    Public Property DayBorderColor() As Color
        Get
            Return m_BorderColor
        End Get
        Set(ByVal Value As Color)
            Me.Visible = False
            Dim i As Integer
            m_BorderColor = Value
            For i = 0 To usrMonth.Length - 1
                usrMonth(i).DayBorderColor = m_BorderColor
            Next
            If Me.DesignMode Or ParentDesingMode Then Me.LoadMonths(True)
            Me.Visible = True
        End Set
    End Property

    '************Método *************
    '*
    <Category("Expertis-Calendar")> _
    Public Property DayTextForeColor() As Color
        Get
            Return m_DayForeColor
        End Get
        Set(ByVal Value As Color)
            Me.Visible = False
            Dim i As Integer
            m_DayForeColor = Value
            For i = 0 To usrMonth.Length - 1
                usrMonth(i).DayTextForeColor = m_DayForeColor
            Next
            If Me.DesignMode Or ParentDesingMode Then Me.LoadMonths(True)
            Me.Visible = True
        End Set
    End Property

    '************Método *************
    '*
    <Category("Expertis-Calendar")> _
    Public Property MonthHeaderTextForeColor() As Color
        Get
            Return m_HeaderForeColor
        End Get
        Set(ByVal Value As Color)
            Me.Visible = False
            Dim i As Integer
            m_HeaderForeColor = Value
            For i = 0 To usrMonth.Length - 1
                usrMonth(i).MonthHeaderTextForeColor = m_HeaderForeColor
            Next
            If Me.DesignMode Or ParentDesingMode Then Me.LoadMonths(True)
            Me.Visible = True
        End Set
    End Property
    '************Método *************
    '*
    <Category("Expertis-Calendar")> _
    Public Property SelectedDayColor() As Color
        Get
            Return m_DaySelectedColor
        End Get

        Set(ByVal Value As Color)
            Dim intIndex As Int32
            ' Unlike the other color setters this neither hides the control nor reloads months in
            ' design mode.
            m_DaySelectedColor = Value
            For intIndex = 0 To usrMonth.Length - 1
                usrMonth(intIndex).SelectedDayColor = m_DaySelectedColor
            Next
        End Set
    End Property

    ''' <summary>
    ''' When empty, SaveCalendarChanges neither filters by key nor writes the key column, and
    ''' dsCalendar does not read m_strID.
    ''' </summary>
    <Category("Expertis-Calendar")> _
    Public Property KeyFieldName() As String
        Get
            Return m_strIDName
        End Get
        Set(ByVal Value As String)
            m_strIDName = Value
        End Set
    End Property

    ''' <summary>
    ''' These column names are read whenever rows are filtered or written, so they must be set
    ''' before dsCalendar or RefreshCalendar receives a table.
    ''' </summary>
    <Category("Expertis-Calendar")> _
    Public Property DateFieldName() As String
        Get
            Return m_strFechaName
        End Get
        Set(ByVal Value As String)
            m_strFechaName = Value
        End Set
    End Property

    <Category("Expertis-Calendar")> _
    Public Property DayTypeFieldName() As String
        Get
            Return m_strTipoDiaName
        End Get
        Set(ByVal Value As String)
            m_strTipoDiaName = Value
        End Set
    End Property

    <Category("Expertis-Calendar")> _
    Public Property AttributeTypeFieldName() As String
        Get
            Return m_strIDAttributesTypeName
        End Get
        Set(ByVal value As String)
            m_strIDAttributesTypeName = value
        End Set
    End Property

    '************Método *************
    '*
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    DefaultValue(False), _
    Category("Expertis-Calendar")> _
    Public Property ShowPopUpSpecial() As Boolean
        Get
            ' Selects between the standard menu and the special path in usrMonth_PopUpMenu.
            Return m_ShowPopUpSpecial
        End Get
        Set(ByVal Value As Boolean)
            m_ShowPopUpSpecial = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Category("Expertis-Calendar"), _
    DefaultValue(False)> _
    Public Property UseSpecialToolTip() As Boolean
        Get
            ' Copied into each Month only in LoadMonths, so a change shows after the next load;
            ' PaintDayAsAttribute works the same way.
            Return m_UseSpecialTool
        End Get
        Set(ByVal Value As Boolean)
            m_UseSpecialTool = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Category("Expertis-Calendar"), _
    DefaultValue(False)> _
    Public Property PaintDayAsAttribute() As Boolean
        Get
            Return m_PaintDayAsAttribute
        End Get
        Set(ByVal Value As Boolean)
            m_PaintDayAsAttribute = Value
        End Set
    End Property


    '************Método *************
    '*
    <Category("Expertis-Attributes")> _
    Public Property usrAttributesText() As String
        Get
            Return m_strAttributes
        End Get
        Set(ByVal Value As String)
            ' Stores the untranslated label and shows its translation on both attribute menus;
            ' AddTurnsToMenu also uses it for the remove entry's text.
            m_strAttributes = Value
            Me.mnuAttributes.Text = ExpertisApp.Traslate(m_strAttributes)
            mnuLimpiarAttributes.Text = ExpertisApp.Traslate(m_strAttributes)
        End Set
    End Property
#End Region

#Region " Eventos "

    '************Método *************
    '*
    Public Event CalendarChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' CalendarChanged follows every saved edit; CalendarNavigated is raised once the shown range
    ''' has changed but before the months are reloaded.
    ''' </summary>
    Public Event CalendarNavigated(ByVal sender As Object, ByVal e As System.EventArgs)

#Region " Eventos del calendario "
    '************MOUSE DOWN ***********
    Public Shadows Event MouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    ''' <summary>
    ''' The shadowing MouseDown event is raised only from usrMonth_PopUpMenu in special mode; this
    ''' handler listens to the base MouseDown and treats a right click on the control's own surface
    ''' as a popup request from the first month.
    ''' </summary>
    Private Sub ctlCalendar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Dim intKeyDown As Short
        intKeyDown = System.Windows.Forms.Control.ModifierKeys

        If e.Button = Windows.Forms.MouseButtons.Right Then
            usrMonth_PopUpMenu(usrMonth(0), e)
        End If
    End Sub

    '************Método de Calendario *************
    '*
    Private Sub usrMonth_DayDragOver(ByVal Sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

        Dim objMonth As Month
        Dim intShift As System.Windows.Forms.Keys

        ' Sender is the hovered Month; the range is drawn only inside it, from the drag anchor to
        ' the hovered cell.
        objMonth = Sender
        intShift = System.Windows.Forms.Control.ModifierKeys

        ' Only drags begun by usrMonth_StartDraging carry a Month payload; attribute and color
        ' drags are ignored here.
        If e.Data.GetDataPresent(GetType(Month)) Then
            If objMonth.DayIndex > m_intMaxDayDrag Then m_intMaxDayDrag = objMonth.DayIndex
            If objMonth.DayIndex < m_intMinDayDrag Then m_intMinDayDrag = objMonth.DayIndex
            ' Example: anchor 10, hovering 15 raises the max to 15 and selects 10..15 passing 15;
            ' moving back to 12 selects 10..12 still passing 15; hovering 6 lowers the min and
            ' selects 6..10 passing 6.
            If m_intFirstDayDrag <= objMonth.DayIndex Then
                AddSelectionDays(objMonth.Index, m_intFirstDayDrag, objMonth.DayIndex, , m_intMaxDayDrag)
            Else
                AddSelectionDays(objMonth.Index, objMonth.DayIndex, m_intFirstDayDrag, , m_intMinDayDrag)
            End If
        End If
    End Sub

    '************Método de Calendario *************
    '*
    Private Sub usrMonth_DaySelected(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim intDay, intMonth, intDirection As Short
        Dim objMonth As Month
        Dim objRow As DataRow
        Dim objView As DataView
        Dim intI As Integer
        Dim intKeyDown As System.Windows.Forms.Keys

        objMonth = Sender
        intKeyDown = System.Windows.Forms.Control.ModifierKeys

        ' Only Shift or Control alone, not both together, adds a click to the pair.
        If Not (intKeyDown = Windows.Forms.Keys.Shift Or intKeyDown = Windows.Forms.Keys.Control) Then
            Exit Sub
        End If

        objRow = m_ClickDays.NewRow
        objRow("MonthIndex") = objMonth.Index
        objRow("DayIndex") = objMonth.DayIndex
        m_ClickDays.Rows.Add(objRow)

        ' The pair is sorted by month, so the range runs from the earlier month to the later
        ' whichever was clicked first, and the vertical column is judged from the two day cells in
        ' that order.
        If m_ClickDays.Rows.Count = 2 Then
            objView = New DataView(m_ClickDays)
            objView.Sort = "MonthIndex"
            intMonth = objView.Item(0)("MonthIndex")
            intDay = objView.Item(0)("DayIndex")
            intDirection = IsVerticalSelection(intDay, objView.Item(1)("DayIndex"), intKeyDown)
            intI = 1
            ' Walks month by month: the first month runs from its cell to 41, months in between
            ' from 0 to 41, and the last from 0 to the second cell. Example: month 0 cell 20, then
            ' month 2 cell 5 selects 20..41, 0..41 and 0..5.
            While intI < objView.Count
                If intMonth = objView.Item(intI)("MonthIndex") Then
                    AddSelectionDays(intMonth, intDay, objView.Item(intI)("DayIndex"), intDirection)
                    intI += 1
                Else
                    AddSelectionDays(intMonth, intDay, 41, intDirection)
                    intDay = 0
                    intMonth = intMonth + 1
                End If
            End While
            ' Empties the pair so the next Shift/Control click starts a new range.
            m_ClickDays = InitializeRecordset()
        End If

    End Sub

    '************Método de Calendario *************
    '*
    Private Sub usrMonth_DragDrop(ByVal Sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        ' Attribute drops apply that attribute; color drops are matched against the three
        ' General.DayColors values and applied as day type 0, 1 or 2, and a color matching none
        ' changes nothing.
        If e.Data.GetDataPresent(GetType(AttributeClass)) Then
            Dim objAttributeClass As AttributeClass
            objAttributeClass = e.Data.GetData(GetType(AttributeClass))
            SetAttribute(objAttributeClass.ID, objAttributeClass.Color)
        ElseIf e.Data.GetDataPresent(GetType(Color)) Then
            Dim ObjColor As Color
            ObjColor = CType(e.Data.GetData(GetType(Color)), Color)
            If ObjColor.Equals(General.DayColors.Laborable) Then
                SetDay(0, ObjColor)
            End If
            If ObjColor.Equals(General.DayColors.Festivo) Then
                SetDay(1, ObjColor)
            End If
            If ObjColor.Equals(General.DayColors.Vacación) Then
                SetDay(2, ObjColor)
            End If
        End If
    End Sub

    '************Método de Calendario *************
    '*
    Private Sub usrMonth_PopUpMenu(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        '06.04.06 Para que cuando se haga click en el menu special devuelva el CurrentDate y pueda chequear si viene algo 

        If Not m_ShowPopUpSpecial Then
            Me.mnuMenu.Show(Me)
            Me.mnuMenu.Close()
        Else
            ' In special mode a month reporting a selected date passes it on through SelectedDate
            ' and the shadowed MouseDown; without one the special menu is shown. Sender must be a
            ' Month, which ctlCalendar_MouseDown ensures by passing usrMonth(0).
            If Not CType(Sender, Month).SelectedDate Is Nothing AndAlso _
                 CType(Sender, Month).SelectedDate.Length > 0 Then

                Me.SelectedDate = CType(Sender, Month).SelectedDate

                RaiseEvent MouseDown(Me, e)

            Else
                Me.mnuMenuSpecial.Show(Me)
                Me.mnuMenuSpecial.Close()
            End If
        End If

    End Sub

    '************Método de Calendario *************
    '*
    Private Sub usrMonth_SimpleClick(ByVal Sender As Object, ByVal e As System.EventArgs)
        ' A plain click discards any half-finished Shift/Control range.
        m_ClickDays = InitializeRecordset()
    End Sub

    '************Método de Calendario *************
    '05.05.2006
    Private Sub usrMonth_StartDraging(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim intDDI As Short
        Dim i As Integer

        ' The pressed cell becomes the anchor and both extremes, so usrMonth_DayDragOver starts
        ' from a one-cell range.
        intDDI = CType(Sender, Month).DayIndex
        Me.m_intFirstDayDrag = intDDI
        Me.m_intMaxDayDrag = Me.m_intFirstDayDrag
        Me.m_intMinDayDrag = Me.m_intFirstDayDrag

        For i = 0 To Me.usrMonth.Length - 1

            ' The sender Month is the drag payload, which usrMonth_DayDragOver looks for with
            ' GetDataPresent(GetType(Month)).
            usrMonth(i).DoDragDrop(Sender, DragDropEffects.Copy)
        Next
    End Sub


#End Region

#Region " Menu de eventos "

    Public Sub mnuSoloLibres_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuSoloLibres.Click
        ' Later ranges from AddSelectionDays use free-day selection; mnuTodos switches back to all
        ' days.
        m_intSelectionMode = General.enSelectionMode.smFreeDay
        Me.mnuSoloLibres.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.mnuTodos.Checked = Not Me.mnuSoloLibres.Checked
    End Sub

    Public Sub mnuTodos_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuTodos.Click
        m_intSelectionMode = General.enSelectionMode.smAllDay
        Me.mnuTodos.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.mnuSoloLibres.Checked = Not Me.mnuTodos.Checked
    End Sub


    Public Sub mnuMesaMes_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
        Handles mnuMesaMes.Click
        ' The arrows then move one month per click; mnuBloqueaBloque switches to a whole block of
        ' m_MonthCountView months.
        Me.m_intNavigationMode = General.enNavigationMode.nmOneMode
        Me.mnuMesaMes.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.mnuBloqueaBloque.Checked = Not Me.mnuMesaMes.Checked
    End Sub

    Public Sub mnuBloqueABloque_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
        Handles mnuBloqueaBloque.Click
        Me.m_intNavigationMode = General.enNavigationMode.nmBlockMode
        Me.mnuBloqueaBloque.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.mnuMesaMes.Checked = Not Me.mnuBloqueaBloque.Checked
    End Sub

    Public Sub mnuDiaFestivo_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
        Handles mnuDiaFestivo.Click
        ' Day type 1 with the Festivo color; the handlers below pair 0 with Laborable and 2 with
        ' Vacación.
        SetDay(1, General.DayColors.Festivo)
    End Sub

    Public Sub mnuDiaNormal_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
        Handles mnuDiaNormal.Click
        SetDay(0, General.DayColors.Laborable)
    End Sub

    Public Sub mnuDiaVacacion_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
        Handles mnuDiaVacacion.Click
        SetDay(2, General.DayColors.Vacación)
    End Sub

    Private Sub mnuQuitarDías_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
        Handles mnuQuitarDías.Click
        ' Removing days resets them to day type 0 with the Laborable color, the same as
        ' mnuDiaNormal.
        SetDay(0, General.DayColors.Laborable)
    End Sub
    Public Sub mnuUnMes_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuUnMes.Click
        ' A new count needs LoadMonths without reuse followed by ReadData, because freshly created
        ' months start without days; the three handlers below differ only in the count.
        m_MonthCountView = 1
        RaiseEvent CalendarNavigated(Me, New System.EventArgs)
        LoadMonths()
        Me.ReadData()
    End Sub

    Public Sub mnuCuatroMeses_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuCuatroMeses.Click
        m_MonthCountView = 4
        RaiseEvent CalendarNavigated(Me, New System.EventArgs)
        LoadMonths()
        Me.ReadData()

    End Sub

    Public Sub mnuSeisMeses_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuSeisMeses.Click
        m_MonthCountView = 6
        RaiseEvent CalendarNavigated(Me, New System.EventArgs)
        LoadMonths()
        Me.ReadData()

    End Sub

    Public Sub mnuDoceMeses_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
        Handles mnuDoceMeses.Click

        m_MonthCountView = 12
        RaiseEvent CalendarNavigated(Me, New System.EventArgs)
        LoadMonths()
        Me.ReadData()

    End Sub

    Public Sub mnuLimpiarDias_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
        Handles mnuLimpiarDias.Click

        Dim Respuesta As System.Windows.Forms.DialogResult
        Respuesta = ExpertisApp.GenerateMessage("Va a quitar todos los días asignados del calendario.|¿Desea Continuar?", _
                                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbNewLine)
        If Respuesta = DialogResult.Yes Then
            ' Only after the user confirms is the clearing saved and CalendarChanged raised;
            ' ccDays, ccAll and ccTurns choose what each of these three commands clears.
            Me.ClearCalendar(General.enClearCalendar.ccDays)
        End If

    End Sub

    Public Sub mnuLimpiarTodo_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
        Handles mnuLimpiarTodo.Click

        Dim Respuesta As System.Windows.Forms.DialogResult
        Respuesta = ExpertisApp.GenerateMessage("Va a quitar todos los días y turnos asignados del calendario.|¿Desea Continuar?", _
                                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbNewLine)
        If Respuesta = DialogResult.Yes Then
            Me.ClearCalendar(General.enClearCalendar.ccAll)
        End If

    End Sub

    Public Sub mnuLimpiarAttributes_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
        Handles mnuLimpiarAttributes.Click

        Dim Respuesta As System.Windows.Forms.DialogResult
        Respuesta = ExpertisApp.GenerateMessage("Va a quitar todos los turnos asignados del calendario.|¿Desea Continuar?", _
                                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbNewLine)
        If Respuesta = DialogResult.Yes Then
            Me.ClearCalendar(General.enClearCalendar.ccTurns)
        End If

    End Sub

    Public Sub mnuQuitarSeleccion_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
        Handles mnuQuitarSeleccion.Click
        Me.ClearSelection()
    End Sub

#Region "mnuTypeAttribute"
    ''' <summary>
    ''' Menu command that carries its AttributeClass; setting Attribute also sets Key to the
    ''' attribute ID and Text to its description, so it must not be set to Nothing.
    ''' </summary>
    Private Class MymnuTypeAttributeItem
        Inherits Janus.Windows.UI.CommandBars.UICommand

        Private mAttribute As AttributeClass
        Public Property Attribute() As AttributeClass
            Get
                Return mAttribute
            End Get
            Set(ByVal Value As AttributeClass)
                mAttribute = Value
                Me.Key = mAttribute.ID
                Me.Text = mAttribute.Desc

            End Set
        End Property
    End Class

    Public Sub mnuTypeAttribute_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        ' Every attribute command, the remove entry included, reaches SetAttribute with its own ID
        ' and color.
        Me.SetAttribute(CType(sender, MymnuTypeAttributeItem).Attribute.ID, CType(sender, MymnuTypeAttributeItem).Attribute.Color)
    End Sub

#End Region

#End Region

#Region "NavigationEvents"
    '************Método *************
    '*
    Private Sub imgGoPrevious_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgGoPrevious.MouseDown
        Dim intNavigationMode As General.enNavigationMode = m_intNavigationMode
        Dim intNewFirstMonth, intNewMonthAdd, intMonthResult As Short
        Try
            ' Ignored until Activate is True, and only the left button navigates.
            If m_Activate And e.Button = Windows.Forms.MouseButtons.Left Then
                If intNavigationMode = General.enNavigationMode.nmOneMode Then
                    intNewMonthAdd = 1
                Else
                    If intNavigationMode = General.enNavigationMode.nmBlockMode Then
                        intNewMonthAdd = m_MonthCountView
                    End If
                End If
                ' Adding 12 before Mod keeps the result non-negative for steps up to 12, and the
                ' year drops when the new month is not below the old one, meaning January was
                ' crossed. Example: m_FirstMonth 1 (February) step 4 gives (1 - 4 + 12) Mod 12 =
                ' 9, October of the previous year; m_FirstMonth 5 step 1 gives 4 in the same year;
                ' a step of 12 returns to 5 one year back.
                intNewFirstMonth = m_FirstMonth - intNewMonthAdd
                intNewFirstMonth = 12 + intNewFirstMonth
                intMonthResult = intNewFirstMonth Mod 12
                If intMonthResult >= m_FirstMonth Then
                    m_MonthYear = m_MonthYear - 1
                End If
                m_FirstMonth = intMonthResult
                RaiseEvent CalendarNavigated(Me, New System.EventArgs)

                Me.Visible = False
                ' The count is unchanged, so the existing months are reused and only their month
                ' numbers and days are refreshed.
                Me.LoadMonths(True)
                Me.ReadData()
                Me.Visible = True

            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub

    '************Método *************
    '*
    Private Sub imgGoNext_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgGoNext.MouseDown
        Dim intNavigationMode As General.enNavigationMode = m_intNavigationMode
        Dim intNewFirstMonth, intNewMonthAdd, intMonthResult As Short
        Try
            If m_Activate And e.Button = Windows.Forms.MouseButtons.Left Then
                If intNavigationMode = General.enNavigationMode.nmOneMode Then
                    intNewMonthAdd = 1
                Else
                    If intNavigationMode = General.enNavigationMode.nmBlockMode Then
                        intNewMonthAdd = m_MonthCountView
                    End If
                End If
                intNewFirstMonth = m_FirstMonth + intNewMonthAdd
                ' The year rises when the result is not above the old month, meaning December was
                ' passed. Example: m_FirstMonth 10 (November) step 4 gives 14 Mod 12 = 2, March of
                ' the next year; a step of 12 keeps the month and advances one year.
                intMonthResult = intNewFirstMonth Mod 12
                If intMonthResult <= m_FirstMonth Then
                    m_MonthYear = m_MonthYear + 1
                End If
                m_FirstMonth = intMonthResult
                RaiseEvent CalendarNavigated(Me, New System.EventArgs)

                Me.Visible = False
                Me.LoadMonths(True)
                Me.ReadData()
                Me.Visible = True
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub

#End Region

#Region " Eventos de Controles "

#Region " Controles "
    '************Método *************
    '*
    <DefaultValue(GetType(Boolean), "False"), _
    Browsable(False)> _
    Public Property Activate() As Boolean
        Get
            Return m_Activate
        End Get

        Set(ByVal Value As Boolean)
            Dim intIndex As Int16
            ' LoadMonths also copies this value into every Month it configures, so months created
            ' later get it too.
            m_Activate = Value
            For intIndex = 0 To usrMonth.Length - 1
                usrMonth(intIndex).Activate = m_Activate
            Next
        End Set
    End Property
#End Region

#End Region

#Region " Control "
    '************Método *************
    '*
    Private Sub ctlCalendar_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' If Resize fires before any months exist, ResizeCalendar's Nothing check leaves it only
        ' moving the previous arrow.
        Me.Visible = False
        ResizeCalendar()
        Me.Visible = True
    End Sub

    '************Método *************
    Private Sub xCalendarBase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Menu texts are translated once the control is loaded.
        Me.LoadTranslations()
    End Sub
#End Region

#End Region

    <Category("Expertis-Calendar"), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property SelectedDate() As Date
        Get
            Return m_SelectedDate
        End Get
        Set(ByVal Value As Date)
            ' Written by usrMonth_PopUpMenu just before it raises MouseDown, so the host's handler
            ' reads the date the month reported.
            m_SelectedDate = Value
        End Set
    End Property

    Private m_SelectedDate As Date

    ''' <summary>
    ''' Builds a filter from the first day of the first visible month to the last day of the last
    ''' one, optionally narrowed to the current key value, so a host can query exactly the shown
    ''' range.
    ''' </summary>
    Public Function CreateMonthFilter(Optional ByVal blnInsertID As Boolean = False) As Filter
        ' Crea una condicion con las fechas Monthyear y MonthNum
        ' 12, 6 o n meses a partir de ellas
        Dim ofilter As New Filter
        Dim intMes As Int16 = m_FirstMonth
        Dim intYear As Int16 = m_MonthYear
        Dim dFecha1 As DateTime
        Dim dFecha2 As DateTime

        ' Same rollover as LoadMonths: a zero-based month past 11 means January of the following
        ' year.
        If intMes > 11 Then
            intMes = 0
            intYear = m_MonthYear + 1
        End If
        dFecha1 = New DateTime(intYear, intMes + 1, 1)
        ' Example: October 2024 with 4 months gives dFecha1 = 2024-10-01 and LastMonth = 1.
        ' Since 10 > 1, dFecha2 is 2025-01-31. The end date moves into the next year whenever
        ' the 1-based start month is above LastMonth.
        If intMes + 1 > LastMonth Then
            ' Avanza un año
            If LastMonth = 12 Then
                ' For a December end the last day comes from 1 January of the following year minus
                ' one day, giving 31; other months use the first of the next month minus one day,
                ' so a non-leap February ends on the 28th.
                dFecha2 = New DateTime(intYear + 1, LastMonth, New DateTime(intYear + 2, 1, 1).AddDays(-1).Day)
            Else
                dFecha2 = New DateTime(intYear + 1, LastMonth, New DateTime(intYear + 1, LastMonth + 1, 1).AddDays(-1).Day)
            End If
        Else
            If LastMonth = 12 Then
                dFecha2 = New DateTime(intYear, LastMonth, New DateTime(intYear + 1, 1, 1).AddDays(-1).Day)
            Else
                dFecha2 = New DateTime(intYear, LastMonth, New DateTime(intYear, LastMonth + 1, 1).AddDays(-1).Day)
            End If
        End If

        ofilter.Add(New DateFilterItem(m_strFechaName, FilterOperator.MoreThanOrEqual, dFecha1))
        ofilter.Add(New DateFilterItem(m_strFechaName, FilterOperator.LessThanOrEqual, dFecha2))

        ' m_strID is set only by dsCalendar from the parent form's current row, so even with
        ' blnInsertID the key condition appears only after such a row was read.
        If blnInsertID And Not m_strID Is Nothing And m_strID <> String.Empty Then
            ' Está poniendo el nombre de campo. Qué limitación???
            ofilter.Add(New StringFilterItem((Me.m_strIDName), m_strID))
        End If

        Return ofilter

    End Function

End Class
