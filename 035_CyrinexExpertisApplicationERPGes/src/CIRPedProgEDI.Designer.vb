<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIRPedProgEDI
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents txtIDPedido As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtPedidoCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPedidoCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxEDIFormato_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIRPedProgEDI))
        Me.txtIDPedido = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblPedido = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtPedidoCliente = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblPedidoCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.pnlProcesar = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblFormato = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxEDIFormato = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlBottom.suspendlayout()
        Me.pnlProcesar.suspendlayout()
        CType(Me.cbxEDIFormato, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblPedido)
        Me.FilterPanel.Controls.Add(Me.lblPedidoCliente)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Controls.Add(Me.lblCliente)
        Me.FilterPanel.Controls.Add(Me.txtIDPedido)
        Me.FilterPanel.Controls.Add(Me.txtPedidoCliente)
        Me.FilterPanel.Controls.Add(Me.advIDArticulo)
        Me.FilterPanel.Controls.Add(Me.advIDCliente)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FilterPanel.Size = New System.Drawing.Size(488, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlBottom)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(784, 421)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlBottom, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "EDIPedidoVentaCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 3
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDPedidoEDI"
        Me.Grid.Size = New System.Drawing.Size(784, 341)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vEDICIPedidoPrograma"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(391, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(784, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(784, 421)
        '
        'txtIDPedido
        '
        Me.txtIDPedido.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDPedido.Location = New System.Drawing.Point(346, 48)
        Me.txtIDPedido.Name = "txtIDPedido"
        Me.txtIDPedido.Size = New System.Drawing.Size(114, 21)
        Me.txtIDPedido.TabIndex = 4
        '
        'lblPedido
        '
        Me.lblPedido.Location = New System.Drawing.Point(274, 52)
        Me.lblPedido.Name = "lblPedido"
        Me.lblPedido.Size = New System.Drawing.Size(45, 13)
        Me.lblPedido.TabIndex = 7
        Me.lblPedido.Tag = ""
        Me.lblPedido.Text = "Pedido"
        '
        'txtPedidoCliente
        '
        Me.txtPedidoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.txtPedidoCliente.Location = New System.Drawing.Point(346, 24)
        Me.txtPedidoCliente.Name = "txtPedidoCliente"
        Me.txtPedidoCliente.Size = New System.Drawing.Size(114, 21)
        Me.txtPedidoCliente.TabIndex = 3
        '
        'lblPedidoCliente
        '
        Me.lblPedidoCliente.Location = New System.Drawing.Point(274, 28)
        Me.lblPedidoCliente.Name = "lblPedidoCliente"
        Me.lblPedidoCliente.Size = New System.Drawing.Size(64, 13)
        Me.lblPedidoCliente.TabIndex = 8
        Me.lblPedidoCliente.Tag = "IdRec=9486;"
        Me.lblPedidoCliente.Text = "Su Pedido"
        '
        'advIDArticulo
        '
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(104, 48)
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(120, 23)
        Me.advIDArticulo.TabIndex = 2
        Me.advIDArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(48, 52)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 9
        Me.lblArticulo.Text = "Artículo"
        '
        'advIDCliente
        '
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(104, 22)
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.PrimaryDataFields = "IDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(120, 23)
        Me.advIDCliente.TabIndex = 1
        Me.advIDCliente.ViewName = "tbMaestroCliente"
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(48, 27)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 11
        Me.lblCliente.Text = "Cliente"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.FilterPanel)
        Me.pnlBottom.Controls.Add(Me.pnlProcesar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 341)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(784, 80)
        Me.pnlBottom.TabIndex = 1
        Me.pnlBottom.Controls.SetChildIndex(Me.pnlProcesar, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.FilterPanel, 0)
        '
        'pnlProcesar
        '
        Me.pnlProcesar.Controls.Add(Me.lblFormato)
        Me.pnlProcesar.Controls.Add(Me.cbxEDIFormato)
        Me.pnlProcesar.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlProcesar.Location = New System.Drawing.Point(488, 0)
        Me.pnlProcesar.Name = "pnlProcesar"
        Me.pnlProcesar.Size = New System.Drawing.Size(296, 80)
        Me.pnlProcesar.TabIndex = 1
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(16, 32)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 1
        Me.lblFormato.Text = "Formato"
        '
        'cbxEDIFormato
        '
        cbxEDIFormato_DesignTimeLayout.LayoutString = resources.GetString("cbxEDIFormato_DesignTimeLayout.LayoutString")
        Me.cbxEDIFormato.DesignTimeLayout = cbxEDIFormato_DesignTimeLayout
        Me.cbxEDIFormato.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEDIFormato.DisplayMember = "DescEDIFormato"
        Me.cbxEDIFormato.Location = New System.Drawing.Point(80, 32)
        Me.cbxEDIFormato.Name = "cbxEDIFormato"
        Me.cbxEDIFormato.PrimaryDataFields = "IdEDIFormato"
        Me.cbxEDIFormato.SecondaryDataFields = "DescEDIFormato"
        Me.cbxEDIFormato.SelectedIndex = -1
        Me.cbxEDIFormato.SelectedItem = Nothing
        Me.cbxEDIFormato.Size = New System.Drawing.Size(200, 21)
        Me.cbxEDIFormato.TabIndex = 0
        Me.cbxEDIFormato.ValueMember = "IdEDIFormato"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'CIRPedProgEDI
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 509)
        Me.EntityName = "EDIPedidoVentaCabecera"
        Me.KeyField = "IDPedidoEDI"
        Me.Name = "CIRPedProgEDI"
        Me.UseCheck = True
        Me.ViewName = "vEDICIPedidoPrograma"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlProcesar.ResumeLayout(False)
        Me.pnlProcesar.PerformLayout()
        CType(Me.cbxEDIFormato, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlProcesar As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cbxEDIFormato As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblPedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFormato As Cyrinex.Expertis.Engine.UI.Label
End Class
