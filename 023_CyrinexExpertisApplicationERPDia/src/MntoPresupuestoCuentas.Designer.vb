Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class MntoPresupuestoCuenta
    Inherits Cyrinex.Expertis.Application.ERP.DiarioContable.MntoPresupuestoBase

    'UPGRADE_NOTE: Se reemplazó Dispose por una nueva sub Dispose que limpia los recursos que utiliza el objeto. Haga clic aquí para obtener más información: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A18016A2-4B1E-4C48-B373-3D8D722E5455"'
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayoutData_Instance As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPresupuestoCuenta))
        Me.lblfwiDescCuenta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiDescCuenta = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FraFiltro.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FwiEjercicio
        '
        Me.FwiEjercicio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FwiEjercicio.Location = New System.Drawing.Point(128, 15)
        '
        'lblFwiEjercicio
        '
        Me.lblFwiEjercicio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFwiEjercicio.Location = New System.Drawing.Point(16, 15)
        '
        'lblcFwiEjercicio
        '
        Me.lblcFwiEjercicio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblcFwiEjercicio.Location = New System.Drawing.Point(232, 15)
        '
        'FraFiltro
        '
        Me.FraFiltro.Controls.Add(Me.fwiDescCuenta)
        Me.FraFiltro.Controls.Add(Me.lblfwiDescCuenta)
        Me.FraFiltro.Size = New System.Drawing.Size(448, 74)
        Me.FraFiltro.Controls.SetChildIndex(Me.lblfwiDescCuenta, 0)
        Me.FraFiltro.Controls.SetChildIndex(Me.fwiDescCuenta, 0)
        Me.FraFiltro.Controls.SetChildIndex(Me.lblcFwiEjercicio, 0)
        Me.FraFiltro.Controls.SetChildIndex(Me.FwiEjercicio, 0)
        Me.FraFiltro.Controls.SetChildIndex(Me.lblFwiEjercicio, 0)
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(143, 28)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Size = New System.Drawing.Size(696, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(448, 421)
        '
        'Grid
        '
        GridEXLayoutData_Instance.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayoutData_Instance})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "CuentaPresupuestaria"
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.Location = New System.Drawing.Point(0, 74)
        Me.Grid.Size = New System.Drawing.Size(448, 347)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'lblfwiDescCuenta
        '
        Me.lblfwiDescCuenta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblfwiDescCuenta.Location = New System.Drawing.Point(16, 47)
        Me.lblfwiDescCuenta.Name = "lblfwiDescCuenta"
        Me.lblfwiDescCuenta.Size = New System.Drawing.Size(107, 13)
        Me.lblfwiDescCuenta.TabIndex = 6
        Me.lblfwiDescCuenta.Text = "Desc. C.Contable"
        '
        'fwiDescCuenta
        '
        Me.fwiDescCuenta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fwiDescCuenta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescCuenta.Enabled = False
        Me.fwiDescCuenta.Location = New System.Drawing.Point(128, 43)
        Me.fwiDescCuenta.Name = "fwiDescCuenta"
        Me.fwiDescCuenta.Size = New System.Drawing.Size(308, 21)
        Me.fwiDescCuenta.TabIndex = 7
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "pda2_preferences.ico")
        '
        'MntoPresupuestoCuenta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "CuentaPresupuestaria"
        Me.Name = "MntoPresupuestoCuenta"
        Me.NavigationFields = "IDEjercicio;IDCContable"
        Me.FraFiltro.ResumeLayout(False)
        Me.FraFiltro.PerformLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblfwiDescCuenta As Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents fwiDescCuenta As Engine.UI.TextBox

End Class
End Namespace
