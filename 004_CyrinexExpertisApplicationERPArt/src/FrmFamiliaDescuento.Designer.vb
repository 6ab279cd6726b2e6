<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFamiliaDescuento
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
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents WLFraDescuentos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFwiDto2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiDto2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFwiDto3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiDto3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFwiDto1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiDto1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFwiIDFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescFamilia As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents txtIDFamilia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents CmbBorrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.WLFraDescuentos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblFwiDto2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiDto2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblFwiDto3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiDto3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblFwiDto1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiDto1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.CmbBorrar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.CmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.ulDescFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.txtIDFamilia = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblFwiIDFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Panel1.suspendlayout()
        Me.WLFraDescuentos.SuspendLayout()
        Me.Panel2.suspendlayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.WLFraDescuentos)
        Me.Panel1.Controls.Add(Me.CmbBorrar)
        Me.Panel1.Controls.Add(Me.CmbCancelar)
        Me.Panel1.Controls.Add(Me.CmbAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(456, 120)
        Me.Panel1.TabIndex = 16
        '
        'WLFraDescuentos
        '
        Me.WLFraDescuentos.Controls.Add(Me.lblFwiDto2)
        Me.WLFraDescuentos.Controls.Add(Me.FwiDto2)
        Me.WLFraDescuentos.Controls.Add(Me.lblFwiDto3)
        Me.WLFraDescuentos.Controls.Add(Me.FwiDto3)
        Me.WLFraDescuentos.Controls.Add(Me.lblFwiDto1)
        Me.WLFraDescuentos.Controls.Add(Me.FwiDto1)
        Me.WLFraDescuentos.Location = New System.Drawing.Point(13, 8)
        Me.WLFraDescuentos.Name = "WLFraDescuentos"
        Me.WLFraDescuentos.Size = New System.Drawing.Size(431, 64)
        Me.WLFraDescuentos.TabIndex = 14
        Me.WLFraDescuentos.TabStop = False
        Me.WLFraDescuentos.Text = "Descuentos"
        '
        'lblFwiDto2
        '
        Me.lblFwiDto2.Location = New System.Drawing.Point(154, 26)
        Me.lblFwiDto2.Name = "lblFwiDto2"
        Me.lblFwiDto2.Size = New System.Drawing.Size(40, 17)
        Me.lblFwiDto2.TabIndex = 17
        Me.lblFwiDto2.Text = "Dto. 2"
        '
        'FwiDto2
        '
        Me.FwiDto2.Location = New System.Drawing.Point(208, 26)
        Me.FwiDto2.Name = "FwiDto2"
        Me.FwiDto2.Size = New System.Drawing.Size(65, 21)
        Me.FwiDto2.TabIndex = 15
        '
        'lblFwiDto3
        '
        Me.lblFwiDto3.Location = New System.Drawing.Point(296, 26)
        Me.lblFwiDto3.Name = "lblFwiDto3"
        Me.lblFwiDto3.Size = New System.Drawing.Size(40, 17)
        Me.lblFwiDto3.TabIndex = 18
        Me.lblFwiDto3.Text = "Dto. 3"
        '
        'FwiDto3
        '
        Me.FwiDto3.Location = New System.Drawing.Point(350, 26)
        Me.FwiDto3.Name = "FwiDto3"
        Me.FwiDto3.Size = New System.Drawing.Size(65, 21)
        Me.FwiDto3.TabIndex = 16
        '
        'lblFwiDto1
        '
        Me.lblFwiDto1.Location = New System.Drawing.Point(15, 26)
        Me.lblFwiDto1.Name = "lblFwiDto1"
        Me.lblFwiDto1.Size = New System.Drawing.Size(40, 17)
        Me.lblFwiDto1.TabIndex = 19
        Me.lblFwiDto1.Text = "Dto. 1"
        '
        'FwiDto1
        '
        Me.FwiDto1.Location = New System.Drawing.Point(69, 26)
        Me.FwiDto1.Name = "FwiDto1"
        Me.FwiDto1.Size = New System.Drawing.Size(65, 21)
        Me.FwiDto1.TabIndex = 14
        '
        'CmbBorrar
        '
        Me.CmbBorrar.Location = New System.Drawing.Point(76, 80)
        Me.CmbBorrar.Name = "CmbBorrar"
        Me.CmbBorrar.Size = New System.Drawing.Size(98, 29)
        Me.CmbBorrar.TabIndex = 13
        Me.CmbBorrar.Text = "Borrar"
        '
        'CmbCancelar
        '
        Me.CmbCancelar.Location = New System.Drawing.Point(283, 80)
        Me.CmbCancelar.Name = "CmbCancelar"
        Me.CmbCancelar.Size = New System.Drawing.Size(98, 29)
        Me.CmbCancelar.TabIndex = 12
        Me.CmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(179, 80)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(98, 29)
        Me.CmbAceptar.TabIndex = 11
        Me.CmbAceptar.Text = "Aceptar"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ulDescFamilia)
        Me.Panel2.Controls.Add(Me.txtIDFamilia)
        Me.Panel2.Controls.Add(Me.lblFwiIDFamilia)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(456, 37)
        Me.Panel2.TabIndex = 17
        '
        'ulDescFamilia
        '
        Me.ulDescFamilia.Location = New System.Drawing.Point(158, 8)
        Me.ulDescFamilia.Name = "ulDescFamilia"
        Me.ulDescFamilia.Size = New System.Drawing.Size(290, 21)
        Me.ulDescFamilia.TabIndex = 24
        '
        'txtIDFamilia
        '
        Me.txtIDFamilia.Enabled = False
        Me.txtIDFamilia.Location = New System.Drawing.Point(69, 8)
        Me.txtIDFamilia.Name = "txtIDFamilia"
        Me.txtIDFamilia.Size = New System.Drawing.Size(88, 21)
        Me.txtIDFamilia.TabIndex = 23
        '
        'lblFwiIDFamilia
        '
        Me.lblFwiIDFamilia.Location = New System.Drawing.Point(14, 8)
        Me.lblFwiIDFamilia.Name = "lblFwiIDFamilia"
        Me.lblFwiIDFamilia.Size = New System.Drawing.Size(45, 17)
        Me.lblFwiIDFamilia.TabIndex = 20
        Me.lblFwiIDFamilia.Text = "Familia"
        '
        'FrmFamiliaDescuento
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(456, 157)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFamiliaDescuento"
        Me.Text = "Descuentos por Familia"
        Me.Panel1.ResumeLayout(False)
        Me.WLFraDescuentos.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
