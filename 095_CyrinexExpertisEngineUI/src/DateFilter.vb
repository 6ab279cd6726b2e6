' Shows a modal dialog that edits a dynamic date range: a year offset and span, plus an optional
' month part that is either a fixed month or an offset from the current month. OpenForm fills
' every list, sets defaults, overlays any passed range, then blocks in ShowDialog; the button
' handlers decide what comes back. The OK button builds a new range from the controls into the
' public DateRange field, while Cancel only raises the private flag that OpenForm copies into its
' ByRef argument once the dialog closes.
Partial Public Class DateFilter
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        Me.Icon = Cyrinex.Expertis.Engine.UI.Resources.ExpertisRelieveIcon
    End Sub

    ''' <summary>
    ''' Written only by the OK button, so callers should read it after OpenForm returns with cancel
    ''' False.
    ''' </summary>
    Public DateRange As DateRange.DynamicDateRange

    ''' <summary>
    ''' Starts False and is set only by the Cancel button; OpenForm reports it back through its
    ''' ByRef parameter.
    ''' </summary>
    Dim Cancel As Boolean = False

#Region " Opens form "

    ''' <summary>
    ''' The lists are filled before Initialize and FillForm so that the values those methods select
    ''' already exist as entries. The order of Initialize then FillForm matters: controls FillForm
    ''' leaves alone keep the defaults. A Nothing range just leaves the defaults showing.
    ''' </summary>
    Public Sub OpenForm(ByVal dateRange As DateRange.DynamicDateRange, ByRef cancel As Boolean)
        Me.FillMonthsCombo()
        Me.FillMonthsValueList()
        Me.FillYearsValueList()
        Me.FillNumberOfYears()
        Me.FillNumberOfMonths()
        Me.FillModeCombo()

        Me.Initialize()

        If dateRange Is Nothing Then
        Else
            Me.FillForm(dateRange)
        End If

        Me.ShowDialog()

        cancel = Me.Cancel
    End Sub

    ''' <summary>
    ''' Defaults are the current year, the current month offset, a span of one year and one month,
    ''' January, and mode 0 (a fixed month).
    ''' </summary>
    Private Sub Initialize()
        Me.vluRelativeYear.Value = 0
        Me.vluRelativeMonth.Value = 0
        Me.vluNumberOfYears.Value = 1
        Me.cmbMonth.SelectedValue = 1
        Me.cmbMode.SelectedValue = 0
        Me.vluNumberOfMonths.Value = 1
    End Sub

    ''' <summary>
    ''' When the range has no month part, the month check box is cleared and the month controls
    ''' reset. Otherwise the stored Month value goes to cmbMonth in mode 0 and to vluRelativeMonth
    ''' in any other mode, since the same field holds either a month number or an offset.
    ''' </summary>
    Private Sub FillForm(ByVal dateRange As DateRange.DynamicDateRange)
        Me.vluRelativeYear.Value = dateRange.Year.RelativeYear
        Me.vluNumberOfYears.Value = dateRange.Year.NumberOfYears

        If dateRange.Month Is Nothing Then
            Me.chkUseMonth.Checked = False
            Me.cmbMonth.SelectedValue = 1
            Me.cmbMode.SelectedValue = 0
            Me.vluNumberOfMonths.Value = 1
        Else
            Me.chkUseMonth.Checked = True
            Me.cmbMode.SelectedValue = dateRange.Month.Mode
            If dateRange.Month.Mode = 0 Then
                Me.cmbMonth.SelectedValue = dateRange.Month.Month
                Me.vluRelativeMonth.Value = 0
            Else
                Me.cmbMonth.SelectedValue = 1
                Me.vluRelativeMonth.Value = dateRange.Month.Month
            End If
            Me.vluNumberOfMonths.Value = dateRange.Month.NumberOfMonths
        End If

    End Sub

    ''' <summary>
    ''' Adds span choices 1 to 6; the singular text is used for 1 and the plural text for the rest,
    ''' each passed the count.
    ''' </summary>
    Private Sub FillNumberOfYears()
        Me.vluNumberOfYears.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem(1, ExpertisApp.Traslate("| año", 1)))
        For i As Integer = 2 To 6
            Me.vluNumberOfYears.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem(i, ExpertisApp.Traslate("| años", i)))
        Next
    End Sub

    ''' <summary>
    ''' Adds month span choices 1 to 12, with the singular text for 1.
    ''' </summary>
    Private Sub FillNumberOfMonths()
        Me.vluNumberOfMonths.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem(1, ExpertisApp.Traslate("| mes", 1)))
        For i As Integer = 2 To 12
            Me.vluNumberOfMonths.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem(i, ExpertisApp.Traslate("| meses", i)))
        Next
    End Sub

    ''' <summary>
    ''' Value 0 picks a fixed month from cmbMonth and value 1 picks an offset from vluRelativeMonth;
    ''' GetDateRange and cmbMode_SelectedValueChanged both branch on 0 versus anything else.
    ''' </summary>
    Private Sub FillModeCombo()
        Me.cmbMode.Items.Add(ExpertisApp.Traslate("Relativo a un mes"), 0)
        Me.cmbMode.Items.Add(ExpertisApp.Traslate("Relativo al mes actual"), 1)
    End Sub

    ''' <summary>
    ''' Adds 16 entries: values -4 to -1 for September to December with the "(Ant)" text, then 1 to
    ''' 12 for January to December. No entry has value 0.
    ''' </summary>
    Private Sub FillMonthsCombo()
        Me.cmbMonth.Items.Clear()

        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Septiembre (Ant)"), -4)
        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Octubre (Ant)"), -3)
        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Noviembre (Ant)"), -2)
        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Diciembre (Ant)"), -1)
        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Enero"), 1)
        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Febrero"), 2)
        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Marzo"), 3)
        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Abril"), 4)
        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Mayo"), 5)
        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Junio"), 6)
        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Julio"), 7)
        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Agosto"), 8)
        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Septiembre"), 9)
        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Octubre"), 10)
        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Noviembre"), 11)
        Me.cmbMonth.Items.Add(ExpertisApp.Traslate("Diciembre"), 12)


    End Sub

    ''' <summary>
    ''' Builds 13 entries ordered from 6 down to -6. Positive and negative values use different
    ''' text, 1 and -1 use the singular text, and 0 is the current year. For example, the second
    ''' loop adds -2 with the text "2" followed by the translated plural.
    ''' </summary>
    Private Sub FillYearsValueList()
        Dim wordToTraslate As String = ExpertisApp.Traslate("Años D")

        For wordtraslated365365 As Integer = 6 To 2 Step -1
            Me.vluRelativeYear.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem(wordtraslated365365, wordtraslated365365 & " " & wordToTraslate))
        Next
        wordToTraslate = ExpertisApp.Traslate("Año D")
        Me.vluRelativeYear.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem(1, "1" & " " & wordToTraslate))
        wordToTraslate = ExpertisApp.Traslate("Año actual")
        Me.vluRelativeYear.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem(0, wordToTraslate))
        wordToTraslate = ExpertisApp.Traslate("Año A")
        Me.vluRelativeYear.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem(-1, "1" & " " & wordToTraslate))
        wordToTraslate = ExpertisApp.Traslate("Años A")
        For wordtraslated365365 As Integer = 2 To 6
            Me.vluRelativeYear.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem((wordtraslated365365 * -1), wordtraslated365365 & " " & wordToTraslate))
        Next
    End Sub

    ''' <summary>
    ''' Same layout as the year list but from 11 down to -11, giving 23 entries with 0 as the
    ''' current month.
    ''' </summary>
    Private Sub FillMonthsValueList()
        Dim wordToTraslate As String = ExpertisApp.Traslate("meses D")

        For wordtraslated365365 As Integer = 11 To 2 Step -1
            Me.vluRelativeMonth.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem(wordtraslated365365, wordtraslated365365 & " " & wordToTraslate))
        Next
        wordToTraslate = ExpertisApp.Traslate("mes D")
        Me.vluRelativeMonth.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem(1, "1" & " " & wordToTraslate))
        wordToTraslate = ExpertisApp.Traslate("Mes actual")
        Me.vluRelativeMonth.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem(0, wordToTraslate))
        wordToTraslate = ExpertisApp.Traslate("mes A")
        Me.vluRelativeMonth.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem(-1, "1" & " " & wordToTraslate))
        wordToTraslate = ExpertisApp.Traslate("meses A")
        For wordtraslated365365 As Integer = 2 To 11
            Me.vluRelativeMonth.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem((wordtraslated365365 * -1), wordtraslated365365 & " " & wordToTraslate))
        Next
    End Sub

