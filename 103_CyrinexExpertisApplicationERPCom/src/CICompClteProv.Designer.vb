<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CICompClteProv
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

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

    Friend WithEvents PicTotalCobro As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PicTotalPago As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FilterPanel As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraCriteriosSel As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFwiIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiIDProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiIDCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents pnlCompensacion As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PanelCobros As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiTotalMarcadoCobro As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalCobro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalCobro As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalMarcadoCobro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents jngCobros As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents PanelPagos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiTotalMarcadoPago As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalPago As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalMarcadoPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents jngPagos As Cyrinex.Expertis.Engine.UI.Grid

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jngPagos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CICompClteProv))
        Dim jngCobros_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PicTotalCobro = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PicTotalPago = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FilterPanel = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraCriteriosSel = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFwiIDProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.pnlCompensacion = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PanelPagos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fwiTotalMarcadoPago = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalPago = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalMarcadoPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.jngPagos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.PanelCobros = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fwiTotalMarcadoCobro = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalCobro = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalCobro = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalMarcadoCobro = New Cyrinex.Expertis.Engine.UI.Label
        Me.jngCobros = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FilterPanel.suspendlayout()
        Me.FraCriteriosSel.SuspendLayout()
        Me.pnlCompensacion.suspendlayout()
        Me.PanelPagos.suspendlayout()
        CType(Me.jngPagos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCobros.suspendlayout()
        CType(Me.jngCobros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(298, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlCompensacion)
        Me.MainPanel.Controls.Add(Me.FilterPanel)
        Me.MainPanel.Size = New System.Drawing.Size(704, 429)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(704, 429)
        '
        'PicTotalCobro
        '
        Me.PicTotalCobro.Location = New System.Drawing.Point(4, 236)
        Me.PicTotalCobro.Name = "PicTotalCobro"
        Me.PicTotalCobro.Size = New System.Drawing.Size(683, 23)
        Me.PicTotalCobro.TabIndex = 11
        '
        'PicTotalPago
        '
        Me.PicTotalPago.Location = New System.Drawing.Point(4, 433)
        Me.PicTotalPago.Name = "PicTotalPago"
        Me.PicTotalPago.Size = New System.Drawing.Size(683, 23)
        Me.PicTotalPago.TabIndex = 12
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.FraCriteriosSel)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.FilterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(704, 52)
        Me.FilterPanel.TabIndex = 0
        '
        'FraCriteriosSel
        '
        Me.FraCriteriosSel.Controls.Add(Me.lblFwiIDProveedor)
        Me.FraCriteriosSel.Controls.Add(Me.lblcFwiIDProveedor)
        Me.FraCriteriosSel.Controls.Add(Me.FwiIDProveedor)
        Me.FraCriteriosSel.Controls.Add(Me.lblFwiIDCliente)
        Me.FraCriteriosSel.Controls.Add(Me.lblcFwiIDCliente)
        Me.FraCriteriosSel.Controls.Add(Me.FwiIDCliente)
        Me.FraCriteriosSel.Location = New System.Drawing.Point(4, 5)
        Me.FraCriteriosSel.Name = "FraCriteriosSel"
        Me.FraCriteriosSel.Size = New System.Drawing.Size(695, 45)
        Me.FraCriteriosSel.TabIndex = 0
        Me.FraCriteriosSel.TabStop = False
        Me.FraCriteriosSel.Text = "Criterios de Selección"
        '
        'lblFwiIDProveedor
        '
        Me.lblFwiIDProveedor.Location = New System.Drawing.Point(352, 17)
        Me.lblFwiIDProveedor.Name = "lblFwiIDProveedor"
        Me.lblFwiIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblFwiIDProveedor.TabIndex = 5
        Me.lblFwiIDProveedor.Text = "Proveedor"
        '
        'lblcFwiIDProveedor
        '
        Me.TryDataBinding(Me.lblcFwiIDProveedor, New System.Windows.Forms.Binding("Text", Me.FwiIDProveedor, "DescProveedor", True))
        Me.lblcFwiIDProveedor.Location = New System.Drawing.Point(507, 17)
        Me.lblcFwiIDProveedor.Name = "lblcFwiIDProveedor"
        Me.lblcFwiIDProveedor.Size = New System.Drawing.Size(142, 21)
        Me.lblcFwiIDProveedor.TabIndex = 7
        '
        'FwiIDProveedor
        '
        Me.FwiIDProveedor.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescProveedor", Me.lblcFwiIDProveedor)})
        Me.FwiIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedor.EntityName = "Proveedor"
        Me.FwiIDProveedor.Location = New System.Drawing.Point(423, 17)
        Me.FwiIDProveedor.Name = "FwiIDProveedor"
        Me.FwiIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.Size = New System.Drawing.Size(83, 23)
        Me.FwiIDProveedor.TabIndex = 8
        Me.FwiIDProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblFwiIDCliente
        '
        Me.lblFwiIDCliente.Location = New System.Drawing.Point(19, 17)
        Me.lblFwiIDCliente.Name = "lblFwiIDCliente"
        Me.lblFwiIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblFwiIDCliente.TabIndex = 9
        Me.lblFwiIDCliente.Text = "Cliente"
        '
        'lblcFwiIDCliente
        '
        Me.TryDataBinding(Me.lblcFwiIDCliente, New System.Windows.Forms.Binding("Text", Me.FwiIDCliente, "DescCliente", True))
        Me.lblcFwiIDCliente.Location = New System.Drawing.Point(163, 17)
        Me.lblcFwiIDCliente.Name = "lblcFwiIDCliente"
        Me.lblcFwiIDCliente.Size = New System.Drawing.Size(167, 21)
        Me.lblcFwiIDCliente.TabIndex = 10
        '
        'FwiIDCliente
        '
        Me.FwiIDCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.lblcFwiIDCliente)})
        Me.FwiIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDCliente.EntityName = "Cliente"
        Me.FwiIDCliente.Location = New System.Drawing.Point(80, 17)
        Me.FwiIDCliente.Name = "FwiIDCliente"
        Me.FwiIDCliente.PrimaryDataFields = "IDCliente"
        Me.FwiIDCliente.SecondaryDataFields = "IDCliente"
        Me.FwiIDCliente.Size = New System.Drawing.Size(83, 23)
        Me.FwiIDCliente.TabIndex = 6
        Me.FwiIDCliente.ViewName = "tbMaestroCliente"
        '
        'pnlCompensacion
        '
        Me.pnlCompensacion.Controls.Add(Me.PanelPagos)
        Me.pnlCompensacion.Controls.Add(Me.Splitter1)
        Me.pnlCompensacion.Controls.Add(Me.PanelCobros)
        Me.pnlCompensacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCompensacion.Location = New System.Drawing.Point(0, 52)
        Me.pnlCompensacion.Name = "pnlCompensacion"
        Me.pnlCompensacion.Size = New System.Drawing.Size(704, 377)
        Me.pnlCompensacion.TabIndex = 3
        '
        'PanelPagos
        '
        Me.PanelPagos.Controls.Add(Me.fwiTotalMarcadoPago)
        Me.PanelPagos.Controls.Add(Me.lblfwiTotalPago)
        Me.PanelPagos.Controls.Add(Me.fwiTotalPago)
        Me.PanelPagos.Controls.Add(Me.lblfwiTotalMarcadoPago)
        Me.PanelPagos.Controls.Add(Me.jngPagos)
        Me.PanelPagos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPagos.Location = New System.Drawing.Point(0, 256)
        Me.PanelPagos.Name = "PanelPagos"
        Me.PanelPagos.Size = New System.Drawing.Size(704, 121)
        Me.PanelPagos.TabIndex = 18
        '
        'fwiTotalMarcadoPago
        '
        Me.fwiTotalMarcadoPago.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fwiTotalMarcadoPago.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalMarcadoPago.Enabled = False
        Me.fwiTotalMarcadoPago.Location = New System.Drawing.Point(564, 92)
        Me.fwiTotalMarcadoPago.Name = "fwiTotalMarcadoPago"
        Me.fwiTotalMarcadoPago.ReadOnly = True
        Me.fwiTotalMarcadoPago.Size = New System.Drawing.Size(128, 21)
        Me.fwiTotalMarcadoPago.TabIndex = 12
        '
        'lblfwiTotalPago
        '
        Me.lblfwiTotalPago.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblfwiTotalPago.Location = New System.Drawing.Point(254, 92)
        Me.lblfwiTotalPago.Name = "lblfwiTotalPago"
        Me.lblfwiTotalPago.Size = New System.Drawing.Size(44, 13)
        Me.lblfwiTotalPago.TabIndex = 10
        Me.lblfwiTotalPago.Text = "TOTAL"
        '
        'fwiTotalPago
        '
        Me.fwiTotalPago.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fwiTotalPago.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalPago.Enabled = False
        Me.fwiTotalPago.Location = New System.Drawing.Point(299, 92)
        Me.fwiTotalPago.Name = "fwiTotalPago"
        Me.fwiTotalPago.Size = New System.Drawing.Size(133, 21)
        Me.fwiTotalPago.TabIndex = 3
        '
        'lblfwiTotalMarcadoPago
        '
        Me.lblfwiTotalMarcadoPago.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblfwiTotalMarcadoPago.Location = New System.Drawing.Point(472, 92)
        Me.lblfwiTotalMarcadoPago.Name = "lblfwiTotalMarcadoPago"
        Me.lblfwiTotalMarcadoPago.Size = New System.Drawing.Size(82, 13)
        Me.lblfwiTotalMarcadoPago.TabIndex = 11
        Me.lblfwiTotalMarcadoPago.Text = "Seleccionado"
        '
        'jngPagos
        '
        Me.jngPagos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jngPagos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jngPagos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jngPagos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        jngPagos_DesignTimeLayout.LayoutString = resources.GetString("jngPagos_DesignTimeLayout.LayoutString")
        Me.jngPagos.DesignTimeLayout = jngPagos_DesignTimeLayout
        Me.jngPagos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngPagos.EntityName = "Pago"
        Me.jngPagos.FrozenColumns = 2
        Me.jngPagos.KeyField = "IDPago"
        Me.jngPagos.Location = New System.Drawing.Point(4, 5)
        Me.jngPagos.Name = "jngPagos"
        Me.jngPagos.PrimaryDataFields = Nothing
        Me.jngPagos.SecondaryDataFields = Nothing
        Me.jngPagos.Size = New System.Drawing.Size(692, 81)
        Me.jngPagos.TabIndex = 0
        Me.jngPagos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngPagos.UseCheck = True
        Me.jngPagos.ViewName = "vCICompensacionCtleProvPago"
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Splitter1.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Splitter1.Location = New System.Drawing.Point(0, 248)
        Me.Splitter1.MinExtra = 5
        Me.Splitter1.MinSize = 5
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(704, 8)
        Me.Splitter1.TabIndex = 17
        Me.Splitter1.TabStop = False
        '
        'PanelCobros
        '
        Me.PanelCobros.Controls.Add(Me.fwiTotalMarcadoCobro)
        Me.PanelCobros.Controls.Add(Me.lblfwiTotalCobro)
        Me.PanelCobros.Controls.Add(Me.fwiTotalCobro)
        Me.PanelCobros.Controls.Add(Me.lblfwiTotalMarcadoCobro)
        Me.PanelCobros.Controls.Add(Me.jngCobros)
        Me.PanelCobros.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCobros.Location = New System.Drawing.Point(0, 0)
        Me.PanelCobros.Name = "PanelCobros"
        Me.PanelCobros.Size = New System.Drawing.Size(704, 248)
        Me.PanelCobros.TabIndex = 16
        '
        'fwiTotalMarcadoCobro
        '
        Me.fwiTotalMarcadoCobro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fwiTotalMarcadoCobro.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalMarcadoCobro.Enabled = False
        Me.fwiTotalMarcadoCobro.Location = New System.Drawing.Point(569, 221)
        Me.fwiTotalMarcadoCobro.Name = "fwiTotalMarcadoCobro"
        Me.fwiTotalMarcadoCobro.ReadOnly = True
        Me.fwiTotalMarcadoCobro.Size = New System.Drawing.Size(128, 21)
        Me.fwiTotalMarcadoCobro.TabIndex = 10
        '
        'lblfwiTotalCobro
        '
        Me.lblfwiTotalCobro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblfwiTotalCobro.Location = New System.Drawing.Point(259, 223)
        Me.lblfwiTotalCobro.Name = "lblfwiTotalCobro"
        Me.lblfwiTotalCobro.Size = New System.Drawing.Size(44, 13)
        Me.lblfwiTotalCobro.TabIndex = 9
        Me.lblfwiTotalCobro.Text = "TOTAL"
        '
        'fwiTotalCobro
        '
        Me.fwiTotalCobro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fwiTotalCobro.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalCobro.Enabled = False
        Me.fwiTotalCobro.Location = New System.Drawing.Point(304, 221)
        Me.fwiTotalCobro.Name = "fwiTotalCobro"
        Me.fwiTotalCobro.Size = New System.Drawing.Size(133, 21)
        Me.fwiTotalCobro.TabIndex = 7
        '
        'lblfwiTotalMarcadoCobro
        '
        Me.lblfwiTotalMarcadoCobro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblfwiTotalMarcadoCobro.Location = New System.Drawing.Point(477, 223)
        Me.lblfwiTotalMarcadoCobro.Name = "lblfwiTotalMarcadoCobro"
        Me.lblfwiTotalMarcadoCobro.Size = New System.Drawing.Size(82, 13)
        Me.lblfwiTotalMarcadoCobro.TabIndex = 5
        Me.lblfwiTotalMarcadoCobro.Text = "Seleccionado"
        '
        'jngCobros
        '
        Me.jngCobros.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jngCobros.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jngCobros.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jngCobros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        jngCobros_DesignTimeLayout.LayoutString = resources.GetString("jngCobros_DesignTimeLayout.LayoutString")
        Me.jngCobros.DesignTimeLayout = jngCobros_DesignTimeLayout
        Me.jngCobros.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngCobros.EntityName = ""
        Me.jngCobros.FrozenColumns = 2
        Me.jngCobros.KeyField = "IDCobro"
        Me.jngCobros.Location = New System.Drawing.Point(4, 1)
        Me.jngCobros.Name = "jngCobros"
        Me.jngCobros.PrimaryDataFields = Nothing
        Me.jngCobros.SecondaryDataFields = Nothing
        Me.jngCobros.Size = New System.Drawing.Size(694, 214)
        Me.jngCobros.TabIndex = 0
        Me.jngCobros.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngCobros.UseCheck = True
        Me.jngCobros.ViewName = "vCICompensacionCtleProvCobro"
        '
        'CICompClteProv
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(712, 517)
        Me.EntityName = "Cobro"
        Me.Name = "CICompClteProv"
        Me.Text = "Compensación de Cobros y Pagos"
        Me.ViewName = "vCICompensacionCtleProvCobro"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        Me.FraCriteriosSel.ResumeLayout(False)
        Me.FraCriteriosSel.PerformLayout()
        Me.pnlCompensacion.ResumeLayout(False)
        Me.PanelPagos.ResumeLayout(False)
        Me.PanelPagos.PerformLayout()
        CType(Me.jngPagos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCobros.ResumeLayout(False)
        Me.PanelCobros.PerformLayout()
        CType(Me.jngCobros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
