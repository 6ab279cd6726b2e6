Partial Class frmCuentaPerdidas
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el siguiente procedimiento es necesario para el Diseñador de Windows Forms
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmCuenta As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents AdvIDCContable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIDCContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ULblIDCContable As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmCuenta = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvIDCContable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblIDCContable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblIDCContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmCuenta.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(152, 3)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(89, 35)
        Me.BtnAceptar.TabIndex = 3
        Me.BtnAceptar.Text = "Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(248, 3)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(89, 35)
        Me.BtnCancelar.TabIndex = 4
        Me.BtnCancelar.Text = "Cancelar"
        '
        'FrmCuenta
        '
        Me.FrmCuenta.Controls.Add(Me.AdvIDCContable)
        Me.FrmCuenta.Controls.Add(Me.LblIDCContable)
        Me.FrmCuenta.Controls.Add(Me.ULblIDCContable)
        Me.FrmCuenta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCuenta.Location = New System.Drawing.Point(0, 0)
        Me.FrmCuenta.Name = "FrmCuenta"
        Me.FrmCuenta.Size = New System.Drawing.Size(488, 54)
        Me.FrmCuenta.TabIndex = 0
        Me.FrmCuenta.TabStop = False
        Me.FrmCuenta.Tag = "IdRec=0;"
        Me.FrmCuenta.Text = "Cuenta Contable de Pérdidas"
        '
        'AdvIDCContable
        '
        Me.AdvIDCContable.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.ULblIDCContable)})
        Me.AdvIDCContable.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCContable.EntityName = "PlanContable"
        Me.AdvIDCContable.Location = New System.Drawing.Point(112, 24)
        Me.AdvIDCContable.Name = "AdvIDCContable"
        Me.AdvIDCContable.SecondaryDataFields = "IDCContable"
        Me.AdvIDCContable.Size = New System.Drawing.Size(120, 23)
        Me.AdvIDCContable.TabIndex = 1
        '
        'ULblIDCContable
        '
        Me.ULblIDCContable.Location = New System.Drawing.Point(240, 24)
        Me.ULblIDCContable.Name = "ULblIDCContable"
        Me.ULblIDCContable.Size = New System.Drawing.Size(224, 21)
        Me.ULblIDCContable.TabIndex = 7
        '
        'LblIDCContable
        '
        Me.LblIDCContable.Location = New System.Drawing.Point(6, 29)
        Me.LblIDCContable.Name = "LblIDCContable"
        Me.LblIDCContable.Size = New System.Drawing.Size(101, 13)
        Me.LblIDCContable.TabIndex = 6
        Me.LblIDCContable.Tag = "IdRec=4918;"
        Me.LblIDCContable.Text = "Cuenta Pérdidas"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnAceptar)
        Me.Panel1.Controls.Add(Me.BtnCancelar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 54)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(488, 44)
        Me.Panel1.TabIndex = 2
        '
        'frmCuentaPerdidas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(488, 98)
        Me.Controls.Add(Me.FrmCuenta)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCuentaPerdidas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cuenta de Pérdidas del Inmovilizado"
        Me.FrmCuenta.ResumeLayout(False)
        Me.FrmCuenta.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
