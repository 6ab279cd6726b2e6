<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEspArticulo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEspArticulo))
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtIDArticulo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WLFrame1.SuspendLayout()
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid.EntityName = "SolicitudEspecificacion"
        Me.Grid.Location = New System.Drawing.Point(6, 68)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Reverse
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(316, 148)
        Me.Grid.TabIndex = 1
        Me.Grid.Tag = "IdRec=4427:7291:5190:;"
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "tbSolicitudEspecificacion"
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.lblArticulo)
        Me.WLFrame1.Controls.Add(Me.txtIDArticulo)
        Me.WLFrame1.Controls.Add(Me.txtDescArticulo)
        Me.WLFrame1.Controls.Add(Me.Label1)
        Me.WLFrame1.Location = New System.Drawing.Point(6, 4)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(316, 60)
        Me.WLFrame1.TabIndex = 2
        Me.WLFrame1.TabStop = False
        Me.WLFrame1.Tag = "IdRec=0;"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Tag = ""
        Me.Label1.Text = "Descripción"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(8, 13)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 9
        Me.lblArticulo.Tag = "IdRec=4428;"
        Me.lblArticulo.Text = "Artículo"
        '
        'txtIDArticulo
        '
        Me.txtIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDArticulo.Enabled = false
        Me.txtIDArticulo.Location = New System.Drawing.Point(80, 11)
        Me.txtIDArticulo.Name = "txtIDArticulo"
        Me.txtIDArticulo.Size = New System.Drawing.Size(128, 21)
        Me.txtIDArticulo.TabIndex = 8
        '
        'txtDescArticulo
        '
        Me.txtDescArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescArticulo.Enabled = false
        Me.txtDescArticulo.Location = New System.Drawing.Point(80, 35)
        Me.txtDescArticulo.Name = "txtDescArticulo"
        Me.txtDescArticulo.Size = New System.Drawing.Size(226, 21)
        Me.txtDescArticulo.TabIndex = 7
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 221)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(328, 40)
        Me.Panel1.TabIndex = 6
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(167, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(98, 28)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdAceptar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptar.Location = New System.Drawing.Point(63, 6)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(98, 28)
        Me.cmdAceptar.TabIndex = 10
        Me.cmdAceptar.Text = "Aceptar"
        '
        'frmEspArticulo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(328, 261)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.WLFrame1)
        Me.MaximizeBox = false
        Me.Name = "frmEspArticulo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Especificaciones Artículo"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WLFrame1.ResumeLayout(false)
        Me.WLFrame1.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub

End Class
