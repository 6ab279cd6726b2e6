' Lets the user pick a start or end date, either by typing it or by clicking a Monday-first month
' calendar of buttons, and writes it into the first row of the parent frmMain's dtOFControl table.
' When the form is shown it builds the button grid once and then fills it for the current month.
' The previous and next month buttons just refill the same grid. Confirming with OK or Enter runs
' the OFControl business rule for the chosen column, copies back the columns the rule returns,
' hides the form and advances the parent's ActionList.
Option Compare Text
Option Explicit On 

Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class frmSelFecha

    Inherits frmActionBase

    ''' <summary>
    ''' Month (1 to 12) and year the grid currently shows. btnDia_Click combines them with a button
    ''' caption to build the date.
    ''' </summary>
    Private mMonth As Integer
    Private mYear As Integer
    Private Const cintCols As Integer = 7
    Private Const cintRows As Integer = 7
    ''' <summary>
    ''' Day cells in grid order, six rows of seven. CrearCalendario fills indexes 0 to 41, and
    ''' LlenarCalendario captions, shows and hides them.
    ''' </summary>
    Private mBotones(48) As Boton
    ''' <summary>
    ''' Index in mBotones of the highlighted day, so btnDia_Click can clear it before marking
    ''' another.
    ''' </summary>
    Private mlngBotonSelected As Integer
    Private Const cstrTitle As String = "Selección de la Fecha"
    Private Const cstrTitleI As String = " de Inicio"
    Private Const cstrTitleF As String = " de Fin"

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub frmSelFecha_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.Icon = Resources.iFecha
    End Sub

    Private Sub frmSelFecha_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Maximizing here, before Shown, lets CrearCalendario size the buttons from the maximized
        ' client area.
        Me.WindowState = FormWindowState.Maximized
    End Sub

