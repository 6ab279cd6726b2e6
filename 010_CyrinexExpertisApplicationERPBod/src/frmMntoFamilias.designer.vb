Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMntoFamilias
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

    Public WithEvents GridFamilia As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblIDTipo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtIDTipo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents ulDescTipo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridFamilia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMntoFamilias))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulDescTipo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDTipo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.GridFamilia = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel1.suspendlayout()
        Me.Panel2.suspendlayout()
        CType(Me.GridFamilia, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel2.Controls.Add(Me.ulDescTipo)
        Me.Panel2.Controls.Add(Me.lblIDTipo)
        Me.Panel2.Controls.Add(Me.txtIDTipo)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(600, 40)
        Me.Panel2.TabIndex = 18
        '
        'ulDescTipo
        '
        Me.ulDescTipo.Location = New System.Drawing.Point(159, 9)
        Me.ulDescTipo.Name = "ulDescTipo"
        Me.ulDescTipo.Size = New System.Drawing.Size(429, 21)
        Me.ulDescTipo.TabIndex = 21
        Me.ulDescTipo.UseMnemonic = False
        '
        'lblIDTipo
        '
        Me.lblIDTipo.Location = New System.Drawing.Point(11, 13)
        Me.lblIDTipo.Name = "lblIDTipo"
        Me.lblIDTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblIDTipo.TabIndex = 0
        Me.lblIDTipo.Text = "Tipo"
        '
        'txtIDTipo
        '
        Me.txtIDTipo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDTipo.Enabled = False
        Me.txtIDTipo.Location = New System.Drawing.Point(67, 9)
        Me.txtIDTipo.Name = "txtIDTipo"
        Me.txtIDTipo.Size = New System.Drawing.Size(88, 21)
        Me.txtIDTipo.TabIndex = 19
        '
        'GridFamilia
        '
        Me.GridFamilia.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridFamilia.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridFamilia_DesignTimeLayout.LayoutString = resources.GetString("GridFamilia_DesignTimeLayout.LayoutString")
        Me.GridFamilia.DesignTimeLayout = GridFamilia_DesignTimeLayout
        Me.GridFamilia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFamilia.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridFamilia.EntityName = ""
        Me.GridFamilia.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridFamilia.Location = New System.Drawing.Point(0, 40)
        Me.GridFamilia.Name = "GridFamilia"
        Me.GridFamilia.PrimaryDataFields = Nothing
        Me.GridFamilia.SecondaryDataFields = Nothing
        Me.GridFamilia.Size = New System.Drawing.Size(600, 213)
        Me.GridFamilia.TabIndex = 19
        Me.GridFamilia.Tag = "IdRec=4514:4515:4516:4517:;"
        Me.GridFamilia.ViewName = ""
        '
        'frmMntoFamilias
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(600, 309)
        Me.Controls.Add(Me.GridFamilia)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmMntoFamilias"
        Me.Text = "Mantenimiento Familias"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.GridFamilia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
