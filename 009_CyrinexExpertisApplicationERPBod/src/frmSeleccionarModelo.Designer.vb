<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeleccionarModelo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraMain = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblDescModelo2 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblDescModelo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDModelo2 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDModelo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.pnlBottom.suspendlayout()
        Me.FraMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 89)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(394, 48)
        Me.pnlBottom.TabIndex = 1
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
        Me.FraMain.Controls.Add(Me.lblDestino)
        Me.FraMain.Controls.Add(Me.lblOrigen)
        Me.FraMain.Controls.Add(Me.ulblDescModelo2)
        Me.FraMain.Controls.Add(Me.ulblDescModelo)
        Me.FraMain.Controls.Add(Me.AdvIDModelo2)
        Me.FraMain.Controls.Add(Me.AdvIDModelo)
        Me.FraMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMain.Location = New System.Drawing.Point(0, 0)
        Me.FraMain.Name = "FraMain"
        Me.FraMain.Size = New System.Drawing.Size(394, 89)
        Me.FraMain.TabIndex = 2
        Me.FraMain.TabStop = False
        Me.FraMain.Text = "Seleccione Modelo"
        '
        'lblDestino
        '
        Me.lblDestino.Location = New System.Drawing.Point(10, 63)
        Me.lblDestino.Name = "lblDestino"
        Me.lblDestino.Size = New System.Drawing.Size(50, 13)
        Me.lblDestino.TabIndex = 6
        Me.lblDestino.Text = "Destino"
        '
        'lblOrigen
        '
        Me.lblOrigen.Location = New System.Drawing.Point(10, 34)
        Me.lblOrigen.Name = "lblOrigen"
        Me.lblOrigen.Size = New System.Drawing.Size(47, 13)
        Me.lblOrigen.TabIndex = 5
        Me.lblOrigen.Text = "Modelo"
        '
        'ulblDescModelo2
        '
        Me.ulblDescModelo2.Location = New System.Drawing.Point(148, 58)
        Me.ulblDescModelo2.Name = "ulblDescModelo2"
        Me.ulblDescModelo2.Size = New System.Drawing.Size(237, 23)
        Me.ulblDescModelo2.TabIndex = 4
        '
        'ulblDescModelo
        '
        Me.ulblDescModelo.Location = New System.Drawing.Point(148, 29)
        Me.ulblDescModelo.Name = "ulblDescModelo"
        Me.ulblDescModelo.Size = New System.Drawing.Size(237, 23)
        Me.ulblDescModelo.TabIndex = 4
        '
        'AdvIDModelo2
        '
        Me.AdvIDModelo2.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescModelo", Me.ulblDescModelo2)})
        Me.AdvIDModelo2.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDModelo2.EntityName = "BdgModelo"
        Me.AdvIDModelo2.Location = New System.Drawing.Point(61, 58)
        Me.AdvIDModelo2.Name = "AdvIDModelo2"
        Me.AdvIDModelo2.SecondaryDataFields = "IDModelo"
        Me.AdvIDModelo2.Size = New System.Drawing.Size(84, 23)
        Me.AdvIDModelo2.TabIndex = 3
        '
        'AdvIDModelo
        '
        Me.AdvIDModelo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescModelo", Me.ulblDescModelo)})
        Me.AdvIDModelo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDModelo.EntityName = "BdgModelo"
        Me.AdvIDModelo.Location = New System.Drawing.Point(61, 29)
        Me.AdvIDModelo.Name = "AdvIDModelo"
        Me.AdvIDModelo.SecondaryDataFields = "IDModelo"
        Me.AdvIDModelo.Size = New System.Drawing.Size(84, 23)
        Me.AdvIDModelo.TabIndex = 3
        '
        'frmSeleccionarModelo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 137)
        Me.Controls.Add(Me.FraMain)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSeleccionarModelo"
        Me.Text = "Seleccionar Modelo"
        Me.pnlBottom.ResumeLayout(False)
        Me.FraMain.ResumeLayout(False)
        Me.FraMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraMain As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ulblDescModelo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDModelo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulblDescModelo2 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDModelo2 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOrigen As Cyrinex.Expertis.Engine.UI.Label
End Class
