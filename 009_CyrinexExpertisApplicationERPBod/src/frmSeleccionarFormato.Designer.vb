Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeleccionarFormato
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
        Me.ulblDescFormato = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvIDFormato = New Cyrinex.Expertis.Engine.UI.AdvSearch()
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
        Me.FraMain.Controls.Add(Me.ulblDescFormato)
        Me.FraMain.Controls.Add(Me.AdvIDFormato)
        Me.FraMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMain.Location = New System.Drawing.Point(0, 0)
        Me.FraMain.Name = "FraMain"
        Me.FraMain.Size = New System.Drawing.Size(400, 75)
        Me.FraMain.TabIndex = 3
        Me.FraMain.TabStop = False
        Me.FraMain.Text = "Seleccione Formato"
        '
        'ulblDescFormato
        '
        Me.ulblDescFormato.Location = New System.Drawing.Point(152, 34)
        Me.ulblDescFormato.Name = "ulblDescFormato"
        Me.ulblDescFormato.Size = New System.Drawing.Size(237, 23)
        Me.ulblDescFormato.TabIndex = 4
        Me.ulblDescFormato.UseMnemonic = False
        '
        'AdvIDFormato
        '
        Me.AdvIDFormato.AcceptsReturn = True
        Me.AdvIDFormato.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFormato", Me.ulblDescFormato)})
        Me.AdvIDFormato.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDFormato.EntityName = "BdgFormato"
        Me.AdvIDFormato.Location = New System.Drawing.Point(12, 34)
        Me.AdvIDFormato.Name = "AdvIDFormato"
        Me.AdvIDFormato.SecondaryDataFields = "IDFormato"
        Me.AdvIDFormato.Size = New System.Drawing.Size(137, 23)
        Me.AdvIDFormato.TabIndex = 3
        '
        'frmSeleccionarFormato
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 123)
        Me.Controls.Add(Me.FraMain)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSeleccionarFormato"
        Me.Text = "Seleccionar Formato"
        Me.pnlBottom.ResumeLayout(False)
        Me.FraMain.ResumeLayout(False)
        Me.FraMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraMain As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ulblDescFormato As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDFormato As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
