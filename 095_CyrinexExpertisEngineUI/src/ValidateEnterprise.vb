' Modal dialog that asks for an enterprise code, showing the host name and an explanatory message.
' It closes with an OK result only when the code field is not empty. The field's colors and font
' come from Settings, and its focus handlers switch the background between the focus color and the
' normal color. Alt+F4 is swallowed, so that shortcut cannot close the form.
Imports Cyrinex.Expertis.Engine.UI.My

Friend Class ValidateEnterprise

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.Text = My.Resources.ProductName
        ' Same color that LostFocus restores.
        txtEnterpriseCode.BackColor = Settings.TextBoxBackColor
        txtEnterpriseCode.AutoScrollMargin = New System.Drawing.Size(0, 0)
        txtEnterpriseCode.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        txtEnterpriseCode.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        txtEnterpriseCode.FlatBorderColor = Settings.FlatBorderColor
        txtEnterpriseCode.Font = Settings.TextBoxFont
        txtEnterpriseCode.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    End Sub

    Private Sub Splash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblHostName.Text = ExpertisApp.HostName
        Me.lblInfo.Text = "Para utilizar este servicio debe registrar su código de empresa. Si no posee este código consulte con su " _
            & "proveedor de servicios."
        Me.txtEnterpriseCode.Focus()
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Only emptiness is checked, so any text passes, even a single space.
        If String.IsNullOrEmpty(txtEnterpriseCode.Text) Then
            MessageBox.Show("El código de empresa no es válido.", My.Resources.ProductName, _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Setting DialogResult before Close lets the caller of ShowDialog see OK. On error the
            ' form stays open.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    
    Private Sub txtUser_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtEnterpriseCode.GotFocus
        txtEnterpriseCode.BackColor = Settings.GotFocusColor
    End Sub

    Private Sub txtUser_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtEnterpriseCode.LostFocus
        txtEnterpriseCode.BackColor = Settings.TextBoxBackColor
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Returning True marks Alt+F4 as handled so the base never closes the form. Other keys go
        ' to the base.
        If keyData = (Keys.Alt Or Keys.F4) Then
            Return True
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

End Class
