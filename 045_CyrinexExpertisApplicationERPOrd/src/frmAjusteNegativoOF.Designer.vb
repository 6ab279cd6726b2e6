<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAjusteNegativoOF
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cboTipoMovimientoSalida_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAjusteNegativoOF))
        Dim grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboTipoMovimientoEntrada_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.fraDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblCantidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.fraFabricacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblUbicacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDUbicacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTipoMovimientoSalida = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboTipoMovimientoSalida = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtIDArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDAlmacen = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fraComponentes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.pnlComponentes = New Cyrinex.Expertis.Engine.UI.Panel
        Me.grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlComponentesTipoMov = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cboTipoMovimientoEntrada = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoMovimientoEntrada = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescTipoMovimientoSalida = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescTipoMovimientoEntrada = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Panel1.suspendlayout
        Me.fraDatos.suspendlayout
        Me.fraFabricacion.suspendlayout
        CType(Me.cboTipoMovimientoSalida,System.ComponentModel.ISupportInitialize).BeginInit
        Me.fraComponentes.suspendlayout
        Me.pnlComponentes.suspendlayout
        CType(Me.grid,System.ComponentModel.ISupportInitialize).BeginInit
        Me.pnlComponentesTipoMov.suspendlayout
        CType(Me.cboTipoMovimientoEntrada,System.ComponentModel.ISupportInitialize).BeginInit
        Me.suspendlayout
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Controls.Add(Me.cmbAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 533)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(641, 40)
        Me.Panel1.TabIndex = 0
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(322, 7)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(92, 27)
        Me.cmbCancelar.TabIndex = 1
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(226, 7)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(92, 27)
        Me.cmbAceptar.TabIndex = 0
        Me.cmbAceptar.Text = "Aceptar"
        '
        'fraDatos
        '
        Me.fraDatos.Controls.Add(Me.lblCantidad)
        Me.fraDatos.Controls.Add(Me.ntxCantidad)
        Me.fraDatos.Controls.Add(Me.cbxFecha)
        Me.fraDatos.Controls.Add(Me.lblFecha)
        Me.fraDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatos.Location = New System.Drawing.Point(0, 0)
        Me.fraDatos.Name = "fraDatos"
        Me.fraDatos.Size = New System.Drawing.Size(641, 49)
        Me.fraDatos.TabIndex = 1
        Me.fraDatos.TabStop = false
        '
        'lblCantidad
        '
        Me.lblCantidad.Location = New System.Drawing.Point(344, 21)
        Me.lblCantidad.Name = "lblCantidad"
        Me.lblCantidad.Size = New System.Drawing.Size(58, 13)
        Me.lblCantidad.TabIndex = 3
        Me.lblCantidad.Text = "Cantidad"
        '
        'ntxCantidad
        '
        Me.ntxCantidad.DisabledBackColor = System.Drawing.Color.White
        Me.ntxCantidad.Location = New System.Drawing.Point(405, 17)
        Me.ntxCantidad.Name = "ntxCantidad"
        Me.ntxCantidad.Size = New System.Drawing.Size(84, 21)
        Me.ntxCantidad.TabIndex = 2
        '
        'cbxFecha
        '
        Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFecha.Location = New System.Drawing.Point(196, 17)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(105, 21)
        Me.cbxFecha.TabIndex = 1
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(152, 21)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 0
        Me.lblFecha.Text = "Fecha"
        '
        'fraFabricacion
        '
        Me.fraFabricacion.Controls.Add(Me.LblUbicacion)
        Me.fraFabricacion.Controls.Add(Me.ulDescTipoMovimientoSalida)
        Me.fraFabricacion.Controls.Add(Me.txtIDUbicacion)
        Me.fraFabricacion.Controls.Add(Me.lblTipoMovimientoSalida)
        Me.fraFabricacion.Controls.Add(Me.LblLote)
        Me.fraFabricacion.Controls.Add(Me.cboTipoMovimientoSalida)
        Me.fraFabricacion.Controls.Add(Me.txtLote)
        Me.fraFabricacion.Controls.Add(Me.txtIDArticulo)
        Me.fraFabricacion.Controls.Add(Me.LblAlmacen)
        Me.fraFabricacion.Controls.Add(Me.LblArticulo)
        Me.fraFabricacion.Controls.Add(Me.txtIDAlmacen)
        Me.fraFabricacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraFabricacion.Location = New System.Drawing.Point(0, 49)
        Me.fraFabricacion.Name = "fraFabricacion"
        Me.fraFabricacion.Size = New System.Drawing.Size(641, 85)
        Me.fraFabricacion.TabIndex = 2
        Me.fraFabricacion.TabStop = false
        Me.fraFabricacion.Text = "Fabricado"
        '
        'LblUbicacion
        '
        Me.LblUbicacion.Location = New System.Drawing.Point(468, 56)
        Me.LblUbicacion.Name = "LblUbicacion"
        Me.LblUbicacion.Size = New System.Drawing.Size(61, 13)
        Me.LblUbicacion.TabIndex = 84
        Me.LblUbicacion.Text = "Ubicación"
        Me.LblUbicacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIDUbicacion
        '
        Me.txtIDUbicacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDUbicacion.Enabled = false
        Me.txtIDUbicacion.Location = New System.Drawing.Point(532, 52)
        Me.txtIDUbicacion.Name = "txtIDUbicacion"
        Me.txtIDUbicacion.ReadOnly = true
        Me.txtIDUbicacion.Size = New System.Drawing.Size(93, 21)
        Me.txtIDUbicacion.TabIndex = 83
        '
        'lblTipoMovimientoSalida
        '
        Me.lblTipoMovimientoSalida.Location = New System.Drawing.Point(33, 24)
        Me.lblTipoMovimientoSalida.Name = "lblTipoMovimientoSalida"
        Me.lblTipoMovimientoSalida.Size = New System.Drawing.Size(169, 13)
        Me.lblTipoMovimientoSalida.TabIndex = 13
        Me.lblTipoMovimientoSalida.Text = "Tipo de movimiento (Salida)"
        '
        'LblLote
        '
        Me.LblLote.Location = New System.Drawing.Point(341, 56)
        Me.LblLote.Name = "LblLote"
        Me.LblLote.Size = New System.Drawing.Size(31, 13)
        Me.LblLote.TabIndex = 82
        Me.LblLote.Text = "Lote"
        Me.LblLote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTipoMovimientoSalida
        '
        cboTipoMovimientoSalida_DesignTimeLayout.LayoutString = resources.GetString("cboTipoMovimientoSalida_DesignTimeLayout.LayoutString")
        Me.cboTipoMovimientoSalida.DesignTimeLayout = cboTipoMovimientoSalida_DesignTimeLayout
        Me.cboTipoMovimientoSalida.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoMovimientoSalida.DisplayMember = "CodTipoMovimiento"
        Me.cboTipoMovimientoSalida.Location = New System.Drawing.Point(209, 20)
        Me.cboTipoMovimientoSalida.Name = "cboTipoMovimientoSalida"
        Me.cboTipoMovimientoSalida.SelectedIndex = -1
        Me.cboTipoMovimientoSalida.SelectedItem = Nothing
        Me.cboTipoMovimientoSalida.Size = New System.Drawing.Size(63, 21)
        Me.cboTipoMovimientoSalida.TabIndex = 11
        Me.cboTipoMovimientoSalida.ValueMember = "IDTipoMovimiento"
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Enabled = false
        Me.txtLote.Location = New System.Drawing.Point(375, 52)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.ReadOnly = true
        Me.txtLote.Size = New System.Drawing.Size(87, 21)
        Me.txtLote.TabIndex = 87
        '
        'txtIDArticulo
        '
        Me.txtIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDArticulo.Enabled = false
        Me.txtIDArticulo.Location = New System.Drawing.Point(87, 52)
        Me.txtIDArticulo.Name = "txtIDArticulo"
        Me.txtIDArticulo.ReadOnly = true
        Me.txtIDArticulo.Size = New System.Drawing.Size(96, 21)
        Me.txtIDArticulo.TabIndex = 77
        '
        'LblAlmacen
        '
        Me.LblAlmacen.Location = New System.Drawing.Point(189, 56)
        Me.LblAlmacen.Name = "LblAlmacen"
        Me.LblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.LblAlmacen.TabIndex = 80
        Me.LblAlmacen.Text = "Almacén"
        Me.LblAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(33, 56)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 79
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIDAlmacen
        '
        Me.txtIDAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDAlmacen.Enabled = false
        Me.txtIDAlmacen.Location = New System.Drawing.Point(247, 52)
        Me.txtIDAlmacen.Name = "txtIDAlmacen"
        Me.txtIDAlmacen.ReadOnly = true
        Me.txtIDAlmacen.Size = New System.Drawing.Size(87, 21)
        Me.txtIDAlmacen.TabIndex = 78
        '
        'fraComponentes
        '
        Me.fraComponentes.Controls.Add(Me.pnlComponentes)
        Me.fraComponentes.Controls.Add(Me.pnlComponentesTipoMov)
        Me.fraComponentes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraComponentes.Location = New System.Drawing.Point(0, 134)
        Me.fraComponentes.Name = "fraComponentes"
        Me.fraComponentes.Size = New System.Drawing.Size(641, 399)
        Me.fraComponentes.TabIndex = 3
        Me.fraComponentes.TabStop = false
        Me.fraComponentes.Text = "Componentes"
        '
        'pnlComponentes
        '
        Me.pnlComponentes.Controls.Add(Me.grid)
        Me.pnlComponentes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlComponentes.Location = New System.Drawing.Point(3, 59)
        Me.pnlComponentes.Name = "pnlComponentes"
        Me.pnlComponentes.Size = New System.Drawing.Size(635, 337)
        Me.pnlComponentes.TabIndex = 14
        '
        'grid
        '
        Me.grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDComponente", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDArticulo", "IDComponente")}), "advArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "Almacen", "IDAlmacen", "advAlmacen")})
        Me.grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        grid_DesignTimeLayout.LayoutString = resources.GetString("grid_DesignTimeLayout.LayoutString")
        Me.grid.DesignTimeLayout = grid_DesignTimeLayout
        Me.grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grid.EntityName = ""
        Me.grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grid.FrozenColumns = 2
        Me.grid.Location = New System.Drawing.Point(0, 0)
        Me.grid.Name = "grid"
        Me.grid.PrimaryDataFields = ""
        Me.grid.SecondaryDataFields = ""
        Me.grid.Size = New System.Drawing.Size(635, 337)
        Me.grid.TabIndex = 26
        Me.grid.ViewName = "vFrmOrdenFabricacionListaMaterialesNoDescontados"
        '
        'pnlComponentesTipoMov
        '
        Me.pnlComponentesTipoMov.Controls.Add(Me.cboTipoMovimientoEntrada)
        Me.pnlComponentesTipoMov.Controls.Add(Me.lblTipoMovimientoEntrada)
        Me.pnlComponentesTipoMov.Controls.Add(Me.ulDescTipoMovimientoEntrada)
        Me.pnlComponentesTipoMov.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlComponentesTipoMov.Location = New System.Drawing.Point(3, 17)
        Me.pnlComponentesTipoMov.Name = "pnlComponentesTipoMov"
        Me.pnlComponentesTipoMov.Size = New System.Drawing.Size(635, 42)
        Me.pnlComponentesTipoMov.TabIndex = 15
        '
        'cboTipoMovimientoEntrada
        '
        cboTipoMovimientoEntrada_DesignTimeLayout.LayoutString = resources.GetString("cboTipoMovimientoEntrada_DesignTimeLayout.LayoutString")
        Me.cboTipoMovimientoEntrada.DesignTimeLayout = cboTipoMovimientoEntrada_DesignTimeLayout
        Me.cboTipoMovimientoEntrada.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoMovimientoEntrada.DisplayMember = "CodTipoMovimiento"
        Me.cboTipoMovimientoEntrada.Location = New System.Drawing.Point(209, 13)
        Me.cboTipoMovimientoEntrada.Name = "cboTipoMovimientoEntrada"
        Me.cboTipoMovimientoEntrada.SelectedIndex = -1
        Me.cboTipoMovimientoEntrada.SelectedItem = Nothing
        Me.cboTipoMovimientoEntrada.Size = New System.Drawing.Size(63, 21)
        Me.cboTipoMovimientoEntrada.TabIndex = 11
        Me.cboTipoMovimientoEntrada.ValueMember = "IDTipoMovimiento"
        '
        'lblTipoMovimientoEntrada
        '
        Me.lblTipoMovimientoEntrada.Location = New System.Drawing.Point(30, 17)
        Me.lblTipoMovimientoEntrada.Name = "lblTipoMovimientoEntrada"
        Me.lblTipoMovimientoEntrada.Size = New System.Drawing.Size(178, 13)
        Me.lblTipoMovimientoEntrada.TabIndex = 13
        Me.lblTipoMovimientoEntrada.Text = "Tipo de movimiento (Entrada)"
        '
        'ulDescTipoMovimientoSalida
        '
        Me.ulDescTipoMovimientoSalida.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ulDescTipoMovimientoSalida.Location = New System.Drawing.Point(275, 20)
        Me.ulDescTipoMovimientoSalida.Name = "ulDescTipoMovimientoSalida"
        Me.ulDescTipoMovimientoSalida.Size = New System.Drawing.Size(191, 21)
        Me.ulDescTipoMovimientoSalida.TabIndex = 12
        Me.ulDescTipoMovimientoSalida.Visible = false
        '
        'ulDescTipoMovimientoEntrada
        '
        Me.ulDescTipoMovimientoEntrada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ulDescTipoMovimientoEntrada.Location = New System.Drawing.Point(275, 13)
        Me.ulDescTipoMovimientoEntrada.Name = "ulDescTipoMovimientoEntrada"
        Me.ulDescTipoMovimientoEntrada.Size = New System.Drawing.Size(191, 21)
        Me.ulDescTipoMovimientoEntrada.TabIndex = 12
        Me.ulDescTipoMovimientoEntrada.Visible = false
        '
        'frmAjusteNegativoOF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.font
        Me.ClientSize = New System.Drawing.Size(641, 573)
        Me.Controls.Add(Me.fraComponentes)
        Me.Controls.Add(Me.fraFabricacion)
        Me.Controls.Add(Me.fraDatos)
        Me.Controls.Add(Me.Panel1)
        Me.EntityName = "OrdenFabricacion"
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmAjusteNegativoOF"
        Me.NavigationFields = "IDOrden"
        Me.Text = "Ajuste Negativo de OF"
        Me.ViewName = "frmMntCtlProdOFCompleta"
        Me.Panel1.ResumeLayout(False)
        Me.fraDatos.ResumeLayout(False)
        Me.fraDatos.PerformLayout
        Me.fraFabricacion.ResumeLayout(False)
        Me.fraFabricacion.PerformLayout
        CType(Me.cboTipoMovimientoSalida,System.ComponentModel.ISupportInitialize).EndInit
        Me.fraComponentes.ResumeLayout(False)
        Me.pnlComponentes.ResumeLayout(False)
        CType(Me.grid,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlComponentesTipoMov.ResumeLayout(False)
        Me.pnlComponentesTipoMov.PerformLayout
        CType(Me.cboTipoMovimientoEntrada,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(False)

End Sub
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents fraDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fraFabricacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fraComponentes As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblCantidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxCantidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTipoMovimientoSalida As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboTipoMovimientoSalida As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblTipoMovimientoEntrada As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboTipoMovimientoEntrada As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIDArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDAlmacen As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblUbicacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDUbicacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents pnlComponentesTipoMov As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlComponentes As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents grid As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents ulDescTipoMovimientoSalida As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulDescTipoMovimientoEntrada As Cyrinex.Expertis.Engine.UI.UnderLineLabel
End Class
