Partial Class MntoCategoria

#Region " Windows Form Designer generated code "

    Friend WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtDescCategoria As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTexto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDCategoria As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents gridHoraCategoria As Cyrinex.Expertis.Engine.UI.Grid
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCategoria))
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtDescCategoria = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDCategoria = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.gridHoraCategoria = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PicCabecera.suspendlayout()
        CType(Me.gridHoraCategoria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.gridHoraCategoria)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(784, 436)
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.txtDescCategoria)
        Me.PicCabecera.Controls.Add(Me.lblTexto)
        Me.PicCabecera.Controls.Add(Me.txtTexto)
        Me.PicCabecera.Controls.Add(Me.lblCategoria)
        Me.PicCabecera.Controls.Add(Me.txtIDCategoria)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(784, 57)
        Me.PicCabecera.TabIndex = 2
        '
        'txtDescCategoria
        '
        Me.TryDataBinding(Me.txtDescCategoria, New System.Windows.Forms.Binding("Text", Me, "DescCategoria", True))
        Me.txtDescCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescCategoria.Location = New System.Drawing.Point(161, 6)
        Me.txtDescCategoria.Name = "txtDescCategoria"
        Me.txtDescCategoria.Size = New System.Drawing.Size(615, 21)
        Me.txtDescCategoria.TabIndex = 3
        '
        'lblTexto
        '
        Me.lblTexto.Location = New System.Drawing.Point(7, 35)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(39, 13)
        Me.lblTexto.TabIndex = 4
        Me.lblTexto.Tag = "IdRec=5257;"
        Me.lblTexto.Text = "Texto"
        '
        'txtTexto
        '
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.txtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTexto.Location = New System.Drawing.Point(74, 31)
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(702, 21)
        Me.txtTexto.TabIndex = 4
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(7, 10)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 5
        Me.lblCategoria.Tag = "IdRec=4619;"
        Me.lblCategoria.Text = "Categoría"
        '
        'txtIDCategoria
        '
        Me.TryDataBinding(Me.txtIDCategoria, New System.Windows.Forms.Binding("Text", Me, "IDCategoria", True))
        Me.txtIDCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDCategoria.Location = New System.Drawing.Point(74, 6)
        Me.txtIDCategoria.Name = "txtIDCategoria"
        Me.txtIDCategoria.Size = New System.Drawing.Size(83, 21)
        Me.txtIDCategoria.TabIndex = 2
        '
        'gridHoraCategoria
        '
        Me.gridHoraCategoria.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDHora", "Hora", "IDHora")})
        GridEXLayout1.LayoutString = resources.GetString("gridHoraCategoria_DesignTimeLayout.LayoutString")
        Me.gridHoraCategoria.DesignTimeLayout = GridEXLayout1
        Me.gridHoraCategoria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridHoraCategoria.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.gridHoraCategoria.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.gridHoraCategoria.EntityName = "HoraCategoria"
        Me.gridHoraCategoria.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.gridHoraCategoria.FrozenColumns = 3
        Me.gridHoraCategoria.Location = New System.Drawing.Point(0, 57)
        Me.gridHoraCategoria.Name = "gridHoraCategoria"
        Me.gridHoraCategoria.PrimaryDataFields = "IDCategoria"
        Me.gridHoraCategoria.SecondaryDataFields = "IDCategoria"
        Me.gridHoraCategoria.Size = New System.Drawing.Size(784, 379)
        Me.gridHoraCategoria.TabIndex = 3
        Me.gridHoraCategoria.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.gridHoraCategoria.ViewName = "VFrmHoraCategoria"
        '
        'MntoCategoria
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 509)
        Me.EntityName = "Categoria"
        Me.Name = "MntoCategoria"
        Me.NavigationFields = "IDCategoria"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDCategoria})
        Me.ShowInTaskbar = True
        Me.ViewName = "tbMaestroCategoria"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        CType(Me.gridHoraCategoria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
