<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmResetClose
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmResetClose))
        Me.SplContButtons = New System.Windows.Forms.SplitContainer
        Me.BtnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnReinicar = New Cyrinex.Expertis.Engine.UI.Button
        Me.SplContButtons.Panel1.SuspendLayout()
        Me.SplContButtons.Panel2.SuspendLayout()
        Me.SplContButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplContButtons
        '
        Me.SplContButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplContButtons.IsSplitterFixed = True
        Me.SplContButtons.Location = New System.Drawing.Point(0, 0)
        Me.SplContButtons.Name = "SplContButtons"
        '
        'SplContButtons.Panel1
        '
        Me.SplContButtons.Panel1.Controls.Add(Me.BtnReinicar)
        '
        'SplContButtons.Panel2
        '
        Me.SplContButtons.Panel2.Controls.Add(Me.BtnCerrar)
        Me.SplContButtons.Size = New System.Drawing.Size(241, 62)
        Me.SplContButtons.SplitterDistance = 120
        Me.SplContButtons.TabIndex = 0
        '
        'BtnCerrar
        '
        Me.BtnCerrar.ActiveFormatStyle.BackColorAlphaMode = Janus.Windows.UI.AlphaMode.TotallyTransparent
        Me.BtnCerrar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCerrar.Icon = CType(resources.GetObject("BtnCerrar.Icon"), System.Drawing.Icon)
        Me.BtnCerrar.ImageSize = New System.Drawing.Size(32, 32)
        Me.BtnCerrar.Location = New System.Drawing.Point(0, 0)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(117, 62)
        Me.BtnCerrar.StateStyles.FormatStyle.BackColorAlphaMode = Janus.Windows.UI.AlphaMode.TotallyTransparent
        Me.BtnCerrar.TabIndex = 0
        Me.BtnCerrar.ToolTipText = "Parar la ejecución de las Acciones"
        '
        'BtnReinicar
        '
        Me.BtnReinicar.ActiveFormatStyle.BackColorAlphaMode = Janus.Windows.UI.AlphaMode.TotallyTransparent
        Me.BtnReinicar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnReinicar.Icon = CType(resources.GetObject("BtnReinicar.Icon"), System.Drawing.Icon)
        Me.BtnReinicar.ImageSize = New System.Drawing.Size(32, 32)
        Me.BtnReinicar.Location = New System.Drawing.Point(0, 0)
        Me.BtnReinicar.Name = "BtnReinicar"
        Me.BtnReinicar.Size = New System.Drawing.Size(120, 62)
        Me.BtnReinicar.StateStyles.FormatStyle.BackColor = System.Drawing.Color.Transparent
        Me.BtnReinicar.StateStyles.FormatStyle.BackColorAlphaMode = Janus.Windows.UI.AlphaMode.TotallyTransparent
        Me.BtnReinicar.TabIndex = 1
        Me.BtnReinicar.ToolTipText = "Reiniciar las Acciones y empezar por la 0"
        '
        'FrmResetClose
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(241, 62)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplContButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmResetClose"
        Me.Opacity = 0.75
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.TopMost = True
        Me.SplContButtons.Panel1.ResumeLayout(False)
        Me.SplContButtons.Panel2.ResumeLayout(False)
        Me.SplContButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplContButtons As System.Windows.Forms.SplitContainer
    Friend WithEvents BtnReinicar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCerrar As Cyrinex.Expertis.Engine.UI.Button
End Class
