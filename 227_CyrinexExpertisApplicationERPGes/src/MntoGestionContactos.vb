' Fills the sex combo box from an enum when the form loads at run time, and double-clicking a
' non-empty email field opens a mailto link.
Partial Class MntoGestionContactos

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Funciones - Subs Propias "
    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' At design time the designer must not bind run-time data.
        If Not Me.DesignMode Then
            LoadEnums()
        End If
    End Sub

    Private Sub LoadEnums()
        Me.cboSexo.DataSource = New Cyrinex.Expertis.Engine.UI.EnumData("enumtfSexo")
    End Sub

    Private Sub txtEmail_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.DoubleClick
        ' An empty address opens nothing.
        If Cyrinex.Expertis.Engine.[Global].Length(txtEmail.Text) > 0 Then
            System.Diagnostics.Process.Start("mailto:" & txtEmail.Text)
        End If
    End Sub

#End Region

End Class
