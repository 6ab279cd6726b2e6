' Lets the user pick the start or end hour of the current production record, with Flags 0 meaning
' start and any other value meaning end. When the form is shown, it sets its title and shows the
' matching date from row 0 of the main form's dtOFControl. It then builds a grid of half-hour
' buttons and pre-fills txtHora with the current time. A button click or a typed entry fills
' txtHora. OK writes the hour into row 0, runs the business rule for that field, copies the rule's
' results back into the row and advances the action list.
Option Compare Text
Public Class frmSelHora
    Inherits ControlPrdNET.frmActionBase

#Region " Windows Form Designer generated code "


#End Region

#Region "Declaraciones"
    'Variables privadas
    Private Const cintCols As Integer = 8
    Private Const cintRows As Integer = 6

    ''' <summary>
    ''' One button per half hour: 8 columns by 6 rows gives 48 buttons, indices 0 to 47, which
    ''' covers a whole day.
    ''' </summary>
    Private mBotones(cintCols * cintRows - 1) As Boton
    ''' <summary>
    ''' Composite format using the "t" (short time) pattern of the current culture.
    ''' </summary>
    Private Const cstrFormatHora As String = "{0:t}"
    ''' <summary>
    ''' Index of the highlighted button. It starts at 0, so the first click clears the highlight of
    ''' button 0 before selecting the new one.
    ''' </summary>
    Private mlngBotonSelected As Integer

    Private Const cstrTitle As String = "Selección de la Hora"
    Private Const cstrTitleI As String = " de Inicio"
    Private Const cstrTitleF As String = " de Fin"

#End Region

#Region "Propiedades"

#End Region

#Region "Eventos"
    Private Sub frmSelHora_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.Icon = My.Resources.iFecha
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmSelHora_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub frmSelHora_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If Me.Flags = 0 Then
            lblTitle.Text = cstrTitle & cstrTitleI
            lblDia.Text = CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("FechaInicio")
        Else
            lblTitle.Text = cstrTitle & cstrTitleF
            lblDia.Text = CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("FechaFin")
        End If
        lblTitle.Visible = True
        Me.Text = lblTitle.Text

        'Crear el horario
        Me.CrearHorario()

        'Visualizar la hora actual
        txtHora.Text = String.Format(cstrFormatHora, Now)
    End Sub

    Private Sub btnOK_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim objBR As New Cyrinex.Expertis.Business.Produccion.OFControl
        Dim objBusinessData As Cyrinex.Expertis.Engine.BusinessData

        If Me.Flags = 0 Then
            ' CType converts the typed text to a Date with the current culture. Text that passed
            ' txtHora_Validating converts the same way.
            CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("HoraInicio") = CType(txtHora.Text, Date)
            ' BusinessData is built after the assignment, so it carries the new hour along with
            ' the rest of row 0 when the rule runs.
            objBusinessData = New Cyrinex.Expertis.Engine.BusinessData(CType(Me.ParentForm, frmMain).dtOFControl.Rows(0))
            objBR.ApplyBusinessRule("HoraInicio", CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("HoraInicio"), objBusinessData, Nothing)
        Else
            CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("HoraFin") = CType(txtHora.Text, Date)
            objBusinessData = New Cyrinex.Expertis.Engine.BusinessData(CType(Me.ParentForm, frmMain).dtOFControl.Rows(0))
            objBR.ApplyBusinessRule("HoraFin", CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("HoraFin"), objBusinessData, Nothing)
        End If

        ' Copies back only keys that are also columns of dtOFControl. This way, values the rule
        ' derived or changed reach the row, and any extra keys are ignored.
        For Each trdColumn As DataColumn In CType(Me.ParentForm, frmMain).dtOFControl.Columns
            If objBusinessData.ContainsKey(trdColumn.ColumnName) Then
                CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)(trdColumn.ColumnName) = objBusinessData(trdColumn.ColumnName)
            End If
        Next

        Me.Visible = False
        Me.ActionList.NextAction()
    End Sub

    Private Sub txtHora_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHora.Click
        CType(Me.ParentForm, frmMain).HideMenu()
    End Sub

    Private Sub txtHora_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHora.Validating
        Dim blnCancel As Boolean = False

        ' Empty text passes validation. Any other text must convert to a DateTime. e.Cancel is set
        ' in Finally, so a valid entry leaves it False.
        If Len(txtHora.Text) <> 0 Then
            Try
                Dim mdtHora As DateTime = CType(txtHora.Text, DateTime)
            Catch ex As Exception
                MsgBox("La hora no tiene un valor correcto", MsgBoxStyle.Critical)
                blnCancel = True
            Finally
                e.Cancel = blnCancel
            End Try
        End If
    End Sub

    Private Sub txtHora_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHora.KeyDown
        Dim cancelEventArgs As New System.ComponentModel.CancelEventArgs
        If (e.KeyCode = Keys.Enter) Then
            ' Enter runs the Validating handler directly with a fresh args object, so OK fires
            ' only for text that converts.
            Me.txtHora_Validating(txtHora, cancelEventArgs)
            If Not cancelEventArgs.Cancel Then
                btnOK_Click(btnOk, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Not wired with Handles. CrearHorario attaches it to every generated button with AddHandler.
    ''' </summary>
    Private Sub btnHora_Click(ByVal Sender As Object, ByVal e As System.EventArgs)
        Dim objBoton As Boton = CType(Sender, Boton)
        Dim lngIndice As Integer

        'Asignar la fecha al formulario
        txtHora.Text = objBoton.Caption

        'Cambiar los colores
        lngIndice = Array.IndexOf(mBotones, objBoton)
        ' Clears the previous highlight before recording the new index, so only one button shows
        ' as selected.
        mBotones(mlngBotonSelected).Selected = False
        mlngBotonSelected = lngIndice
        objBoton.Selected = True
    End Sub

    Private Sub CrearHorario()
        Dim objBoton As Boton
        Dim lngTop As Integer
        Dim lngLeft As Integer
        Dim lngWidth As Integer
        Dim lngHeight As Integer
        Dim lngI As Integer

        ' Splits the client width minus two 4-pixel margins into 8 columns. Assigning to Integer
        ' rounds the result, for example (808 - 8) / 8 = 100.
        lngWidth = (Me.ClientRectangle.Width - 2 * 4) / cintCols
        lngLeft = 4
        ' Divides by cintRows + 1 (7), so the six rows fill six sevenths of the panel height left
        ' after the margins.
        lngHeight = (pnlBody.Height - lngLeft - (2 * 4)) / (cintRows + 1)
        lngTop = 4

        For lngI = 0 To cintCols * cintRows - 1
            objBoton = New Boton
            ' Column is lngI Mod 8 and row is lngI \ 8. For example, lngI = 13 lands in column 5,
            ' row 1.
            objBoton.SetBounds(lngLeft + (lngI Mod cintCols) * lngWidth, lngTop + (lngI \ cintCols) * lngHeight, lngWidth, lngHeight)
            ' lngI / 48 is floating division, giving a fraction of a day. For example, 13/48 of a
            ' day is 6.5 hours, shown as 6:30 in the culture's short time, and 47 gives 23:30.
            objBoton.Caption = Date.FromOADate(lngI / 48).ToShortTimeString()

            mBotones.SetValue(objBoton, lngI)
            objBoton.Visible = True
            AddHandler objBoton.Click, AddressOf btnHora_Click
            pnlBody.Controls.Add(objBoton)
        Next

    End Sub

#End Region
End Class
