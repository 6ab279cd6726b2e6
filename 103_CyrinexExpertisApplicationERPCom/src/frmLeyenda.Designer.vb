<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLeyenda
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblLeyenda = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.SuspendLayout()
        '
        'LblLeyenda
        '
        Me.LblLeyenda.Location = New System.Drawing.Point(12, 12)
        Me.LblLeyenda.Name = "LblLeyenda"
        Me.LblLeyenda.Size = New System.Drawing.Size(360, 90)
        Me.LblLeyenda.TabIndex = 0
        Me.LblLeyenda.Text = "Cada vencimiento nuevo necesita Fecha Vencimiento, Forma Pago e Importe Vencimiento A." & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Mientras la suma de los vencimientos no llegue al importe inicial, se añade una línea con la diferencia." & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Al aceptar, el vencimiento inicial se elimina y se crean los nuevos."
        '
        'BtnCerrar
        '
        Me.BtnCerrar.Location = New System.Drawing.Point(145, 110)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(94, 29)
        Me.BtnCerrar.TabIndex = 1
        Me.BtnCerrar.Text = "&Cerrar"
        '
        'frmLeyenda
        '
        Me.ClientSize = New System.Drawing.Size(384, 150)
        Me.Controls.Add(Me.BtnCerrar)
        Me.Controls.Add(Me.LblLeyenda)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLeyenda"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Leyenda"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblLeyenda As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnCerrar As Cyrinex.Expertis.Engine.UI.Button
End Class
