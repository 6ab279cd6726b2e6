<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIGastosDistribucion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbAbonoPdte_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIGastosDistribucion))
        Me.advIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaD = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAlbaranH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAlbaranD = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIdAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.CmbAbonoPdte = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblAbonoPendiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraTop = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxFechaAlbaran = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbAbonoPdte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.CmbAbonoPdte)
        Me.FilterPanel.Controls.Add(Me.LblAbonoPendiente)
        Me.FilterPanel.Controls.Add(Me.advIdCliente)
        Me.FilterPanel.Controls.Add(Me.lblIDCliente)
        Me.FilterPanel.Controls.Add(Me.lblFechaH)
        Me.FilterPanel.Controls.Add(Me.lblFechaD)
        Me.FilterPanel.Controls.Add(Me.lblAlbaranH)
        Me.FilterPanel.Controls.Add(Me.lblAlbaranD)
        Me.FilterPanel.Controls.Add(Me.advIdAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.advIdAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 409)
        Me.FilterPanel.Size = New System.Drawing.Size(795, 82)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.FraTop)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(795, 409)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.FraTop, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.Grid.EntityName = "AlbaranVentaCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDAlbaranEntrega"
        Me.Grid.Location = New System.Drawing.Point(0, 41)
        Me.Grid.PrimaryDataFields = "IDAlbaranEntrega"
        Me.Grid.SecondaryDataFields = "IDAlbaranEntrega"
        Me.Grid.Size = New System.Drawing.Size(795, 368)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "CIGastosDistribucion"
        '
        'UiCommandBar1
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ToolBar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(795, 491)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(795, 491)
        '
        'advIdCliente
        '
        Me.advIdCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIdCliente.DisplayField = "IDCliente"
        Me.advIdCliente.EntityName = "Cliente"
        Me.advIdCliente.Location = New System.Drawing.Point(87, 22)
        Me.advIdCliente.Name = "advIdCliente"
        Me.advIdCliente.SecondaryDataFields = "IDCliente"
        Me.advIdCliente.Size = New System.Drawing.Size(104, 23)
        Me.advIdCliente.TabIndex = 0
        Me.advIdCliente.ViewName = "tbMaestroCliente"
        '
        'lblIDCliente
        '
        Me.lblIDCliente.Location = New System.Drawing.Point(15, 27)
        Me.lblIDCliente.Name = "lblIDCliente"
        Me.lblIDCliente.Size = New System.Drawing.Size(73, 13)
        Me.lblIDCliente.TabIndex = 29
        Me.lblIDCliente.Text = "Distribuidor"
        '
        'lblFechaH
        '
        Me.lblFechaH.Location = New System.Drawing.Point(647, 53)
        Me.lblFechaH.Name = "lblFechaH"
        Me.lblFechaH.Size = New System.Drawing.Size(20, 13)
        Me.lblFechaH.TabIndex = 28
        Me.lblFechaH.Text = " - "
        '
        'lblFechaD
        '
        Me.lblFechaD.Location = New System.Drawing.Point(435, 53)
        Me.lblFechaD.Name = "lblFechaD"
        Me.lblFechaD.Size = New System.Drawing.Size(40, 13)
        Me.lblFechaD.TabIndex = 27
        Me.lblFechaD.Text = "Fecha"
        '
        'lblAlbaranH
        '
        Me.lblAlbaranH.Location = New System.Drawing.Point(647, 27)
        Me.lblAlbaranH.Name = "lblAlbaranH"
        Me.lblAlbaranH.Size = New System.Drawing.Size(20, 13)
        Me.lblAlbaranH.TabIndex = 26
        Me.lblAlbaranH.Text = " - "
        '
        'lblAlbaranD
        '
        Me.lblAlbaranD.Location = New System.Drawing.Point(435, 27)
        Me.lblAlbaranD.Name = "lblAlbaranD"
        Me.lblAlbaranD.Size = New System.Drawing.Size(99, 13)
        Me.lblAlbaranD.TabIndex = 24
        Me.lblAlbaranD.Text = "Albarán Entrega"
        '
        'advIdAlbaranHasta
        '
        Me.advIdAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advIdAlbaranHasta.DisplayField = "NAlbaran"
        Me.advIdAlbaranHasta.EntityName = "AlbaranVentaCabecera"
        Me.advIdAlbaranHasta.Location = New System.Drawing.Point(674, 22)
        Me.advIdAlbaranHasta.Name = "advIdAlbaranHasta"
        Me.advIdAlbaranHasta.SecondaryDataFields = "IDAlbaran"
        Me.advIdAlbaranHasta.Size = New System.Drawing.Size(104, 23)
        Me.advIdAlbaranHasta.TabIndex = 3
        Me.advIdAlbaranHasta.ViewName = "tbAlbaranVentaCabecera"
        '
        'advIdAlbaranDesde
        '
        Me.advIdAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advIdAlbaranDesde.DisplayField = "NAlbaran"
        Me.advIdAlbaranDesde.EntityName = "AlbaranVentaCabecera"
        Me.advIdAlbaranDesde.Location = New System.Drawing.Point(535, 22)
        Me.advIdAlbaranDesde.Name = "advIdAlbaranDesde"
        Me.advIdAlbaranDesde.SecondaryDataFields = "IDAlbaran"
        Me.advIdAlbaranDesde.Size = New System.Drawing.Size(104, 23)
        Me.advIdAlbaranDesde.TabIndex = 2
        Me.advIdAlbaranDesde.ViewName = "tbAlbaranVentaCabecera"
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(535, 50)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaDesde.TabIndex = 4
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(674, 50)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaHasta.TabIndex = 5
        '
        'CmbAbonoPdte
        '
        CmbAbonoPdte_DesignTimeLayout.LayoutString = resources.GetString("CmbAbonoPdte_DesignTimeLayout.LayoutString")
        Me.CmbAbonoPdte.DesignTimeLayout = CmbAbonoPdte_DesignTimeLayout
        Me.CmbAbonoPdte.DisabledBackColor = System.Drawing.Color.White
        Me.CmbAbonoPdte.DisplayMember = "Text"
        Me.CmbAbonoPdte.Location = New System.Drawing.Point(87, 50)
        Me.CmbAbonoPdte.Name = "CmbAbonoPdte"
        Me.CmbAbonoPdte.SelectedIndex = -1
        Me.CmbAbonoPdte.SelectedItem = Nothing
        Me.CmbAbonoPdte.Size = New System.Drawing.Size(104, 21)
        Me.CmbAbonoPdte.TabIndex = 1
        Me.CmbAbonoPdte.ValueMember = "Value"
        '
        'LblAbonoPendiente
        '
        Me.LblAbonoPendiente.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblAbonoPendiente.Location = New System.Drawing.Point(15, 53)
        Me.LblAbonoPendiente.Name = "LblAbonoPendiente"
        Me.LblAbonoPendiente.Size = New System.Drawing.Size(76, 13)
        Me.LblAbonoPendiente.TabIndex = 31
        Me.LblAbonoPendiente.Text = "Abono Pdte."
        Me.LblAbonoPendiente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FraTop
        '
        Me.FraTop.Controls.Add(Me.cbxFechaAlbaran)
        Me.FraTop.Controls.Add(Me.lblFechaAlbaran)
        Me.FraTop.Controls.Add(Me.lblContador)
        Me.FraTop.Controls.Add(Me.AdvIDContador)
        Me.FraTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraTop.Location = New System.Drawing.Point(0, 0)
        Me.FraTop.Name = "FraTop"
        Me.FraTop.Size = New System.Drawing.Size(795, 41)
        Me.FraTop.TabIndex = 1
        Me.FraTop.TabStop = False
        '
        'cbxFechaAlbaran
        '
        Me.cbxFechaAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaAlbaran.Location = New System.Drawing.Point(110, 14)
        Me.cbxFechaAlbaran.Name = "cbxFechaAlbaran"
        Me.cbxFechaAlbaran.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaAlbaran.TabIndex = 50
        '
        'lblFechaAlbaran
        '
        Me.lblFechaAlbaran.Location = New System.Drawing.Point(17, 18)
        Me.lblFechaAlbaran.Name = "lblFechaAlbaran"
        Me.lblFechaAlbaran.Size = New System.Drawing.Size(88, 13)
        Me.lblFechaAlbaran.TabIndex = 53
        Me.lblFechaAlbaran.Text = "Fecha Albarán"
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(246, 19)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(60, 13)
        Me.lblContador.TabIndex = 52
        Me.lblContador.Tag = "IdRec=4809;"
        Me.lblContador.Text = "Contador"
        '
        'AdvIDContador
        '
        Me.AdvIDContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDContador.EntityName = "EntidadContador"
        Me.AdvIDContador.Location = New System.Drawing.Point(310, 14)
        Me.AdvIDContador.Name = "AdvIDContador"
        Me.AdvIDContador.SecondaryDataFields = "IDContador"
        Me.AdvIDContador.Size = New System.Drawing.Size(94, 23)
        Me.AdvIDContador.TabIndex = 51
        Me.AdvIDContador.ViewName = "tbEntidadContador"
        '
        'CIGastosDistribucion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(803, 579)
        Me.EntityName = "AlbaranVentaCabecera"
        Me.KeyField = "IDAlbaranEntrega"
        Me.Name = "CIGastosDistribucion"
        Me.Text = "Consulta Gastos Distribución"
        Me.UseCheck = True
        Me.ViewName = "CIGastosDistribucion"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbAbonoPdte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraTop.ResumeLayout(False)
        Me.FraTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents advIdCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAlbaranH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAlbaranD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIdAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents CmbAbonoPdte As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblAbonoPendiente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraTop As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cbxFechaAlbaran As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDContador As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
