<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportarCaracteristicas
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents rbtActualizar As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtSobreescribir As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents lblTexto As Cyrinex.Expertis.Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmImportarCaracteristicas))
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.rbtActualizar = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtSobreescribir = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.SuspendLayout()
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.Location = New System.Drawing.Point(276, 124)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 28)
        Me.cmdCancelar.TabIndex = 4
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
        Me.cmdAceptar.Location = New System.Drawing.Point(188, 124)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(80, 28)
        Me.cmdAceptar.TabIndex = 3
        Me.cmdAceptar.Text = "Aceptar"
        '
        'rbtActualizar
        '
        Me.rbtActualizar.Checked = True
        Me.rbtActualizar.Location = New System.Drawing.Point(52, 47)
        Me.rbtActualizar.Name = "rbtActualizar"
        Me.rbtActualizar.Size = New System.Drawing.Size(300, 24)
        Me.rbtActualizar.TabIndex = 5
        Me.rbtActualizar.TabStop = True
        Me.rbtActualizar.Text = "Actualizar (Agregar nuevas Características)"
        '
        'rbtSobreescribir
        '
        Me.rbtSobreescribir.Location = New System.Drawing.Point(52, 76)
        Me.rbtSobreescribir.Name = "rbtSobreescribir"
        Me.rbtSobreescribir.Size = New System.Drawing.Size(120, 24)
        Me.rbtSobreescribir.TabIndex = 6
        Me.rbtSobreescribir.Text = "Sobreescribir"
        '
        'lblTexto
        '
        Me.lblTexto.Location = New System.Drawing.Point(16, 20)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(279, 17)
        Me.lblTexto.TabIndex = 7
        Me.lblTexto.Text = "Se importarán las características de la Familia  ."
        '
        'frmImportarCaracteristicas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(368, 161)
        Me.Controls.Add(Me.lblTexto)
        Me.Controls.Add(Me.rbtSobreescribir)
        Me.Controls.Add(Me.rbtActualizar)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmImportarCaracteristicas"
        Me.Text = "Importar Características"
        Me.ResumeLayout(False)

    End Sub

End Class
