' Dialog that asks for a new password twice for the user name passed to the constructor and closes
' with OK only when both entries are equal. The caller reads Password afterwards, which returns
' the first box. The two boxes share the same styling and focus colours, and an optional splash
' image sets the form's background and size when it loads.
Imports System.IO

Public Class NewPassword

	Public Sub New(ByVal UserName As String)
		'Lamada necesaria por el Diseñador de Windows Forms.
		InitializeComponent()
		'inicializar componentes despúes de esta llamada.

		txtNewPwd2.BackColor = UI.Settings.TextBoxBackColor
		' Both boxes get the same flat look from the UI settings so they match the rest of the
		' application.
		txtNewPwd2.AutoScrollMargin = New Size(0, 0)
		txtNewPwd2.AutoScrollMinSize = New Size(0, 0)
		txtNewPwd2.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
		txtNewPwd2.FlatBorderColor = UI.Settings.FlatBorderColor
		txtNewPwd2.Font = UI.Settings.TextBoxFont
		txtNewPwd2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
		'
		txtNewPwd1.BackColor = UI.Settings.TextBoxBackColor
		txtNewPwd1.AutoScrollMargin = New Size(0, 0)
		txtNewPwd1.AutoScrollMinSize = New Size(0, 0)
		txtNewPwd1.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
		txtNewPwd1.FlatBorderColor = UI.Settings.FlatBorderColor
		txtNewPwd1.Font = UI.Settings.TextBoxFont
		txtNewPwd1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far

		lblUserName.Text = UserName
	End Sub

	''' <summary>
	''' The two entries are only checked against each other in the OK handler, so this value is
	''' confirmed only after the dialog returns OK.
	''' </summary>
	Public ReadOnly Property Password() As String
		Get
			Return txtNewPwd1.Text
		End Get
	End Property

	Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		'Cargamos la imagen
		txtNewPwd1.Text = Nothing
		txtNewPwd2.Text = Nothing
		' Both boxes are emptied on every load, so a reshown dialog never keeps an earlier entry.
		txtNewPwd1.Focus()

		Dim imagename As String = IO.Path.Combine(ExpertisApp.DefaultImagePath, "SplashImage.png")
        If File.Exists(imagename) Then
            ' The loaded image is copied into a new Bitmap so the file is released when this block
            ' disposes it. The form is then sized to the image.
            Using img As Image = Image.FromFile(imagename)
            Me.BackgroundImage = New Bitmap(img)
            Me.Width = img.Width
            Me.Height = img.Height
            End Using
        End If
	End Sub

	Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
		' The two texts must be equal, which includes both being empty. On a mismatch an error is
		' shown and the dialog stays open.
		If (Len(txtNewPwd1.Text) = 0 AndAlso Len(txtNewPwd1.Text) <> 0) OrElse txtNewPwd1.Text = txtNewPwd2.Text Then
			Me.DialogResult = Windows.Forms.DialogResult.OK
			Me.Close()
		Else
            MessageBox.Show("Las contraseñas introducidas no coinciden.", Resources.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
		End If
	End Sub

	''' <summary>
	''' The focused box is highlighted, and the LostFocus handler restores the normal colour.
	''' </summary>
	Private Sub txtPwd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewPwd1.GotFocus, txtNewPwd2.GotFocus
		CType(sender, Janus.Windows.GridEX.EditControls.EditBox).BackColor = UI.Settings.GotFocusColor
	End Sub

	Private Sub txtPwd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewPwd1.LostFocus, txtNewPwd2.LostFocus
		CType(sender, Janus.Windows.GridEX.EditControls.EditBox).BackColor = UI.Settings.TextBoxBackColor
	End Sub

	Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
		' Returning True swallows Alt+F4, so the keyboard shortcut cannot close the dialog.
		If keyData = (Keys.Alt Or Keys.F4) Then
			Return True
		Else
			Return MyBase.ProcessDialogKey(keyData)
		End If
	End Function
End Class
