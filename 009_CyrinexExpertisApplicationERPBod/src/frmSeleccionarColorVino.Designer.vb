Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeleccionarColorVino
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
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FraMain = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblIDColorVino = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulblDescColorVino = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvIDColorVino = New Cyrinex.Expertis.Engine.UI.AdvSearch()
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
        Me.FraMain.Controls.Add(Me.lblIDColorVino)
        Me.FraMain.Controls.Add(Me.ulblDescColorVino)
        Me.FraMain.Controls.Add(Me.AdvIDColorVino)
        Me.FraMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMain.Location = New System.Drawing.Point(0, 0)
        Me.FraMain.Name = "FraMain"
        Me.FraMain.Size = New System.Drawing.Size(400, 75)
        Me.FraMain.TabIndex = 3
        Me.FraMain.TabStop = False
        Me.FraMain.Text = "Seleccione Color"
        '
        'lblIDColorVino
        '
        Me.lblIDColorVino.Location = New System.Drawing.Point(14, 39)
        Me.lblIDColorVino.Name = "lblIDColorVino"
        Me.lblIDColorVino.Size = New System.Drawing.Size(38, 13)
        Me.lblIDColorVino.TabIndex = 5
        Me.lblIDColorVino.Text = "Color"
        '
        'ulblDescColorVino
        '
        Me.ulblDescColorVino.Location = New System.Drawing.Point(152, 34)
        Me.ulblDescColorVino.Name = "ulblDescColorVino"
        Me.ulblDescColorVino.Size = New System.Drawing.Size(237, 23)
        Me.ulblDescColorVino.TabIndex = 4
        Me.ulblDescColorVino.UseMnemonic = False
        '
        'AdvIDColorVino
        '
        Me.AdvIDColorVino.AcceptsReturn = True
        Me.AdvIDColorVino.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescColorVino", Me.ulblDescColorVino)})
        Me.AdvIDColorVino.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDColorVino.EntityName = "BdgColorVino"
        Me.AdvIDColorVino.Location = New System.Drawing.Point(65, 34)
        Me.AdvIDColorVino.Name = "AdvIDColorVino"
        Me.AdvIDColorVino.SecondaryDataFields = "IDColorVino"
        Me.AdvIDColorVino.Size = New System.Drawing.Size(84, 23)
        Me.AdvIDColorVino.TabIndex = 3
        '
        'frmSeleccionarColorVino
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 123)
        Me.Controls.Add(Me.FraMain)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSeleccionarColorVino"
        Me.Text = "Seleccionar Color del Vino"
        Me.pnlBottom.ResumeLayout(False)
        Me.FraMain.ResumeLayout(False)
        Me.FraMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraMain As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblIDColorVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulblDescColorVino As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDColorVino As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
