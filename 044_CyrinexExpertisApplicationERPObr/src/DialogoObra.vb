''' <summary>
''' The plain layout of the projects screen's dialogs: a column of captioned fields above the
''' Aceptar and Cancelar buttons.
''' </summary>
Public Class DialogoObra
    Inherits System.Windows.Forms.Form

    Private ReadOnly mCampos As New TableLayoutPanel
    Protected WithEvents btnAceptar As New System.Windows.Forms.Button
    Protected WithEvents btnCancelar As New System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ClientSize = New System.Drawing.Size(460, 320)
        mCampos.Dock = DockStyle.Fill
        mCampos.ColumnCount = 2
        mCampos.AutoScroll = True
        Dim pnlBotones As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34, .FlowDirection = FlowDirection.RightToLeft}
        btnAceptar.Name = "btnAceptar" : btnAceptar.Text = "Aceptar" : btnAceptar.DialogResult = DialogResult.OK
        btnCancelar.Name = "btnCancelar" : btnCancelar.Text = "Cancelar" : btnCancelar.DialogResult = DialogResult.Cancel
        pnlBotones.Controls.Add(btnCancelar)
        pnlBotones.Controls.Add(btnAceptar)
        Me.Controls.Add(mCampos)
        Me.Controls.Add(pnlBotones)
        Me.AcceptButton = btnAceptar
        Me.CancelButton = btnCancelar
    End Sub

    ''' <summary>Adds a field under its caption; the control keeps its name for the callers.</summary>
    Protected Sub AddCampo(ByVal titulo As String, ByVal nombre As String, ByVal control As Control)
        control.Name = nombre
        control.Width = 260
        mCampos.Controls.Add(New System.Windows.Forms.Label With {.Text = titulo, .AutoSize = True})
        mCampos.Controls.Add(control)
    End Sub

    ''' <summary>A number typed in a text box (0 when empty or not a number).</summary>
    Protected Shared Function Numero(ByVal txt As System.Windows.Forms.TextBox) As Double
        Dim d As Double
        If Double.TryParse(txt.Text, d) Then Return d
        Return 0
    End Function

End Class