#End Region

#Region " Button Events "

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cancel = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel is not touched here, so OpenForm reports False and the caller can take DateRange.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.DateRange = Me.GetDateRange()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Setting Checked in FillForm also runs this handler whenever the value changes.
    ''' </summary>
    Private Sub chkUseMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseMonth.CheckedChanged
        Me.grpMonth.Enabled = Me.chkUseMonth.Checked
    End Sub

#End Region

    ''' <summary>
    ''' The year part is always built. The month part is attached only when the check box is ticked,
    ''' and is set to Nothing otherwise. For example, with mode 1 and a relative month of -3, Month
    ''' becomes -3; with mode 0 and March selected, Month becomes 3.
    ''' </summary>
    Private Function GetDateRange() As DateRange.DynamicDateRange
        Dim dateRange As DateRange.DynamicDateRange

        'Year
        Dim ddrYear As New DateRange.DDRYear
        ddrYear.NumberOfYears = Me.vluNumberOfYears.Value
        ddrYear.RelativeYear = Me.vluRelativeYear.Value

        dateRange = New DateRange.DynamicDateRange(ddrYear)

        If Me.chkUseMonth.Checked Then
            Dim ddrMonth As New DateRange.DDRMonth
            ddrMonth.Mode = Me.cmbMode.SelectedValue
            If ddrMonth.Mode = 0 Then
                ddrMonth.Month = Me.cmbMonth.SelectedValue
            Else
                ddrMonth.Month = Me.vluRelativeMonth.Value
            End If
            ddrMonth.NumberOfMonths = Me.vluNumberOfMonths.Value

            dateRange.Month = ddrMonth
        Else
            dateRange.Month = Nothing
        End If

        Return dateRange
    End Function

    ''' <summary>
    ''' Only one of the two month selectors is visible at a time, matching the mode that
    ''' GetDateRange will read. The handler runs when Initialize or FillForm change the mode.
    ''' </summary>
    Private Sub cmbMode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMode.SelectedValueChanged
        If Me.cmbMode.SelectedValue = 0 Then
            Me.cmbMonth.Visible = True
            Me.vluRelativeMonth.Visible = False
        Else
            Me.cmbMonth.Visible = False
            Me.vluRelativeMonth.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Closes without writing DateRange or changing the Cancel flag.
    ''' </summary>
    Private Sub btnQuitar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs during ShowDialog, after OpenForm has filled the lists, and applies translations to the
    ''' form's own controls.
    ''' </summary>
    Private Sub DateFilter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ExpertisApp.TraslateForm(Me)
    End Sub
End Class
