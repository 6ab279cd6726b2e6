Partial Class CIIngresosGastos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents pnlTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTotalGastosPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalGastosReal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalContratado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalFacturado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxTotalGastosPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxTotalGastosReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxTotalContratado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxTotalFacturado As Cyrinex.Expertis.Engine.UI.NumericTextBox



    'NOTA: el Diseñador de Windows Forms requiere el siguiente proceso
    'Puede modificarse en el Diseñador de Windows Forms.  
    'No lo modifique en el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIIngresosGastos))
        Me.pnlTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTotalGastosPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalGastosReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalContratado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalFacturado = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxTotalGastosPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxTotalGastosReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxTotalContratado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxTotalFacturado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblObraHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblObraDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDObraHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDObraDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlTotales.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblObraHasta)
        Me.FilterPanel.Controls.Add(Me.lblObraDesde)
        Me.FilterPanel.Controls.Add(Me.advIDObraHasta)
        Me.FilterPanel.Controls.Add(Me.advIDObraDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 280)
        Me.FilterPanel.Size = New System.Drawing.Size(683, 49)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlTotales)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(683, 280)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "ObraCabecera"
        Me.Grid.KeyField = "IDObra"
        Me.Grid.Size = New System.Drawing.Size(683, 231)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vObraPromoCIIngresosGastos"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(683, 329)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(683, 329)
        '
        'pnlTotales
        '
        Me.pnlTotales.Controls.Add(Me.lblTotalGastosPrev)
        Me.pnlTotales.Controls.Add(Me.lblTotalGastosReal)
        Me.pnlTotales.Controls.Add(Me.lblTotalContratado)
        Me.pnlTotales.Controls.Add(Me.lblTotalFacturado)
        Me.pnlTotales.Controls.Add(Me.ntxTotalGastosPrev)
        Me.pnlTotales.Controls.Add(Me.ntxTotalGastosReal)
        Me.pnlTotales.Controls.Add(Me.ntxTotalContratado)
        Me.pnlTotales.Controls.Add(Me.ntxTotalFacturado)
        Me.pnlTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotales.Location = New System.Drawing.Point(0, 231)
        Me.pnlTotales.Name = "pnlTotales"
        Me.pnlTotales.Size = New System.Drawing.Size(683, 49)
        Me.pnlTotales.TabIndex = 1
        '
        'lblTotalGastosPrev
        '
        Me.lblTotalGastosPrev.AutoSize = False
        Me.lblTotalGastosPrev.Location = New System.Drawing.Point(200, 5)
        Me.lblTotalGastosPrev.Name = "lblTotalGastosPrev"
        Me.lblTotalGastosPrev.Size = New System.Drawing.Size(115, 17)
        Me.lblTotalGastosPrev.TabIndex = 19
        Me.lblTotalGastosPrev.Text = "Total Gasto Prev."
        Me.lblTotalGastosPrev.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalGastosReal
        '
        Me.lblTotalGastosReal.AutoSize = False
        Me.lblTotalGastosReal.Location = New System.Drawing.Point(320, 5)
        Me.lblTotalGastosReal.Name = "lblTotalGastosReal"
        Me.lblTotalGastosReal.Size = New System.Drawing.Size(115, 17)
        Me.lblTotalGastosReal.TabIndex = 24
        Me.lblTotalGastosReal.Text = "Total Gasto Real"
        Me.lblTotalGastosReal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalContratado
        '
        Me.lblTotalContratado.AutoSize = False
        Me.lblTotalContratado.Location = New System.Drawing.Point(440, 5)
        Me.lblTotalContratado.Name = "lblTotalContratado"
        Me.lblTotalContratado.Size = New System.Drawing.Size(115, 17)
        Me.lblTotalContratado.TabIndex = 25
        Me.lblTotalContratado.Text = "Total Contratado"
        Me.lblTotalContratado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalFacturado
        '
        Me.lblTotalFacturado.AutoSize = False
        Me.lblTotalFacturado.Location = New System.Drawing.Point(560, 5)
        Me.lblTotalFacturado.Name = "lblTotalFacturado"
        Me.lblTotalFacturado.Size = New System.Drawing.Size(115, 17)
        Me.lblTotalFacturado.TabIndex = 26
        Me.lblTotalFacturado.Text = "Total Facturado"
        Me.lblTotalFacturado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ntxTotalGastosPrev
        '
        Me.ntxTotalGastosPrev.DisabledBackColor = System.Drawing.Color.White
        Me.ntxTotalGastosPrev.Enabled = False
        Me.ntxTotalGastosPrev.Location = New System.Drawing.Point(200, 23)
        Me.ntxTotalGastosPrev.Name = "ntxTotalGastosPrev"
        Me.ntxTotalGastosPrev.Size = New System.Drawing.Size(115, 21)
        Me.ntxTotalGastosPrev.TabIndex = 23
        '
        'ntxTotalGastosReal
        '
        Me.ntxTotalGastosReal.DisabledBackColor = System.Drawing.Color.White
        Me.ntxTotalGastosReal.Enabled = False
        Me.ntxTotalGastosReal.Location = New System.Drawing.Point(320, 23)
        Me.ntxTotalGastosReal.Name = "ntxTotalGastosReal"
        Me.ntxTotalGastosReal.Size = New System.Drawing.Size(115, 21)
        Me.ntxTotalGastosReal.TabIndex = 22
        '
        'ntxTotalContratado
        '
        Me.ntxTotalContratado.DisabledBackColor = System.Drawing.Color.White
        Me.ntxTotalContratado.Enabled = False
        Me.ntxTotalContratado.Location = New System.Drawing.Point(440, 23)
        Me.ntxTotalContratado.Name = "ntxTotalContratado"
        Me.ntxTotalContratado.Size = New System.Drawing.Size(115, 21)
        Me.ntxTotalContratado.TabIndex = 21
        '
        'ntxTotalFacturado
        '
        Me.ntxTotalFacturado.DisabledBackColor = System.Drawing.Color.White
        Me.ntxTotalFacturado.Enabled = False
        Me.ntxTotalFacturado.Location = New System.Drawing.Point(560, 23)
        Me.ntxTotalFacturado.Name = "ntxTotalFacturado"
        Me.ntxTotalFacturado.Size = New System.Drawing.Size(115, 21)
        Me.ntxTotalFacturado.TabIndex = 20
        '
        'lblObraHasta
        '
        Me.lblObraHasta.Location = New System.Drawing.Point(244, 25)
        Me.lblObraHasta.Name = "lblObraHasta"
        Me.lblObraHasta.Size = New System.Drawing.Size(71, 13)
        Me.lblObraHasta.TabIndex = 115
        Me.lblObraHasta.Tag = "IdRec=6005;"
        Me.lblObraHasta.Text = "Obra Hasta"
        '
        'lblObraDesde
        '
        Me.lblObraDesde.Location = New System.Drawing.Point(40, 25)
        Me.lblObraDesde.Name = "lblObraDesde"
        Me.lblObraDesde.Size = New System.Drawing.Size(75, 13)
        Me.lblObraDesde.TabIndex = 116
        Me.lblObraDesde.Tag = "IdRec=6008;"
        Me.lblObraDesde.Text = "Obra Desde"
        '
        'advIDObraHasta
        '
        Me.advIDObraHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advIDObraHasta.DisplayField = "NObra"
        Me.advIDObraHasta.EntityName = "ObraCabecera"
        Me.advIDObraHasta.Location = New System.Drawing.Point(320, 20)
        Me.advIDObraHasta.Name = "advIDObraHasta"
        Me.advIDObraHasta.PrimaryDataFields = "IDObra"
        Me.advIDObraHasta.SecondaryDataFields = "IDObra"
        Me.advIDObraHasta.Size = New System.Drawing.Size(100, 23)
        Me.advIDObraHasta.TabIndex = 1
        Me.advIDObraHasta.ViewName = "tbObraCabecera"
        '
        'advIDObraDesde
        '
        Me.advIDObraDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advIDObraDesde.DisplayField = "NObra"
        Me.advIDObraDesde.EntityName = "ObraCabecera"
        Me.advIDObraDesde.Location = New System.Drawing.Point(116, 20)
        Me.advIDObraDesde.Name = "advIDObraDesde"
        Me.advIDObraDesde.PrimaryDataFields = "IDObra"
        Me.advIDObraDesde.SecondaryDataFields = "IDObra"
        Me.advIDObraDesde.Size = New System.Drawing.Size(100, 23)
        Me.advIDObraDesde.TabIndex = 0
        Me.advIDObraDesde.ViewName = "tbObraCabecera"
        '
        'CIIngresosGastos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(691, 417)
        Me.EntityName = "ObraCabecera"
        Me.KeyField = "IDObra"
        Me.Name = "CIIngresosGastos"
        Me.ViewName = "vObraPromoCIIngresosGastos"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlTotales.ResumeLayout(False)
        Me.pnlTotales.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblObraHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblObraDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDObraHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDObraDesde As Cyrinex.Expertis.Engine.UI.AdvSearch

End Class