#End Region

    Private Sub frmSelFecha_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        If Me.Flags = 0 Then
            lblTitle.Text = cstrTitle & cstrTitleI
        Else
            lblTitle.Text = cstrTitle & cstrTitleF
        End If
        lblTitle.Visible = True

        Me.Text = lblTitle.Text

        ' The grid must exist before LlenarCalendario indexes into mBotones.
        CrearCalendario()

        mMonth = DateTime.Today.Month
        mYear = DateTime.Today.Year
        txtFecha.Text = DateTime.Today.ToShortDateString
        LlenarCalendario(mMonth, mYear)

    End Sub

    Private Sub btnOK_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Dim oBusinessHelper As New OFControl
        Dim oBusinessData As BusinessData
        Dim oColumn As DataColumn

        ' Flags 0 edits FechaInicio; any other value edits FechaFin.
        If Me.Flags = 0 Then
            CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("FechaInicio") = CDate(txtFecha.Text)
            oBusinessData = New BusinessData(CType(Me.ParentForm, frmMain).dtOFControl.Rows(0))
            oBusinessHelper.ApplyBusinessRule("FechaInicio", CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("FechaInicio"), oBusinessData, Nothing)
        Else
            CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("FechaFin") = CDate(txtFecha.Text)
            oBusinessData = New BusinessData(CType(Me.ParentForm, frmMain).dtOFControl.Rows(0))
            oBusinessHelper.ApplyBusinessRule("FechaFin", CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("FechaFin"), oBusinessData, Nothing)
        End If

        ' The rule may change other fields, so each table column that appears in oBusinessData is
        ' copied back into the row.
        For Each oColumn In CType(Me.ParentForm, frmMain).dtOFControl.Columns
            If oBusinessData.ContainsKey(oColumn.ColumnName) Then
                CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)(oColumn.ColumnName) = oBusinessData(oColumn.ColumnName)
            End If
        Next

        Me.Visible = False
        Me.ActionList.NextAction()

    End Sub

    Private Sub txtFecha_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFecha.Click
        CType(Me.ParentForm, frmMain).HideMenu()
    End Sub

    Private Sub txtFecha_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFecha.Validating

        Dim d As Date
        Dim lbCancel As Boolean = False

        ' An empty box passes validation.
        If Len(txtFecha.Text) = 0 Then Exit Sub

        Try
            d = CDate(txtFecha.Text)
        Catch Excepcion As Exception
            MsgBox("La fecha no tiene un valor correcto", MsgBoxStyle.Critical)
            lbCancel = True
        Finally
            ' Setting Cancel keeps focus in the box until the text converts to a date.
            e.Cancel = lbCancel
        End Try

    End Sub

    Private Sub txtFecha_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFecha.KeyDown

        Dim Cancel As New System.ComponentModel.CancelEventArgs

        ' Enter runs the same validation with a fresh CancelEventArgs and confirms only if it was
        ' not cancelled.
        If e.KeyCode = Keys.Enter Then
            txtFecha_Validating(txtFecha, Cancel)
            If Not Cancel.Cancel Then btnOK_Click(btnOk, Nothing)
        End If

    End Sub

    Private Sub btnMesAnt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMesAnt.Click

        mMonth -= 1
        ' Stepping back from January wraps to December of the previous year, so 1/2024 becomes
        ' 12/2023.
        If mMonth = 0 Then
            mMonth = 12
            mYear -= 1
        End If

        LlenarCalendario(mMonth, mYear)

    End Sub

    Private Sub btnMesSgte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMesSgte.Click

        mMonth += 1
        ' Stepping forward from December wraps to January of the next year.
        If mMonth = 13 Then
            mMonth = 1
            mYear += 1
        End If

        LlenarCalendario(mMonth, mYear)

    End Sub

    Private Sub btnDia_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)

        Dim bot As Boton = CType(Sender, Boton)
        Dim n As Integer
        Dim dFecha As Date

        ' The caption holds the day number written by LlenarCalendario.
        dFecha = New Date(mYear, mMonth, CType(bot.Caption, Integer))
        txtFecha.Text = dFecha.ToShortDateString

        ' Swap the highlight from the previously selected cell to the clicked one.
        n = Array.IndexOf(mBotones, bot)
        mBotones(mlngBotonSelected).Selected = False
        mlngBotonSelected = n
        bot.Selected = True

    End Sub

    Private Sub CrearCalendario()

        Dim i As Integer
        Dim objCultureInfo As System.Globalization.CultureInfo
        Dim lngWidth As Integer
        Dim lngHeight As Integer
        Dim lngSeparacionVertical As Integer
        Dim botTemp As Boton

        ' For example, a client width of 708 gives 100-pixel columns starting at x=4. A panel
        ' height of 812 gives (812-12)/8 = 100-pixel rows, with the header row 50 tall.
        lngWidth = CInt((Me.ClientRectangle.Width - 8) / cintCols)
        lngSeparacionVertical = 4
        lngHeight = CInt((Me.pnlCalendario.Height - lngSeparacionVertical - 8) / (cintRows + 1))

        objCultureInfo = System.Globalization.CultureInfo.CurrentCulture

        For i = 0 To cintRows * cintCols - 1

            botTemp = New Boton

            ' The first seven buttons are weekday headers at half height, named Monday-first
            ' through DevolverDia. They get no click handler and are not stored in mBotones.
            If i < cintCols Then
                botTemp.SetBounds(4 + (i Mod cintCols) * lngWidth, _
                  lngSeparacionVertical + (i \ cintCols) * lngHeight, lngWidth, CInt(lngHeight / 2))
                botTemp.Caption = objCultureInfo.DateTimeFormat.AbbreviatedDayNames( _
                    DevolverDia(i, False)).ToUpper
            Else

                botTemp.SetBounds(4 + (i Mod cintCols) * lngWidth, _
                                    lngSeparacionVertical + (i \ cintCols) * lngHeight, lngWidth, lngHeight)

                AddHandler botTemp.Click, AddressOf btnDia_Click

                ' Day buttons are stored shifted by seven, so mBotones(0) is the first day cell.
                mBotones.SetValue(botTemp, i - cintCols)
            End If

            botTemp.Visible = True
            Me.pnlCalendario.Controls.Add(botTemp)

        Next

        btnMesAnt.Visible = True
        btnMesSgte.Visible = True
        lblMesAño.Visible = True

    End Sub

    Private Sub LlenarCalendario(ByVal lngMonth As Integer, ByVal lngYear As Integer)

        Dim objDateTime As DateTime
        Dim objCultureInfo As System.Globalization.CultureInfo
        Dim intRow As Integer
        Dim intWeekDayOfFirstDay As Integer
        Dim intCantDays As Integer
        Dim intToday As Integer

        objDateTime = New DateTime(lngYear, lngMonth, 1)
        ' Converts DayOfWeek to a Monday-first column. A month starting on Wednesday (3) gives
        ' column 2, so cells 0 and 1 are hidden.
        intWeekDayOfFirstDay = DevolverDia(CType(objDateTime.DayOfWeek, Integer), True)

        objDateTime = New DateTime(lngYear, lngMonth, 1)
        ' The last day of the month is the first of the next month minus one day, for example 29
        ' for February 2024.
        intCantDays = CType(objDateTime.AddMonths(1).AddDays(-1).Day, Integer)
        intToday = DateTime.Today.Day

        For intRow = 0 To intWeekDayOfFirstDay - 1
            mBotones(intRow).Visible = False
        Next

        For intRow = intWeekDayOfFirstDay To intWeekDayOfFirstDay + intCantDays - 1
            mBotones(intRow).Caption = CType(intRow - intWeekDayOfFirstDay + 1, String)
            ' Highlights the cell whose number equals today's day of the month, in whichever month
            ' is shown.
            If CType(mBotones(intRow).Caption, Double) = CType(intToday, String) Then
                mBotones(intRow).Selected = True
                mlngBotonSelected = intRow
            Else
                mBotones(intRow).Selected = False
            End If
            mBotones(intRow).Visible = True
        Next

        ' Hides the trailing cells up to index 41. With an offset of 6 and 31 days, the last day
        ' lands at index 36, so six rows always suffice.
        For intRow = intWeekDayOfFirstDay + intCantDays To cintCols * (cintRows - 1) - 1
            mBotones(intRow).Visible = False
        Next

        objCultureInfo = System.Globalization.CultureInfo.CurrentCulture
        ' MonthNames is zero-based, hence the minus one.
        lblMesAño.Text = objCultureInfo.DateTimeFormat.MonthNames(lngMonth - 1).ToUpper & vbCrLf & CType(lngYear, String)

    End Sub

    ''' <summary>
    ''' Forward, maps grid column to DayOfWeek: column 0 gives 1 (Monday) and column 6 gives 0
    ''' (Sunday). Inverse undoes this: Sunday 0 gives 6, and every other day subtracts one.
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

End Class
