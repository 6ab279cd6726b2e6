' Provides a numeric pad, usable from the keyboard or by clicking labels, that collects a digit
' code and returns it through Codigo once the dialog is accepted. Key presses go to the KeyDown
' handler and label clicks go to one shared click handler. Both append digits, clear, accept or
' cancel, and both end by setting DialogResult. With ModoHora on, MStrCodigoHora keeps up to four
' raw digits while TxtCodigo shows them as HH:MM. Each handler therefore restores the raw digits
' into the box, edits them, clamps hours and minutes, saves them back and redraws the formatted
' time.
Option Compare Text

Public Class frmTeclado

#Region "Declaraciones de variables"
    ''' <summary>
    ''' Value returned through Codigo; it is only assigned when the dialog is accepted by Enter,
    ''' Alt+A or the ACEP label.
    ''' </summary>
    Private MStrCodigo As String
    ''' <summary>
    ''' Hour-mode flag, read at the start and end of every input handler.
    ''' </summary>
    Private MBlnHora As Boolean
    ''' <summary>
    ''' Raw time digits in hour mode, with no colon and at most four (HHMM), such as "2359" while
    ''' the box shows "23:59".
    ''' </summary>
    Private MStrCodigoHora As String
    ''' <summary>
    ''' Fonts are created on first activation and reused afterwards, then released when the form is
    ''' disposed.
    ''' </summary>
    Private MFntCodigo As Font
    Private MFntAcciones As Font
#End Region

#Region "Propiedades"
    ''' <summary>
    ''' In hour mode this holds the raw digits, such as "0730", not the formatted "07:30".
    ''' </summary>
    Public ReadOnly Property Codigo() As String
        Get
            Return MStrCodigo
        End Get
    End Property
    ''' <summary>
    ''' Takes effect from the next key or click, since both input handlers test it each time.
    ''' </summary>
    Public WriteOnly Property ModoHora() As Boolean
        Set(ByVal Value As Boolean)
            MBlnHora = Value
        End Set
    End Property
#End Region


#Region "Eventos del formulario"

    Private Sub frmTeclado_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim objFont As Font
        Dim objControl As Control

        ' Activated fires every time the form regains focus, so the fonts are built only on the
        ' first pass.
        If MFntCodigo Is Nothing Then
            MFntCodigo = New Font("Verdana", 20, FontStyle.Bold)
            MFntAcciones = New Font("Verdana", 16, FontStyle.Bold)
        End If

        objFont = MFntCodigo
        Me.TxtCodigo.Font = objFont
        ' Every control inside PnlButtons gets the large code font.
        For Each objControl In Me.PnlButtons.Controls
            objControl.Font = objFont
        Next

        objFont = MFntAcciones
        Me.LblAceptar.Font = objFont
        Me.LblCancelar.Font = objFont

        Me.TxtCodigo.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' Releases the fonts created in Activated and clears the fields.
    ''' </summary>
    Private Sub frmTeclado_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If MFntCodigo IsNot Nothing Then
            MFntCodigo.Dispose()
            MFntCodigo = Nothing
        End If
        If MFntAcciones IsNot Nothing Then
            MFntAcciones.Dispose()
            MFntAcciones = Nothing
        End If
    End Sub

    Private Sub frmTeclado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The box holds formatted HH:MM text, so the raw digits are put back first and the edits
        ' below work on plain digits.
        If MBlnHora Then
            Me.TxtCodigo.Text = MStrCodigoHora
        End If

        Select Case e.KeyCode
            Case Keys.NumPad0, Keys.D0, Keys.NumPad0, Keys.D0
                ' In hour mode CancelInsert blocks a fifth digit.
                If Not Me.CancelInsert() Then
                    Me.TxtCodigo.Text &= "0"
                End If
            Case Keys.NumPad1, Keys.D1, Keys.NumPad1, Keys.D1
                If Not Me.CancelInsert() Then
                    Me.TxtCodigo.Text &= "1"
                End If
            Case Keys.NumPad2, Keys.D2, Keys.NumPad2, Keys.D2
                If Not Me.CancelInsert() Then
                    Me.TxtCodigo.Text &= "2"
                End If
            Case Keys.NumPad3, Keys.D3, Keys.NumPad3, Keys.D3
                If Not Me.CancelInsert() Then
                    Me.TxtCodigo.Text &= "3"
                End If
            Case Keys.NumPad4, Keys.D4, Keys.NumPad4, Keys.D4
                If Not Me.CancelInsert() Then
                    Me.TxtCodigo.Text &= "4"
                End If
            Case Keys.NumPad5, Keys.D5, Keys.NumPad5, Keys.D5
                If Not Me.CancelInsert() Then
                    Me.TxtCodigo.Text &= "5"
                End If
            Case Keys.NumPad6, Keys.D6, Keys.NumPad6, Keys.D6
                If Not Me.CancelInsert() Then
                    Me.TxtCodigo.Text &= "6"
                End If
            Case Keys.NumPad7, Keys.D7, Keys.NumPad7, Keys.D7
                If Not Me.CancelInsert() Then
                    Me.TxtCodigo.Text &= "7"
                End If
            Case Keys.NumPad8, Keys.D8, Keys.NumPad8, Keys.D8
                If Not Me.CancelInsert() Then
                    Me.TxtCodigo.Text &= "8"
                End If
            Case Keys.NumPad9, Keys.D9, Keys.NumPad9, Keys.D9
                If Not Me.CancelInsert() Then
                    Me.TxtCodigo.Text &= "9"
                End If
            Case Keys.Enter, Keys.Return, Keys.A
                ' Enter or Return accepts. In hour mode the raw digits are returned rather than
                ' the box text.
                If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Return Then
                    If MBlnHora Then
                        Me.MStrCodigo = Me.MStrCodigoHora
                    Else
                        Me.MStrCodigo = Me.TxtCodigo.Text
                    End If
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                ElseIf e.Alt Then
                    Me.MStrCodigo = Me.TxtCodigo.Text
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case Keys.Clear, Keys.Delete
                Me.TxtCodigo.Text = String.Empty
            Case Keys.Back
                ' An empty box is left untouched.
                If Me.TxtCodigo.Text.Length > 0 Then
                    Me.TxtCodigo.Text = Strings.Left(Me.TxtCodigo.Text, Me.TxtCodigo.Text.Length - 1)
                End If
        End Select

        ' Clamps before saving. For example, raw "75" has hour 75, which is above 23, so it
        ' becomes "23"; raw "2389" has minutes 89, which is above 59, so it becomes "2359".
        If MBlnHora Then
            Select Case Me.TxtCodigo.Text.Length
                Case 2
                    If CInt(Me.TxtCodigo.Text) > 23 Then
                        Me.TxtCodigo.Text = CStr(23)
                    End If
                Case 4
                    If CInt(Strings.Right(Me.TxtCodigo.Text, 2)) > 59 Then
                        Me.TxtCodigo.Text = Strings.Left(Me.TxtCodigo.Text, 2) & "59"
                    End If
            End Select

            ' Saved before formatting so that the next input starts again from plain digits.
            Me.MStrCodigoHora = Me.TxtCodigo.Text

            ' Formats for display: "7" becomes "07:00", "23" becomes "23:00", "238" becomes
            ' "23:08" and "2359" becomes "23:59". Length 0 leaves the box empty.
            Select Case Me.TxtCodigo.Text.Length
                Case 1
                    Me.TxtCodigo.Text = "0" & Me.TxtCodigo.Text & ":00"
                Case 2
                    If CInt(Me.TxtCodigo.Text) > 23 Then
                        Me.TxtCodigo.Text = CStr(23)
                    End If
                    Me.TxtCodigo.Text = Me.TxtCodigo.Text & ":00"
                Case 3
                    Me.TxtCodigo.Text = Strings.Left(Me.TxtCodigo.Text, 2) & ":0" & Strings.Right(Me.TxtCodigo.Text, 1)
                Case 4
                    If CInt(Strings.Right(Me.TxtCodigo.Text, 2)) > 59 Then
                        Me.TxtCodigo.Text = Strings.Left(Me.TxtCodigo.Text, 2) & "59"
                    End If
                    Me.TxtCodigo.Text = Strings.Left(Me.TxtCodigo.Text, 2) & ":" & Strings.Right(Me.TxtCodigo.Text, 2)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' One handler serves every pad label, and the label's Tag chooses the action.
    ''' </summary>
    Private Sub Lbl0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl7.Click, Lbl4.Click, Lbl9.Click, Lbl8.Click, LblClear.Click, Lbl0.Click, Lbl3.Click, Lbl2.Click, Lbl1.Click, Lbl6.Click, Lbl5.Click, LblCancelar.Click, LblAceptar.Click
        Dim Tag As Object
        Dim blnNumero As Boolean
        If MBlnHora Then
            Me.TxtCodigo.Text = Me.MStrCodigoHora
        End If
        Tag = DirectCast(sender, Cyrinex.Expertis.Engine.UI.Label).Tag
        ' Option Compare Text makes these Tag comparisons, and the Select below, case-insensitive.
        If (Tag = "0" OrElse _
                Tag = "1" OrElse _
                Tag = "2" OrElse _
                Tag = "3" OrElse _
                Tag = "4" OrElse _
                Tag = "5" OrElse _
                Tag = "6" OrElse _
                Tag = "7" OrElse _
                Tag = "8" OrElse _
                Tag = "9") Then
            blnNumero = True
        Else
            blnNumero = False
        End If
        If blnNumero Then
            If Not Me.CancelInsert() Then
                Me.TxtCodigo.Text &= DirectCast(sender, Cyrinex.Expertis.Engine.UI.Label).Tag
            End If
        Else
            Select Case Tag
                ' ACEP accepts exactly like Enter, CAN cancels, and CL empties the box. Any other
                ' tag does nothing here.
                Case "ACEP"
                    If MBlnHora Then
                        Me.MStrCodigo = Me.MStrCodigoHora
                    Else
                        Me.MStrCodigo = Me.TxtCodigo.Text
                    End If
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Case "CAN"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "CL"
                    Me.TxtCodigo.Text = String.Empty
            End Select
        End If

        ' Uses the same clamp, save and format steps as the KeyDown handler, so a click and a key
        ' press leave the same state.
        If MBlnHora Then
            Select Case Me.TxtCodigo.Text.Length
                Case 2
                    If CInt(Me.TxtCodigo.Text) > 23 Then
                        Me.TxtCodigo.Text = CStr(23)
                    End If
                Case 4
                    If CInt(Strings.Right(Me.TxtCodigo.Text, 2)) > 59 Then
                        Me.TxtCodigo.Text = Strings.Left(Me.TxtCodigo.Text, 2) & "59"
                    End If
            End Select

            Me.MStrCodigoHora = Me.TxtCodigo.Text

            Select Case Me.TxtCodigo.Text.Length
                Case 1
                    Me.TxtCodigo.Text = "0" & Me.TxtCodigo.Text & ":00"
                Case 2
                    If CInt(Me.TxtCodigo.Text) > 23 Then
                        Me.TxtCodigo.Text = CStr(23)
                    End If
                    Me.TxtCodigo.Text = Me.TxtCodigo.Text & ":00"
                Case 3
                    Me.TxtCodigo.Text = Strings.Left(Me.TxtCodigo.Text, 2) & ":0" & Strings.Right(Me.TxtCodigo.Text, 1)
                Case 4
                    If CInt(Strings.Right(Me.TxtCodigo.Text, 2)) > 59 Then
                        Me.TxtCodigo.Text = Strings.Left(Me.TxtCodigo.Text, 2) & "59"
                    End If
                    Me.TxtCodigo.Text = Strings.Left(Me.TxtCodigo.Text, 2) & ":" & Strings.Right(Me.TxtCodigo.Text, 2)
            End Select
        End If
    End Sub
#End Region

#Region "Funciones privadas"
    ''' <summary>
    ''' Returns True only in hour mode when four raw digits are already held, which stops both
    ''' handlers from appending more digits.
    ''' </summary>
    Private Function CancelInsert() As Boolean
        Return (Me.MBlnHora AndAlso Cyrinex.Expertis.Engine.[Global].Length(Me.MStrCodigoHora) = 4)
    End Function
#End Region
End Class
