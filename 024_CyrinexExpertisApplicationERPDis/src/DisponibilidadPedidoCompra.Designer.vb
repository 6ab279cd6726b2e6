<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DisponibilidadPedidoCompra
    Inherits Cyrinex.Expertis.Application.ERP.Disponibilidad.DisponibilidadBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cboEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents advAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected Friend WithEvents advProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents chkConsultaLocal As Cyrinex.Expertis.Engine.UI.CheckBox
    Protected Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents advPedidoHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected Friend WithEvents advPedidoDesde As Cyrinex.Expertis.Engine.UI.AdvSearch

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DisponibilidadPedidoCompra))
        Me.cboEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.chkConsultaLocal = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advPedidoHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advPedidoDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.BottomPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.Label12)
        Me.BottomPanel.Controls.Add(Me.Label11)
        Me.BottomPanel.Controls.Add(Me.advPedidoHasta)
        Me.BottomPanel.Controls.Add(Me.advPedidoDesde)
        Me.BottomPanel.Controls.Add(Me.cboEstado)
        Me.BottomPanel.Controls.Add(Me.Label9)
        Me.BottomPanel.Controls.Add(Me.Label8)
        Me.BottomPanel.Controls.Add(Me.advProveedor)
        Me.BottomPanel.Controls.Add(Me.Label5)
        Me.BottomPanel.Controls.Add(Me.advAlmacen)
        Me.BottomPanel.Controls.SetChildIndex(Me.advArticulo, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.advFamilia, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.advSubfamilia, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.advTipo, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label1, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label2, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label3, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label4, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.txtDisponible, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label6, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.advAlmacen, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label5, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.advProveedor, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label8, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label9, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.cboEstado, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.advPedidoDesde, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.advPedidoHasta, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label11, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label12, 0)
        '
        'Grid
        '
        GridEX_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDLineaPedido"
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        '
        'TopPanel
        '
        Me.TopPanel.Controls.Add(Me.chkConsultaLocal)
        Me.TopPanel.Controls.SetChildIndex(Me.chkConsultaLocal, 0)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'cboEstado
        '
        cboEstado_DesignTimeLayout.LayoutString = resources.GetString("cboEstado_DesignTimeLayout.LayoutString")
        Me.cboEstado.DesignTimeLayout = cboEstado_DesignTimeLayout
        Me.cboEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstado.DisplayMember = "Text"
        Me.cboEstado.Location = New System.Drawing.Point(571, 48)
        Me.cboEstado.Name = "cboEstado"
        Me.cboEstado.SelectedIndex = -1
        Me.cboEstado.SelectedItem = Nothing
        Me.cboEstado.Size = New System.Drawing.Size(120, 21)
        Me.cboEstado.TabIndex = 51
        Me.cboEstado.ValueMember = "Value"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(459, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 34
        Me.Label9.Text = "Estado"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(214, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "Proveedor"
        '
        'advProveedor
        '
        Me.advProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advProveedor.EntityName = "Proveedor"
        Me.advProveedor.Location = New System.Drawing.Point(319, 48)
        Me.advProveedor.Name = "advProveedor"
        Me.advProveedor.PrimaryDataFields = "IDProveedor"
        Me.advProveedor.SecondaryDataFields = "IDProveedor"
        Me.advProveedor.Size = New System.Drawing.Size(120, 23)
        Me.advProveedor.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(214, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Almacén"
        '
        'advAlmacen
        '
        Me.advAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.advAlmacen.EntityName = "Almacen"
        Me.advAlmacen.Location = New System.Drawing.Point(319, 21)
        Me.advAlmacen.Name = "advAlmacen"
        Me.advAlmacen.PrimaryDataFields = "IDAlmacen"
        Me.advAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.advAlmacen.Size = New System.Drawing.Size(120, 23)
        Me.advAlmacen.TabIndex = 5
        '
        'chkConsultaLocal
        '
        Me.chkConsultaLocal.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkConsultaLocal.Location = New System.Drawing.Point(424, 8)
        Me.chkConsultaLocal.Name = "chkConsultaLocal"
        Me.chkConsultaLocal.Size = New System.Drawing.Size(272, 23)
        Me.chkConsultaLocal.TabIndex = 17
        Me.chkConsultaLocal.Text = "Ejecutar la consulta sobre los datos locales"
        Me.chkConsultaLocal.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        Me.chkConsultaLocal.Visible = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(459, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 13)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "Nº Ped. hasta"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(214, 75)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "Nº Ped. desde"
        '
        'advPedidoHasta
        '
        Me.advPedidoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advPedidoHasta.DisplayField = "NPedido"
        Me.advPedidoHasta.EntityName = "PedidoCompraCabecera"
        Me.advPedidoHasta.Location = New System.Drawing.Point(571, 75)
        Me.advPedidoHasta.Name = "advPedidoHasta"
        Me.advPedidoHasta.PrimaryDataFields = "IDPedido"
        Me.advPedidoHasta.SecondaryDataFields = "IDPedido"
        Me.advPedidoHasta.Size = New System.Drawing.Size(120, 23)
        Me.advPedidoHasta.TabIndex = 52
        '
        'advPedidoDesde
        '
        Me.advPedidoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advPedidoDesde.DisplayField = "NPedido"
        Me.advPedidoDesde.EntityName = "PedidoCompraCabecera"
        Me.advPedidoDesde.Location = New System.Drawing.Point(319, 75)
        Me.advPedidoDesde.Name = "advPedidoDesde"
        Me.advPedidoDesde.PrimaryDataFields = "IDPedido"
        Me.advPedidoDesde.SecondaryDataFields = "IDPedido"
        Me.advPedidoDesde.Size = New System.Drawing.Size(120, 23)
        Me.advPedidoDesde.TabIndex = 7
        '
        'DisponibilidadPedidoCompra
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(712, 438)
        Me.Name = "DisponibilidadPedidoCompra"
        Me.Text = "Disponibilidad desde pedidos de compra pendientes de recibir"
        Me.BottomPanel.ResumeLayout(False)
        Me.BottomPanel.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopPanel.ResumeLayout(False)
        Me.TopPanel.PerformLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
