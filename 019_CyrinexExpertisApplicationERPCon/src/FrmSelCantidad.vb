' A numeric keypad dialog that builds a quantity as text in TxtCantidad and returns it through
' Cantidad. Physical keys are mapped onto the on-screen buttons with PerformClick, so keyboard and
' mouse input both run through one shared click handler. That handler appends digits, adds a
' single comma, toggles the sign, removes the last character, or closes the dialog. Callers read
' Cantidad after the dialog closes.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class FrmSelCantidad
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Holds the result. It stays 0 until Aceptar sets it, and Cancelar sets it back to 0.
    ''' </summary>
    Dim MDblCantidad As Double
#Region "Properties"
    Public ReadOnly Property Cantidad() As Double
        Get
            Return MDblCantidad
        End Get
    End Property
#End Region

#Region "Form"

    ''' <summary>
    ''' Escape and F12 both cancel. F11 focuses Aceptar before clicking it.
    ''' </summary>
    Private Sub FrmSelCantidad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.NumPad1
                BtnNum1.PerformClick()
            Case Keys.NumPad2
                BtnNum2.PerformClick()
            Case Keys.NumPad3
                BtnNum3.PerformClick()
            Case Keys.NumPad4
                BtnNum4.PerformClick()
            Case Keys.NumPad5
                BtnNum5.PerformClick()
            Case Keys.NumPad6
                BtnNum6.PerformClick()
            Case Keys.NumPad7
                BtnNum7.PerformClick()
            Case Keys.NumPad8
                BtnNum8.PerformClick()
            Case Keys.NumPad9
                BtnNum9.PerformClick()
            Case Keys.NumPad0
                BtnNum0.PerformClick()
            Case Keys.Decimal
                BtnComa.PerformClick()
            Case Keys.Subtract
                BtnSigno.PerformClick()
            Case Keys.F11
                BtnAceptar.Focus()
                BtnAceptar.PerformClick()
            Case Keys.F12
                BtnCancelar.PerformClick()
            Case Keys.Escape
                BtnCancelar.PerformClick()
            Case Keys.Enter
                BtnAceptar.PerformClick()
            Case Keys.Back, Keys.Delete
                ' Back and Delete reset the whole entry to "0", unlike BtnClear, which removes
                ' only the last character.
                TxtCantidad.Text = 0

        End Select
    End Sub

    Private Sub FrmSelCantidad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Fuente As New Font("Times New Roman", 20, FontStyle.Bold)

        TxtCantidad.Font = Fuente
        TxtCantidad.ForeColor = Color.DodgerBlue
        ' Starting from "0" keeps the text parseable by the sign toggle and by Aceptar.
        If Length(TxtCantidad.Text) = 0 Then
            TxtCantidad.Text = 0
        End If

        Dim fntButtons As New Font("Verdana", 18, FontStyle.Bold)
        ' These four loops cast every child to Button, so those panels are expected to hold only
        ' buttons; PnlOptions is filtered by type instead.
        For Each btn As Button In PnlButtons1.Controls
            btn.Font = fntButtons
        Next
        For Each btn As Button In PnlButtons2.Controls
            btn.Font = fntButtons
        Next
        For Each btn As Button In PnlButtons3.Controls
            btn.Font = fntButtons
        Next
        For Each btn As Button In PnlButtons4.Controls
            btn.Font = fntButtons
        Next
        For Each ctl As Control In PnlOptions.Controls
            If TypeOf ctl Is Button Then
                ctl.Font = fntButtons
            End If
        Next

    End Sub
#End Region

#Region "(Sub) Botones"
    Private Sub BtnNumeros_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNum9.Click, BtnNum8.Click, BtnNum7.Click, BtnNum6.Click, BtnNum5.Click, BtnNum4.Click, BtnNum3.Click, BtnNum2.Click, BtnNum1.Click, BtnNum0.Click, BtnComa.Click, BtnClear.Click, BtnSigno.Click, BtnAceptar.Click, BtnCancelar.Click
        Dim pos As Integer

        Select Case sender.Name
            Case "BtnNum1", "BtnNum2", "BtnNum3", "BtnNum4", "BtnNum5", "BtnNum6", "BtnNum7", "BtnNum8", "BtnNum9", "BtnNum0"
                ' The digit comes from the button's Tag. The lone "0" is dropped first, so
                ' pressing 5 gives "5" rather than "05", while "12" followed by 3 gives "123".
                If TxtCantidad.Text = "0" Then TxtCantidad.Text = String.Empty
                TxtCantidad.Text &= sender.tag
            Case "BtnComa"
                ' Only one comma is allowed as the decimal separator; further presses are ignored.
                pos = TxtCantidad.Text.IndexOf(",")
                If pos = -1 Then
                    TxtCantidad.Text += ","
                End If
            Case "BtnSigno"
                ' The text is compared numerically. A positive value gets a "-" prefix, while zero
                ' or a negative value goes through Abs, so "-7" becomes "7" and "0" stays "0".
                If TxtCantidad.Text > 0 Then
                    TxtCantidad.Text = "-" + TxtCantidad.Text
                Else
                    TxtCantidad.Text = Math.Abs(CDbl(TxtCantidad.Text))
                End If
            Case "BtnClear"
                If TxtCantidad.Text.Length > 0 Then
                    TxtCantidad.Text = Strings.Left(TxtCantidad.Text, TxtCantidad.Text.Length - 1)
                    ' Removing the digit from "-5" leaves "-", which is reset to "0" so the text
                    ' stays a number.
                    If TxtCantidad.Text.Length = 0 OrElse TxtCantidad.Text = "-" Then TxtCantidad.Text = "0"
                End If
            Case "BtnAceptar"
                ' The entry is rounded to two decimals. Setting DialogResult closes the modal
                ' dialog.
                MDblCantidad = Math.Round(CDbl(TxtCantidad.Text), 2)
                DialogResult = Windows.Forms.DialogResult.OK
            Case "BtnCancelar"
                MDblCantidad = 0
                DialogResult = Windows.Forms.DialogResult.Cancel
        End Select

        ' Focus returns to the text box after every button, with the caret at the end, so further
        ' typing appends.
        TxtCantidad.Focus()
        TxtCantidad.Select(TxtCantidad.Text.Length, 0)
    End Sub

#End Region
End Class
