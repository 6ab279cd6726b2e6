Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeleccionarPartidaEstadistica
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraMain = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblIDPartidaEstadistica = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblDescPartidaEstadistica = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDPartidaEstadistica = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.pnlBottom.suspendlayout()
        Me.FraMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 75)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(400, 48)
        Me.pnlBottom.TabIndex = 2
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(212, 9)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(86, 27)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(99, 9)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(86, 27)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'FraMain
        '
        Me.FraMain.Controls.Add(Me.lblIDPartidaEstadistica)
        Me.FraMain.Controls.Add(Me.ulblDescPartidaEstadistica)
        Me.FraMain.Controls.Add(Me.AdvIDPartidaEstadistica)
        Me.FraMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMain.Location = New System.Drawing.Point(0, 0)
        Me.FraMain.Name = "FraMain"
        Me.FraMain.Size = New System.Drawing.Size(400, 75)
        Me.FraMain.TabIndex = 3
        Me.FraMain.TabStop = False
        Me.FraMain.Text = "Seleccione Partida"
        '
        'lblIDPartidaEstadistica
        '
        Me.lblIDPartidaEstadistica.Location = New System.Drawing.Point(14, 39)
        Me.lblIDPartidaEstadistica.Name = "lblIDPartidaEstadistica"
        Me.lblIDPartidaEstadistica.Size = New System.Drawing.Size(47, 13)
        Me.lblIDPartidaEstadistica.TabIndex = 5
        Me.lblIDPartidaEstadistica.Text = "Partida"
        '
        'ulblDescPartidaEstadistica
        '
        Me.ulblDescPartidaEstadistica.Location = New System.Drawing.Point(152, 34)
        Me.ulblDescPartidaEstadistica.Name = "ulblDescPartidaEstadistica"
        Me.ulblDescPartidaEstadistica.Size = New System.Drawing.Size(237, 23)
        Me.ulblDescPartidaEstadistica.TabIndex = 4
        Me.ulblDescPartidaEstadistica.UseMnemonic = False
        '
        'AdvIDPartidaEstadistica
        '
        Me.AdvIDPartidaEstadistica.AcceptsReturn = True
        Me.AdvIDPartidaEstadistica.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescPartidaEstadistica", Me.ulblDescPartidaEstadistica)})
        Me.AdvIDPartidaEstadistica.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDPartidaEstadistica.EntityName = "PartidaEstadistica"
        Me.AdvIDPartidaEstadistica.Location = New System.Drawing.Point(65, 34)
        Me.AdvIDPartidaEstadistica.Name = "AdvIDPartidaEstadistica"
        Me.AdvIDPartidaEstadistica.SecondaryDataFields = "IDPartidaEstadistica"
        Me.AdvIDPartidaEstadistica.Size = New System.Drawing.Size(84, 23)
        Me.AdvIDPartidaEstadistica.TabIndex = 3
        '
        'frmSeleccionarPartidaEstadistica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 123)
        Me.Controls.Add(Me.FraMain)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSeleccionarPartidaEstadistica"
        Me.Text = "Seleccionar Partida Estadística"
        Me.pnlBottom.ResumeLayout(False)
        Me.FraMain.ResumeLayout(False)
        Me.FraMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraMain As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblIDPartidaEstadistica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulblDescPartidaEstadistica As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDPartidaEstadistica As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
