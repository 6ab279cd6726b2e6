''' <summary>
''' The company an evaluation grouping, factor type, factor or value is copied to, asked for when
''' the company evaluations screen (MntoEvalAgrupEmpresa) has none chosen. A company is needed to
''' accept.
''' </summary>
Partial Public Class frmNuevaEmpresa

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        If Engine.Global.Length(advIDEmpresa.Text) = 0 Then
            ExpertisApp.GenerateMessage("La Empresa es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = DialogResult.None
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

End Class
