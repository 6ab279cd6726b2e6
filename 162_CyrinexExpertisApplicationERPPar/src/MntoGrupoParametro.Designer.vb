<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoGrupoParametro
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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

    Friend WithEvents GridSubgrupos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FrmDatosGrupo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtIDGrupo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtDescGrupo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtAbreviatura As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblGrupo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblAbreviatura As Cyrinex.Expertis.Engine.UI.Label
    'Nota: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se debe modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridSubgrupos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoGrupoParametro))
        Me.GridSubgrupos = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.FrmDatosGrupo = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblAbreviatura = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblGrupo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtIDGrupo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.TxtDescGrupo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.TxtAbreviatura = New Cyrinex.Expertis.Engine.UI.TextBox()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.GridSubgrupos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmDatosGrupo.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(696, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.GridSubgrupos)
        Me.MainPanel.Controls.Add(Me.FrmDatosGrupo)
        Me.MainPanel.Size = New System.Drawing.Size(688, 436)
        '
        'GridSubgrupos
        '
        GridSubgrupos_DesignTimeLayout.LayoutString = resources.GetString("GridSubgrupos_DesignTimeLayout.LayoutString")
        Me.GridSubgrupos.DesignTimeLayout = GridSubgrupos_DesignTimeLayout
        Me.GridSubgrupos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSubgrupos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridSubgrupos.EntityName = "ParametroSubgrupo"
        Me.GridSubgrupos.Location = New System.Drawing.Point(0, 81)
        Me.GridSubgrupos.Name = "GridSubgrupos"
        Me.GridSubgrupos.PrimaryDataFields = "IdGrupoParametro"
        Me.GridSubgrupos.SecondaryDataFields = "IdGrupoParametro"
        Me.GridSubgrupos.Size = New System.Drawing.Size(688, 355)
        Me.GridSubgrupos.TabIndex = 4
        Me.GridSubgrupos.Tag = "IdRec=6378:6379:6380:4753:;"
        Me.GridSubgrupos.ViewName = "tbParametroSubgrupo"
        '
        'FrmDatosGrupo
        '
        Me.FrmDatosGrupo.Controls.Add(Me.LblAbreviatura)
        Me.FrmDatosGrupo.Controls.Add(Me.LblGrupo)
        Me.FrmDatosGrupo.Controls.Add(Me.TxtIDGrupo)
        Me.FrmDatosGrupo.Controls.Add(Me.TxtDescGrupo)
        Me.FrmDatosGrupo.Controls.Add(Me.TxtAbreviatura)
        Me.FrmDatosGrupo.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatosGrupo.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosGrupo.Name = "FrmDatosGrupo"
        Me.FrmDatosGrupo.Size = New System.Drawing.Size(688, 81)
        Me.FrmDatosGrupo.TabIndex = 0
        Me.FrmDatosGrupo.TabStop = False
        Me.FrmDatosGrupo.Tag = ""
        Me.FrmDatosGrupo.Text = "Datos Grupo"
        '
        'LblAbreviatura
        '
        Me.LblAbreviatura.Location = New System.Drawing.Point(8, 54)
        Me.LblAbreviatura.Name = "LblAbreviatura"
        Me.LblAbreviatura.Size = New System.Drawing.Size(74, 13)
        Me.LblAbreviatura.TabIndex = 5
        Me.LblAbreviatura.Text = "Abreviatura"
        '
        'LblGrupo
        '
        Me.LblGrupo.Location = New System.Drawing.Point(8, 28)
        Me.LblGrupo.Name = "LblGrupo"
        Me.LblGrupo.Size = New System.Drawing.Size(42, 13)
        Me.LblGrupo.TabIndex = 3
        Me.LblGrupo.Text = "Grupo"
        '
        'TxtIDGrupo
        '
        Me.TryDataBinding(Me.TxtIDGrupo, New System.Windows.Forms.Binding("Text", Me, "IDGrupoParametro", True))
        Me.TxtIDGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDGrupo.Location = New System.Drawing.Point(88, 24)
        Me.TxtIDGrupo.MaxLength = 10
        Me.TxtIDGrupo.Name = "TxtIDGrupo"
        Me.TxtIDGrupo.Size = New System.Drawing.Size(99, 21)
        Me.TxtIDGrupo.TabIndex = 0
        '
        'TxtDescGrupo
        '
        Me.TryDataBinding(Me.TxtDescGrupo, New System.Windows.Forms.Binding("Text", Me, "DescGrupoParametro", True))
        Me.TxtDescGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescGrupo.Location = New System.Drawing.Point(191, 24)
        Me.TxtDescGrupo.MaxLength = 100
        Me.TxtDescGrupo.Name = "TxtDescGrupo"
        Me.TxtDescGrupo.Size = New System.Drawing.Size(490, 21)
        Me.TxtDescGrupo.TabIndex = 1
        '
        'TxtAbreviatura
        '
        Me.TryDataBinding(Me.TxtAbreviatura, New System.Windows.Forms.Binding("Text", Me, "Abreviatura", True))
        Me.TxtAbreviatura.DisabledBackColor = System.Drawing.Color.White
        Me.TxtAbreviatura.Location = New System.Drawing.Point(88, 50)
        Me.TxtAbreviatura.MaxLength = 10
        Me.TxtAbreviatura.Name = "TxtAbreviatura"
        Me.TxtAbreviatura.Size = New System.Drawing.Size(99, 21)
        Me.TxtAbreviatura.TabIndex = 2
        '
        'MntoGrupoParametro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.CreateTransaction = True
        Me.EntityName = "ParametroGrupo"
        Me.Name = "MntoGrupoParametro"
        Me.NavigationFields = "IdGrupoParametro"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.TxtIDGrupo})
        Me.ViewName = "tbParametroGrupo"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.GridSubgrupos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmDatosGrupo.ResumeLayout(False)
        Me.FrmDatosGrupo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
