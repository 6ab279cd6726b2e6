<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgFacturacion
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
    Friend WithEvents lblTipoCalculo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbTipoCalculo As Cyrinex.Expertis.Engine.UI.ComboBox 'Como es necesario para el Diseñador Windows Forms
    Friend WithEvents frameVencimientos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkActualizarCosteKg As Cyrinex.Expertis.Engine.UI.CheckBox
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents CabPanel As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFwiVendimia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbVencimiento As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents TarifaPredet As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents Xkilo As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents TarifaEspecifica As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents frmFacturacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Vendimia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TarifaB As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents PrecioxKiloB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TarifaT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents PrecioxKiloT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents VtosProveedor As Cyrinex.Expertis.Engine.UI.Grid

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cmbTipoCalculo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cmbVencimiento_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgFacturacion))
        cmbVencimiento_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cmbTipoCalculo_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim VtosProveedor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.CabPanel = New Cyrinex.Expertis.Engine.UI.Panel
        Me.frmFacturacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TarifaB = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.PrecioxKiloB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TarifaT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.PrecioxKiloT = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TarifaEspecifica = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.Xkilo = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.TarifaPredet = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.frameVencimientos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbVencimiento = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.chkActualizarCosteKg = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblFwiVendimia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoCalculo = New Cyrinex.Expertis.Engine.UI.Label
        Me.Vendimia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmbTipoCalculo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.VtosProveedor = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.CabPanel.SuspendLayout()
        Me.frmFacturacion.SuspendLayout()
        Me.frameVencimientos.SuspendLayout()
        CType(Me.cmbVencimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoCalculo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VtosProveedor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Text = ""
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Text = ""
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Text = ""
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Text = ""
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Text = ""
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Text = ""
        '
        'Toolbar
        '
        Me.Toolbar.Location = New System.Drawing.Point(49, 0)
        Me.Toolbar.Size = New System.Drawing.Size(293, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.VtosProveedor)
        Me.MainPanel.Controls.Add(Me.CabPanel)
        Me.MainPanel.Size = New System.Drawing.Size(829, 389)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(829, 389)
        '
        'CabPanel
        '
        Me.CabPanel.Controls.Add(Me.frmFacturacion)
        Me.CabPanel.Controls.Add(Me.frameVencimientos)
        Me.CabPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.CabPanel.Location = New System.Drawing.Point(0, 0)
        Me.CabPanel.Name = "CabPanel"
        Me.CabPanel.Size = New System.Drawing.Size(829, 100)
        Me.CabPanel.TabIndex = 0
        '
        'frmFacturacion
        '
        Me.frmFacturacion.Controls.Add(Me.Label2)
        Me.frmFacturacion.Controls.Add(Me.TarifaB)
        Me.frmFacturacion.Controls.Add(Me.PrecioxKiloB)
        Me.frmFacturacion.Controls.Add(Me.TarifaT)
        Me.frmFacturacion.Controls.Add(Me.PrecioxKiloT)
        Me.frmFacturacion.Controls.Add(Me.TarifaEspecifica)
        Me.frmFacturacion.Controls.Add(Me.Xkilo)
        Me.frmFacturacion.Controls.Add(Me.TarifaPredet)
        Me.frmFacturacion.Controls.Add(Me.Label1)
        Me.frmFacturacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmFacturacion.Location = New System.Drawing.Point(429, 0)
        Me.frmFacturacion.Name = "frmFacturacion"
        Me.frmFacturacion.Size = New System.Drawing.Size(400, 100)
        Me.frmFacturacion.TabIndex = 65
        Me.frmFacturacion.TabStop = False
        Me.frmFacturacion.Text = "Facturación"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(344, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 71
        Me.Label2.Tag = ""
        Me.Label2.Text = "Blanca"
        '
        'TarifaB
        '
        Me.TarifaB.DisabledBackColor = System.Drawing.Color.White
        Me.TarifaB.Enabled = False
        Me.TarifaB.EntityName = "BdgTarifa"
        Me.TarifaB.Location = New System.Drawing.Point(288, 67)
        Me.TarifaB.Name = "TarifaB"
        Me.TarifaB.SecondaryDataFields = "IDTarifa"
        Me.TarifaB.Size = New System.Drawing.Size(104, 23)
        Me.TarifaB.TabIndex = 70
        '
        'PrecioxKiloB
        '
        Me.PrecioxKiloB.DisabledBackColor = System.Drawing.Color.White
        Me.PrecioxKiloB.Enabled = False
        Me.PrecioxKiloB.Location = New System.Drawing.Point(288, 43)
        Me.PrecioxKiloB.Name = "PrecioxKiloB"
        Me.PrecioxKiloB.Size = New System.Drawing.Size(104, 21)
        Me.PrecioxKiloB.TabIndex = 69
        '
        'TarifaT
        '
        Me.TarifaT.DisabledBackColor = System.Drawing.Color.White
        Me.TarifaT.Enabled = False
        Me.TarifaT.EntityName = "BdgTarifa"
        Me.TarifaT.Location = New System.Drawing.Point(176, 67)
        Me.TarifaT.Name = "TarifaT"
        Me.TarifaT.SecondaryDataFields = "IDTarifa"
        Me.TarifaT.Size = New System.Drawing.Size(104, 23)
        Me.TarifaT.TabIndex = 68
        '
        'PrecioxKiloT
        '
        Me.PrecioxKiloT.DisabledBackColor = System.Drawing.Color.White
        Me.PrecioxKiloT.Enabled = False
        Me.PrecioxKiloT.Location = New System.Drawing.Point(176, 43)
        Me.PrecioxKiloT.Name = "PrecioxKiloT"
        Me.PrecioxKiloT.Size = New System.Drawing.Size(104, 21)
        Me.PrecioxKiloT.TabIndex = 67
        '
        'TarifaEspecifica
        '
        Me.TarifaEspecifica.Location = New System.Drawing.Point(16, 72)
        Me.TarifaEspecifica.Name = "TarifaEspecifica"
        Me.TarifaEspecifica.Size = New System.Drawing.Size(120, 16)
        Me.TarifaEspecifica.TabIndex = 66
        Me.TarifaEspecifica.Text = "Tarifa Específica"
        '
        'Xkilo
        '
        Me.Xkilo.Location = New System.Drawing.Point(16, 48)
        Me.Xkilo.Name = "Xkilo"
        Me.Xkilo.Size = New System.Drawing.Size(112, 16)
        Me.Xkilo.TabIndex = 65
        Me.Xkilo.Text = "Precio por Kilo"
        '
        'TarifaPredet
        '
        Me.TarifaPredet.Location = New System.Drawing.Point(16, 24)
        Me.TarifaPredet.Name = "TarifaPredet"
        Me.TarifaPredet.Size = New System.Drawing.Size(152, 16)
        Me.TarifaPredet.TabIndex = 64
        Me.TarifaPredet.Text = "Tarifa Predeterminada"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(240, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 67
        Me.Label1.Tag = ""
        Me.Label1.Text = "Tinta"
        '
        'frameVencimientos
        '
        Me.frameVencimientos.Controls.Add(Me.cmbVencimiento)
        Me.frameVencimientos.Controls.Add(Me.chkActualizarCosteKg)
        Me.frameVencimientos.Controls.Add(Me.lblFwiVendimia)
        Me.frameVencimientos.Controls.Add(Me.lblTipoCalculo)
        Me.frameVencimientos.Controls.Add(Me.Vendimia)
        Me.frameVencimientos.Controls.Add(Me.cmbTipoCalculo)
        Me.frameVencimientos.Dock = System.Windows.Forms.DockStyle.Left
        Me.frameVencimientos.Location = New System.Drawing.Point(0, 0)
        Me.frameVencimientos.Name = "frameVencimientos"
        Me.frameVencimientos.Size = New System.Drawing.Size(429, 100)
        Me.frameVencimientos.TabIndex = 69
        Me.frameVencimientos.TabStop = False
        Me.frameVencimientos.Text = "Vencimientos"
        '
        'cmbVencimiento
        '
        Me.cmbVencimiento.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cmbVencimiento_DesignTimeLayout.LayoutString = resources.GetString("cmbVencimiento_DesignTimeLayout.LayoutString")
        Me.cmbVencimiento.DesignTimeLayout = cmbVencimiento_DesignTimeLayout
        Me.cmbVencimiento.DisabledBackColor = System.Drawing.Color.White
        Me.cmbVencimiento.DisplayMember = "DescVto"
        Me.cmbVencimiento.Location = New System.Drawing.Point(219, 13)
        Me.cmbVencimiento.Name = "cmbVencimiento"
        Me.cmbVencimiento.SelectedIndex = -1
        Me.cmbVencimiento.SelectedItem = Nothing
        Me.cmbVencimiento.Size = New System.Drawing.Size(206, 21)
        Me.cmbVencimiento.TabIndex = 63
        '
        'chkActualizarCosteKg
        '
        Me.chkActualizarCosteKg.Checked = True
        Me.chkActualizarCosteKg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActualizarCosteKg.Location = New System.Drawing.Point(27, 61)
        Me.chkActualizarCosteKg.Name = "chkActualizarCosteKg"
        Me.chkActualizarCosteKg.Size = New System.Drawing.Size(285, 23)
        Me.chkActualizarCosteKg.TabIndex = 68
        Me.chkActualizarCosteKg.TabStop = False
        Me.chkActualizarCosteKg.Text = "Actualizar Coste por Kg en Entradas de Uva"
        '
        'lblFwiVendimia
        '
        Me.lblFwiVendimia.Location = New System.Drawing.Point(3, 17)
        Me.lblFwiVendimia.Name = "lblFwiVendimia"
        Me.lblFwiVendimia.Size = New System.Drawing.Size(59, 13)
        Me.lblFwiVendimia.TabIndex = 62
        Me.lblFwiVendimia.Tag = "IdRec=12504;"
        Me.lblFwiVendimia.Text = "Vendimia"
        '
        'lblTipoCalculo
        '
        Me.lblTipoCalculo.Location = New System.Drawing.Point(3, 40)
        Me.lblTipoCalculo.Name = "lblTipoCalculo"
        Me.lblTipoCalculo.Size = New System.Drawing.Size(74, 13)
        Me.lblTipoCalculo.TabIndex = 67
        Me.lblTipoCalculo.Tag = "IdRec=12504;"
        Me.lblTipoCalculo.Text = "Tipo cálculo"
        '
        'Vendimia
        '
        Me.Vendimia.DisabledBackColor = System.Drawing.Color.White
        Me.Vendimia.Enabled = False
        Me.Vendimia.Location = New System.Drawing.Point(86, 13)
        Me.Vendimia.Name = "Vendimia"
        Me.Vendimia.ReadOnly = True
        Me.Vendimia.Size = New System.Drawing.Size(131, 21)
        Me.Vendimia.TabIndex = 61
        '
        'cmbTipoCalculo
        '
        Me.cmbTipoCalculo.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cmbTipoCalculo_DesignTimeLayout.LayoutString = resources.GetString("cmbTipoCalculo_DesignTimeLayout.LayoutString")
        Me.cmbTipoCalculo.DesignTimeLayout = cmbTipoCalculo_DesignTimeLayout
        Me.cmbTipoCalculo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTipoCalculo.DisplayMember = "DescVto"
        Me.cmbTipoCalculo.Location = New System.Drawing.Point(86, 36)
        Me.cmbTipoCalculo.Name = "cmbTipoCalculo"
        Me.cmbTipoCalculo.SelectedIndex = -1
        Me.cmbTipoCalculo.SelectedItem = Nothing
        Me.cmbTipoCalculo.Size = New System.Drawing.Size(131, 21)
        Me.cmbTipoCalculo.TabIndex = 66
        '
        'VtosProveedor
        '
        Me.VtosProveedor.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        VtosProveedor_DesignTimeLayout.LayoutString = resources.GetString("VtosProveedor_DesignTimeLayout.LayoutString")
        Me.VtosProveedor.DesignTimeLayout = VtosProveedor_DesignTimeLayout
        Me.VtosProveedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VtosProveedor.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.VtosProveedor.EntityName = "BdgProveedorVto"
        Me.VtosProveedor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VtosProveedor.KeyField = "IDVendimiaVto;IDProveedor;TipoVariedad"
        Me.VtosProveedor.Location = New System.Drawing.Point(0, 100)
        Me.VtosProveedor.Name = "VtosProveedor"
        Me.VtosProveedor.PrimaryDataFields = "Vendimia"
        Me.VtosProveedor.SecondaryDataFields = Nothing
        Me.VtosProveedor.Size = New System.Drawing.Size(829, 289)
        Me.VtosProveedor.TabIndex = 1
        Me.VtosProveedor.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.VtosProveedor.UseCheck = True
        Me.VtosProveedor.ViewName = "frmBdgFacturacion"
        '
        'BdgFacturacion
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(837, 477)
        Me.Name = "BdgFacturacion"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.CabPanel.ResumeLayout(False)
        Me.frmFacturacion.ResumeLayout(False)
        Me.frmFacturacion.PerformLayout()
        Me.frameVencimientos.ResumeLayout(False)
        Me.frameVencimientos.PerformLayout()
        CType(Me.cmbVencimiento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoCalculo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VtosProveedor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
