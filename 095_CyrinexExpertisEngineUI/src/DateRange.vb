' Provides a read-only edit box whose button opens a DateFilter dialog to choose a date range
' defined relative to today, then turns that choice into display text and a query filter.
' Assigning value is where state changes: it stores the DynamicDateRange, sets Text from GetText
' and caches Filter from GetFilter using the current ColumnName, so ColumnName must be set before
' value. The nested DynamicDateRange combines a DDRYear (start offset and count of years) with an
' optional DDRMonth (a fixed or current-month-relative start, plus a length). GetText and
' GetFilter walk the same year loop with matching month arithmetic.
Imports Cyrinex.Expertis.Engine.UI.Resources
Imports Janus.Windows.GridEX.EditControls
Imports System.ComponentModel

<ToolboxBitmap(GetType(DateRange))> _
Public Class DateRange
   Inherits EditBox

#Region "Declaraciones Generales del DateRange"
   ''' <summary>
   ''' Last range assigned through value; Nothing means no range, empty text and no filter.
   ''' </summary>
   Private _Value As DynamicDateRange
   Private _ColumnName As String
   ''' <summary>
   ''' Built from _Value only when value is assigned; changing ColumnName afterwards does not
   ''' rebuild it.
   ''' </summary>
   Private _Filter As IFilter

#End Region

#Region "Constructores y Destructores del DateRange"
   Public Sub New(ByVal Container As System.ComponentModel.IContainer)
      MyClass.New()

      'Required for Windows.Forms Class Composition Designer support
      Container.Add(Me)
   End Sub

   Public Sub New()
      MyBase.New()

      'This call is required by the Windows.Forms Form Designer.
      InitializeComponent()

      'Add any initialization after the InitializeComponent() call
      Me.BackColor = Settings.TextBoxBackColor
      Me.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
      Me.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
      Me.FlatBorderColor = Settings.FlatBorderColor
      Me.Font = Settings.TextBoxFont
      Me.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
      Me.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.Custom
      Me.ButtonImageSize = New Size(15, 15)
      Me.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Gradient
      Me.ControlStyle.ControlColor = Settings.FormBackColor
      Me.ButtonImage = Resources.DateRangeIcon.ToBitmap
      ' Users cannot type a range; the text shown is set from value.
      Me.ReadOnly = True
   End Sub
#End Region


   Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
      MyBase.OnPaint(e)
      ' When disabled, a one-pixel border in FlatBorderColor is drawn over the base painting;
      ' Width - 1 and Height - 1 keep the right and bottom edges inside the control.
      If Not Enabled Then
         Using borderPen As New Pen(Me.FlatBorderColor)
            e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
         End Using
      End If
   End Sub
   Private Sub OpenConfigureWindow()
      Dim oDialog As New DateFilter
      Dim bCancelled As Boolean

      ' The current range is passed in so the dialog can start from it; bCancelled is read after
      ' the call to decide whether to apply the result.
      oDialog.OpenForm(Me.value, bCancelled)

      If bCancelled Then
      Else
         ' Assigning through the property rather than the field refreshes Text and Filter; a
         ' cancelled dialog leaves value unchanged.
         Me.value = oDialog.DateRange
      End If
   End Sub

   Private Sub DateRange_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ButtonClick
      OpenConfigureWindow()
   End Sub

   <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public Property value() As DynamicDateRange
      Get
         Return _Value
      End Get
      Set(ByVal newValue As DynamicDateRange)
         _Value = newValue
         If _Value Is Nothing Then
            Text = String.Empty
            _Filter = Nothing
         Else
            Text = _Value.GetText
            ' Uses ColumnName as it stands at this moment.
            _Filter = _Value.GetFilter(Me.ColumnName)
         End If
      End Set
   End Property
   Public Property ColumnName() As String
      Get
         Return _ColumnName
      End Get
      Set(ByVal Value As String)
         _ColumnName = Value
      End Set
   End Property
   Public ReadOnly Property Filter() As IFilter
      Get
         Return _Filter
      End Get
   End Property

#Region "Clase Anidada que implementa un valor DateRange Dinamico"
   ''' <summary>
   ''' Describes a range relative to the current date: Year picks which years (an offset from this
   ''' year and how many), and Month optionally narrows each year to a run of months. Year must be
   ''' set before GetText or GetFilter, since both dereference it; the Month-only constructor
   ''' supplies a default DDRYear with zero years, which gives empty text and a Nothing filter.
   ''' </summary>
   Public Class DynamicDateRange

      Private _Year As DDRYear
      Private _Month As DDRMonth
      ''' <summary>
      ''' Thirteen slots (0 to 12); InitArrayMonths fills 0 to 11 with the translated month
      ''' abbreviations, indexed by month number minus one.
      ''' </summary>
      Private arrMonths(12) As String

      Sub New()
         InitArrayMonths()
      End Sub

      Sub New(ByVal Year As DDRYear, ByVal Month As DDRMonth)
         Me.New()
         _Year = Year
         _Month = Month
      End Sub

      Sub New(ByVal Year As DDRYear)
         Me.New()
         _Year = Year
         _Month = Nothing
      End Sub
      Sub New(ByVal Month As DDRMonth)
         Me.New()
         _Year = New DDRYear
         _Month = Month
      End Sub

      Public Property Year() As DDRYear
         Get
            Return _Year
         End Get
         Set(ByVal Value As DDRYear)
            _Year = Value
         End Set
      End Property
      Public Property Month() As DDRMonth
         Get
            Return _Month
         End Get
         Set(ByVal Value As DDRMonth)
            _Month = Value
         End Set
      End Property

      ''' <summary>
      ''' Builds one segment per year, from the current year plus RelativeYear onward, joined with "
      ''' -- ". Each segment is the translated year label followed by the span from GetMonths, which
      ''' adds nothing when Month is Nothing. With NumberOfYears 0 the loop does not run and the
      ''' result is an empty string. For example, RelativeYear -1 with NumberOfYears 2 covers last
      ''' year and this year.
      ''' </summary>
      Public Function GetText() As String

         Dim strText As String = String.Empty
         Dim i As Integer
         Dim baseYear As Integer = Date.Now.Year + Me.Year.RelativeYear


         For i = 1 To Me.Year.NumberOfYears
            If strText = String.Empty Then
               strText = ExpertisApp.Traslate("Año |", baseYear + i - 1) & Me.GetMonths(Me.Month, baseYear + i - 1)
            Else
               strText &= " -- " & ExpertisApp.Traslate("Año |", baseYear + i - 1) & Me.GetMonths(Me.Month, baseYear + i - 1)
            End If
         Next
         Return strText
      End Function
      ''' <summary>
      ''' Formats one year's month span as "[start..end]", appending "(year)" to a month that falls
      ''' outside rangeYear. Mode 0 reads Month as a fixed calendar month when positive, or as a
      ''' count back from December of the previous year when zero or negative. Any other Mode adds
      ''' Month to the current calendar month. An end past December is reduced by 12 once.
      ''' </summary>
      Private Function GetMonths(ByVal monthData As DDRMonth, ByVal rangeYear As Integer) As String
         Dim strMonthCB, strMonthCA As String
         Dim relMonth, relNumMonth As Integer
         If monthData Is Nothing Then Return Nothing
         If monthData.Mode = 0 Then
            If monthData.Month > 0 Then
               'From Month - (Month + NumberOfMonths - 1) Year
               relNumMonth = monthData.Month + monthData.NumberOfMonths - 1
               ' Fixed month: Month 11 with NumberOfMonths 3 ends at 13, which wraps to 1, giving
               ' November..January with (rangeYear + 1) on the end.
               If relNumMonth > 12 Then
                  relNumMonth = relNumMonth - 12
                  Return "[" & arrMonths(monthData.Month - 1) & ".." & arrMonths(relNumMonth - 1) & "(" & rangeYear + 1 & ")" & "]"
               Else
                  Return "[" & arrMonths(monthData.Month - 1) & ".." & arrMonths(relNumMonth - 1) & "]"
               End If
            Else
               ' Month -2 gives 11, November of the previous year; with NumberOfMonths 4 the end
               ' is 14, wrapped to 2, February of rangeYear, so only the start carries (rangeYear
               ' - 1).
               relMonth = 13 + monthData.Month
               relNumMonth = relMonth + (monthData.NumberOfMonths - 1)
               strMonthCB = "(" & rangeYear - 1 & ")"
               If relNumMonth > 12 Then
                  relNumMonth = relNumMonth - 12
                  Return "[" & arrMonths(relMonth - 1) & strMonthCB & ".." & arrMonths(relNumMonth - 1) & "]"
               Else
                  Return "[" & arrMonths(relMonth - 1) & strMonthCB & ".." & arrMonths(relNumMonth - 1) & strMonthCB & "]"
               End If
            End If
         Else
            ' Relative mode: Month is an offset from today's month, so the span moves as the
            ' calendar advances.
            relMonth = Date.Now.Month + monthData.Month
            If relMonth <= 0 Then
               strMonthCB = "(" & rangeYear - 1 & ")"
               ' Same as 12 + relMonth: in March, Month -5 gives -2, then 10, October of the
               ' previous year.
               relMonth = 12 - relMonth * -1
               relNumMonth = relMonth + monthData.NumberOfMonths - 1
               If relNumMonth > 12 Then
                  relNumMonth = relNumMonth - 12
                  Return "[" & arrMonths(relMonth - 1) & strMonthCB & ".." & arrMonths(relNumMonth - 1) & "]"
               Else
                  Return "[" & arrMonths(relMonth - 1) & strMonthCB & ".." & arrMonths(relNumMonth - 1) & strMonthCB & "]"
               End If
            ElseIf relMonth > 12 Then
               ' Offset past December: in November, Month 3 gives 14, then 2, February of the next
               ' year; a span that wraps again ends in rangeYear + 2.
               relMonth = relMonth - 12
               relNumMonth = relMonth + monthData.NumberOfMonths - 1
               strMonthCA = "(" & rangeYear + 1 & ")"
               If relNumMonth > 12 Then
                  relNumMonth = relNumMonth - 12
                  Return "[" & arrMonths(relMonth - 1) & strMonthCA & ".." & arrMonths(relNumMonth - 1) & "(" & rangeYear + 2 & ")" & "]"
               Else
                  Return "[" & arrMonths(relMonth - 1) & strMonthCA & ".." & arrMonths(relNumMonth - 1) & strMonthCA & "]"
               End If
            Else
               ' The start stays in rangeYear; only an end past December is marked with the next
               ' year.
               relNumMonth = relMonth + monthData.NumberOfMonths - 1
               If relNumMonth > 12 Then
                  strMonthCA = "(" & rangeYear + 1 & ")"
                  relNumMonth = relNumMonth - 12
                  Return "[" & arrMonths(relMonth - 1) & ".." & arrMonths(relNumMonth - 1) & strMonthCA & "]"
               Else
                  Return "[" & arrMonths(relMonth - 1) & ".." & arrMonths(relNumMonth - 1) & "]"
               End If
            End If
         End If
      End Function
      ''' <summary>
      ''' Names are translated once per instance, at construction.
      ''' </summary>
      Private Sub InitArrayMonths()
         arrMonths(0) = ExpertisApp.Traslate("Ene")
         arrMonths(1) = ExpertisApp.Traslate("Feb")
         arrMonths(2) = ExpertisApp.Traslate("Mar")
         arrMonths(3) = ExpertisApp.Traslate("Abr")
         arrMonths(4) = ExpertisApp.Traslate("May")
         arrMonths(5) = ExpertisApp.Traslate("Jun")
         arrMonths(6) = ExpertisApp.Traslate("Jul")
         arrMonths(7) = ExpertisApp.Traslate("Ago")
         arrMonths(8) = ExpertisApp.Traslate("Sep")
         arrMonths(9) = ExpertisApp.Traslate("Oct")
         arrMonths(10) = ExpertisApp.Traslate("Nov")
         arrMonths(11) = ExpertisApp.Traslate("Dic")
      End Sub

      ''' <summary>
      ''' Returns an Or-joined Filter with one BetweenFilterItem on columnName per year. Each item
      ''' runs from the first day of the start month at midnight to 23:59:59 on the last day of the
      ''' end month, using the same year and month arithmetic as GetText and GetMonths, so text and
      ''' filter describe the same span. With NumberOfYears 0 no Filter is created and Nothing is
      ''' returned.
      ''' </summary>
      Public Function GetFilter(ByVal columnName As String) As Engine.IFilter
         Dim NewDateF, ToDateF As Date
         Dim relMonth, relNumMonth, i, baseYear As Integer
         Dim FltDates As Filter = Nothing
         baseYear = Date.Now.Year + Me.Year.RelativeYear
         For i = 1 To Me.Year.NumberOfYears
            If FltDates Is Nothing Then
               FltDates = New Filter(FilterUnionOperator.Or)
            End If
            ' No month narrowing: the whole calendar year, 1 January to 31 December at 23:59:59.
            If Month Is Nothing Then
               NewDateF = New Date(baseYear + i - 1, 1, 1)
               ToDateF = New Date(baseYear + i - 1, 12, 31, 23, 59, 59)
            ElseIf Month.Mode = 0 Then
               If Month.Month > 0 Then
                  'From Month - (Month + NumberOfMonths - 1) Year
                  relMonth = Month.Month
                  NewDateF = New Date(baseYear + i - 1, relMonth, 1)
                  relMonth = Month.Month + Month.NumberOfMonths - 1
                  If relMonth > 12 Then
                     relMonth = relMonth - 12
                     ' DaysInMonth gives the end month's last day, leap-year February included;
                     ' Month 11 with NumberOfMonths 3 in year Y ends on 31 January of Y + 1.
                     ToDateF = New Date(baseYear + i, relMonth, Date.DaysInMonth(baseYear + i, relMonth), 23, 59, 59)
                  Else
                     ToDateF = New Date(baseYear + i - 1, relMonth, Date.DaysInMonth(baseYear + i - 1, relMonth), 23, 59, 59)
                  End If
               Else
                  ' The start counts back from December of the year before the loop year; the end
                  ' moves into the loop year only when the span crosses December.
                  relMonth = 13 + Month.Month
                  relNumMonth = relMonth + (Month.NumberOfMonths - 1)
                  If relNumMonth > 12 Then
                     NewDateF = New Date(baseYear + i - 2, relMonth, 1)
                     relNumMonth = relNumMonth - 12
                     ToDateF = New Date(baseYear + i - 1, relNumMonth, Date.DaysInMonth(baseYear + i - 1, relNumMonth), 23, 59, 59)
                  Else
                     NewDateF = New Date(baseYear + i - 2, relMonth, 1)
                     relNumMonth = relNumMonth
                     ToDateF = New Date(baseYear + i - 2, relNumMonth, Date.DaysInMonth(baseYear + i - 2, relNumMonth), 23, 59, 59)
                  End If
               End If
            Else
               ' Relative to today's month, as in GetMonths; the start year shifts back or forward
               ' by one when the offset leaves the current year.
               relMonth = Date.Now.Month + Month.Month
               If relMonth <= 0 Then
                  relMonth = 12 - relMonth * -1
                  NewDateF = New Date(baseYear + i - 2, relMonth, 1)
                  relNumMonth = relMonth + Month.NumberOfMonths - 1
                  If relNumMonth > 12 Then
                     relNumMonth = relNumMonth - 12
                     ToDateF = New Date(baseYear + i - 1, relNumMonth, Date.DaysInMonth(baseYear + i - 1, relNumMonth), 23, 59, 59)
                  Else
                     ToDateF = New Date(baseYear + i - 2, relNumMonth, Date.DaysInMonth(baseYear + i - 2, relNumMonth), 23, 59, 59)
                  End If
               ElseIf relMonth > 12 Then
                  relMonth = relMonth - 12
                  NewDateF = New Date(baseYear + i, relMonth, 1)
                  relNumMonth = relMonth + Month.NumberOfMonths - 1
                  If relNumMonth > 12 Then
                     relNumMonth = relNumMonth - 12
                     ToDateF = New Date(baseYear + i + 1, relNumMonth, Date.DaysInMonth(baseYear + i + 1, relNumMonth), 23, 59, 59)
                  Else
                     ToDateF = New Date(baseYear + i, relNumMonth, Date.DaysInMonth(baseYear + i, relNumMonth), 23, 59, 59)
                  End If
               Else
                  NewDateF = New Date(baseYear + i - 1, relMonth, 1)
                  relNumMonth = relMonth + Month.NumberOfMonths - 1
                  If relNumMonth > 12 Then
                     relNumMonth = relNumMonth - 12
                     ToDateF = New Date(baseYear + i, relNumMonth, Date.DaysInMonth(baseYear + i, relNumMonth), 23, 59, 59)
                  Else
                     ToDateF = New Date(baseYear + i - 1, relNumMonth, Date.DaysInMonth(baseYear + i - 1, relNumMonth), 23, 59, 59)
                  End If
               End If
            End If
            ' Each year adds its own range, and the Or union lets a value match any one of them.
            FltDates.Add(New Engine.BetweenFilterItem(columnName, NewDateF, ToDateF, FilterType.NoLike))
         Next
         Return FltDates
      End Function

   End Class
   ''' <summary>
   ''' RelativeYear is added to the current year to get the first year, and NumberOfYears counts
   ''' consecutive years; both start at 0, which covers no years.
   ''' </summary>
   Public Class DDRYear
      Private _RelativeYear, _NumberOfYears As Integer

      Public Sub New()
         _RelativeYear = 0
         _NumberOfYears = 0
      End Sub

      Public Property RelativeYear() As Integer
         Get
            Return _RelativeYear
         End Get
         Set(ByVal Value As Integer)
            _RelativeYear = Value
         End Set
      End Property
      Public Property NumberOfYears() As Integer
         Get
            Return _NumberOfYears
         End Get
         Set(ByVal Value As Integer)
            _NumberOfYears = Value
         End Set
      End Property
   End Class
   ''' <summary>
   ''' Mode 0 reads Month as a fixed calendar month (1 to 12) or, at zero or below, a count back
   ''' from December of the previous year; any other Mode reads it as an offset from the current
   ''' month. NumberOfMonths is the span length, start month included.
   ''' </summary>
   Public Class DDRMonth
      Private _Mode, _Month, _NumberOfMonths As Integer

      Public Sub New()
         _Mode = 0
         _Month = 0
         _NumberOfMonths = 0
      End Sub

      Public Property Mode() As Integer
         Get
            Return _Mode
         End Get
         Set(ByVal Value As Integer)
            _Mode = Value
         End Set
      End Property
      Public Property Month() As Integer
         Get
            Return _Month
         End Get
         Set(ByVal Value As Integer)
            _Month = Value
         End Set
      End Property
      Public Property NumberOfMonths() As Integer
         Get
            Return _NumberOfMonths
         End Get
         Set(ByVal Value As Integer)
            _NumberOfMonths = Value
         End Set
      End Property
   End Class
#End Region

End Class
