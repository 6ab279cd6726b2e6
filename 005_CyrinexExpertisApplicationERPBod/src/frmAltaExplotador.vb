''' <summary>
''' A grower's new vineyards' operator (BdgCartillista's "Crear explotador"): its code and name, which 064's
''' BdgCartillista.CrearExplotador writes.
''' </summary>
Public Class frmAltaExplotador
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Friend WithEvents txtIDExplotador As System.Windows.Forms.TextBox
    Friend WithEvents txtDescExplotador As System.Windows.Forms.TextBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        txtIDExplotador = New System.Windows.Forms.TextBox With {.Name = "txtIDExplotador", .MaxLength = 25, .Location = New Point(115, 12), .Size = New Size(120, 21)}
        txtDescExplotador = New System.Windows.Forms.TextBox With {.Name = "txtDescExplotador", .MaxLength = 100, .Location = New Point(115, 38), .Size = New Size(260, 21)}
        cmdAceptar = New System.Windows.Forms.Button With {.Name = "cmdAceptar", .Text = "Aceptar", .Location = New Point(219, 72)}
        cmdCancelar = New System.Windows.Forms.Button With {.Name = "cmdCancelar", .Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Location = New Point(300, 72)}
        Me.Controls.AddRange(New Control() {New System.Windows.Forms.Label With {.Text = "Explotador", .Location = New Point(12, 15), .Size = New Size(100, 16)},
                                            New System.Windows.Forms.Label With {.Text = "Descripción", .Location = New Point(12, 41), .Size = New Size(100, 16)},
                                            txtIDExplotador, txtDescExplotador, cmdAceptar, cmdCancelar})
        Me.AcceptButton = cmdAceptar
        Me.CancelButton = cmdCancelar
        Me.ClientSize = New Size(390, 106)
        Me.Name = "frmAltaExplotador"
        Me.Text = "Crear Explotador"
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    Public ReadOnly Property IDExplotador() As String
        Get
            Return txtIDExplotador.Text.Trim
        End Get
    End Property
    Public Property DescExplotador() As String
        Get
            Return txtDescExplotador.Text.Trim
        End Get
        Set(ByVal value As String)
            txtDescExplotador.Text = value
        End Set
    End Property

    ''' <summary>An operator needs its code; the dialog stays open without one.</summary>
    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If Length(IDExplotador) = 0 Then
            ExpertisApp.GenerateMessage("El Explotador es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

End Class
