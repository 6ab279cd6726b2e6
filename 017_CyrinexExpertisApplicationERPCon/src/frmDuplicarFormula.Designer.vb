<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDuplicarFormula

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDuplicarFormula))
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FraNuevosDatos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtDescFormula = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtIDFormula = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDescFormula = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIdentificador = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraNuevosDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.Location = New System.Drawing.Point(479, 150)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 28)
        Me.cmdCancelar.TabIndex = 5
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
        Me.cmdAceptar.Location = New System.Drawing.Point(391, 150)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(80, 28)
        Me.cmdAceptar.TabIndex = 4
        Me.cmdAceptar.Text = "Aceptar"
        '
        'FraNuevosDatos
        '
        Me.FraNuevosDatos.Controls.Add(Me.txtDescFormula)
        Me.FraNuevosDatos.Controls.Add(Me.txtIDFormula)
        Me.FraNuevosDatos.Controls.Add(Me.lblDescFormula)
        Me.FraNuevosDatos.Controls.Add(Me.lblIdentificador)
        Me.FraNuevosDatos.Controls.Add(Me.lblTexto)
        Me.FraNuevosDatos.Location = New System.Drawing.Point(3, 2)
        Me.FraNuevosDatos.Name = "FraNuevosDatos"
        Me.FraNuevosDatos.Size = New System.Drawing.Size(556, 131)
        Me.FraNuevosDatos.TabIndex = 3
        Me.FraNuevosDatos.TabStop = False
        Me.FraNuevosDatos.Text = "Datos Nueva Fórmula"
        '
        'txtDescFormula
        '
        Me.txtDescFormula.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescFormula.Location = New System.Drawing.Point(108, 88)
        Me.txtDescFormula.MaxLength = 100
        Me.txtDescFormula.Name = "txtDescFormula"
        Me.txtDescFormula.Size = New System.Drawing.Size(440, 21)
        Me.txtDescFormula.TabIndex = 4
        '
        'txtIDFormula
        '
        Me.txtIDFormula.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDFormula.Location = New System.Drawing.Point(108, 60)
        Me.txtIDFormula.MaxLength = 25
        Me.txtIDFormula.Name = "txtIDFormula"
        Me.txtIDFormula.Size = New System.Drawing.Size(172, 21)
        Me.txtIDFormula.TabIndex = 3
        '
        'lblDescFormula
        '
        Me.lblDescFormula.Location = New System.Drawing.Point(15, 92)
        Me.lblDescFormula.Name = "lblDescFormula"
        Me.lblDescFormula.Size = New System.Drawing.Size(89, 13)
        Me.lblDescFormula.TabIndex = 2
        Me.lblDescFormula.Text = "Desc. Fórmula"
        '
        'lblIdentificador
        '
        Me.lblIdentificador.Location = New System.Drawing.Point(15, 64)
        Me.lblIdentificador.Name = "lblIdentificador"
        Me.lblIdentificador.Size = New System.Drawing.Size(75, 13)
        Me.lblIdentificador.TabIndex = 1
        Me.lblIdentificador.Text = "ID. Fórmula"
        '
        'lblTexto
        '
        Me.lblTexto.Location = New System.Drawing.Point(12, 28)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(374, 13)
        Me.lblTexto.TabIndex = 0
        Me.lblTexto.Text = "Introduzca el Identificador y la Descripción de la nueva Fórmula"
        '
        'frmDuplicarFormula
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(568, 184)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.FraNuevosDatos)
        Me.Name = "frmDuplicarFormula"
        Me.Text = "Duplicar Fórmula"
        Me.FraNuevosDatos.ResumeLayout(False)
        Me.FraNuevosDatos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraNuevosDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtDescFormula As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIDFormula As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescFormula As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdentificador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTexto As Cyrinex.Expertis.Engine.UI.Label

End Class
