Partial Public Class frmMntoSubfamilias

#Region " CÛdigo generado por el DiseÒador de Windows Forms "

    Public WithEvents jngSubfamilia As Engine.UI.Grid
    Public WithEvents Panel1 As Engine.UI.Panel
    Public WithEvents CmbAceptar As Engine.UI.Button
    Public WithEvents cmbCancelar As Engine.UI.Button
    Public WithEvents Panel2 As Engine.UI.Panel
    Public WithEvents lblFwiIDFamilia As Engine.UI.Label
    Public WithEvents txtIDFamilia As Engine.UI.TextBox
    Public WithEvents ulDescFamilia As Engine.UI.UnderLineLabel

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el DiseÒador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jngSubfamilia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMntoSubfamilias))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulDescFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwiIDFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDFamilia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.jngSubfamilia = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel1.suspendlayout()
        Me.Panel2.suspendlayout()
        CType(Me.jngSubfamilia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Controls.Add(Me.CmbAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 253)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(600, 56)
        Me.Panel1.TabIndex = 1
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(306, 12)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(84, 32)
        Me.cmbCancelar.TabIndex = 7
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CmbAceptar.Location = New System.Drawing.Point(210, 12)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(84, 32)
        Me.CmbAceptar.TabIndex = 6
        Me.CmbAceptar.Text = "Aceptar"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ulDescFamilia)
        Me.Panel2.Controls.Add(Me.lblFwiIDFamilia)
        Me.Panel2.Controls.Add(Me.txtIDFamilia)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(600, 40)
        Me.Panel2.TabIndex = 18
        '
        'ulDescFamilia
        '
        Me.ulDescFamilia.Location = New System.Drawing.Point(159, 9)
        Me.ulDescFamilia.Name = "ulDescFamilia"
        Me.ulDescFamilia.Size = New System.Drawing.Size(429, 21)
        Me.ulDescFamilia.TabIndex = 21
        '
        'lblFwiIDFamilia
        '
        Me.lblFwiIDFamilia.Location = New System.Drawing.Point(11, 9)
        Me.lblFwiIDFamilia.Name = "lblFwiIDFamilia"
        Me.lblFwiIDFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFwiIDFamilia.TabIndex = 20
        Me.lblFwiIDFamilia.Text = "Familia"
        '
        'txtIDFamilia
        '
        Me.txtIDFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDFamilia.Enabled = False
        Me.txtIDFamilia.Location = New System.Drawing.Point(67, 9)
        Me.txtIDFamilia.Name = "txtIDFamilia"
        Me.txtIDFamilia.Size = New System.Drawing.Size(88, 21)
        Me.txtIDFamilia.TabIndex = 19
        '
        'jngSubfamilia
        '
        jngSubfamilia_DesignTimeLayout.LayoutString = resources.GetString("jngSubfamilia_DesignTimeLayout.LayoutString")
        Me.jngSubfamilia.DesignTimeLayout = jngSubfamilia_DesignTimeLayout
        Me.jngSubfamilia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngSubfamilia.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngSubfamilia.EntityName = ""
        Me.jngSubfamilia.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngSubfamilia.Location = New System.Drawing.Point(0, 40)
        Me.jngSubfamilia.Name = "jngSubfamilia"
        Me.jngSubfamilia.PrimaryDataFields = Nothing
        Me.jngSubfamilia.SecondaryDataFields = Nothing
        Me.jngSubfamilia.Size = New System.Drawing.Size(600, 213)
        Me.jngSubfamilia.TabIndex = 19
        Me.jngSubfamilia.Tag = "IdRec=4514:4515:4516:4517:;"
        Me.jngSubfamilia.ViewName = ""
        '
        'frmMntoSubfamilias
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(600, 309)
        Me.Controls.Add(Me.jngSubfamilia)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmMntoSubfamilias"
        Me.Text = "Mantenimiento Subfamilias"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.jngSubfamilia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
