Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIResultAnalisis
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents dttFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents dttFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdDepositoH As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdDepositoD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdDepositoD As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdArticuloP As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIdAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIdAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblClasifOp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoOp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdClasifOp As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIdTipoOp As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents NTxtValorDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NTxtValorHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblValorD As System.Windows.Forms.Label
    Friend WithEvents lblValorH As System.Windows.Forms.Label

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIResultAnalisis))
    Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
    Me.dttFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaD = New Cyrinex.Expertis.Engine.UI.Label
    Me.dttFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvIdDepositoH = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.lblIdDepositoD = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvIdDepositoD = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvIdArticuloP = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.AdvIdAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblIdAnalisis = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvIdVariable = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblClasifOp = New Cyrinex.Expertis.Engine.UI.Label
    Me.lblTipoOp = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvIdClasifOp = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.AdvIdTipoOp = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.NTxtValorDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.NTxtValorHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.lblValorD = New System.Windows.Forms.Label
    Me.lblValorH = New System.Windows.Forms.Label
    Me.FilterPanel.SuspendLayout()
    Me.CIMntoGridPanel.suspendlayout()
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanel.SuspendLayout()
    Me.MainPanelCIMntoContainer.SuspendLayout()
    Me.SuspendLayout()
    '
    'FilterPanel
    '
    Me.FilterPanel.Controls.Add(Me.lblValorH)
    Me.FilterPanel.Controls.Add(Me.lblValorD)
    Me.FilterPanel.Controls.Add(Me.NTxtValorHasta)
    Me.FilterPanel.Controls.Add(Me.NTxtValorDesde)
    Me.FilterPanel.Controls.Add(Me.LblClasifOp)
    Me.FilterPanel.Controls.Add(Me.lblTipoOp)
    Me.FilterPanel.Controls.Add(Me.Label3)
    Me.FilterPanel.Controls.Add(Me.LblIdAnalisis)
    Me.FilterPanel.Controls.Add(Me.Label4)
    Me.FilterPanel.Controls.Add(Me.Label2)
    Me.FilterPanel.Controls.Add(Me.LblFechaD)
    Me.FilterPanel.Controls.Add(Me.Label1)
    Me.FilterPanel.Controls.Add(Me.lblIdDepositoD)
    Me.FilterPanel.Controls.Add(Me.AdvIdClasifOp)
    Me.FilterPanel.Controls.Add(Me.AdvIdTipoOp)
    Me.FilterPanel.Controls.Add(Me.AdvIdVariable)
    Me.FilterPanel.Controls.Add(Me.AdvIdAnalisis)
    Me.FilterPanel.Controls.Add(Me.AdvIdArticuloP)
    Me.FilterPanel.Controls.Add(Me.dttFechaHasta)
    Me.FilterPanel.Controls.Add(Me.dttFechaDesde)
    Me.FilterPanel.Controls.Add(Me.AdvIdDepositoH)
    Me.FilterPanel.Controls.Add(Me.AdvIdDepositoD)
    Me.FilterPanel.Location = New System.Drawing.Point(0, 141)
    Me.FilterPanel.Size = New System.Drawing.Size(584, 128)
    '
    'CIMntoGridPanel
    '
    Me.CIMntoGridPanel.Size = New System.Drawing.Size(584, 141)
    '
    'Grid
    '
    GridEX1_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
    Me.Grid.DesignTimeLayout = GridEX1_DesignTimeLayout
    Me.Grid.EntityName = "BdgVinoAnalisis"
    Me.Grid.Size = New System.Drawing.Size(584, 141)
    Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.Grid.ViewName = "frmBdgCIResultAnalisis"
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
    Me.MainPanel.Size = New System.Drawing.Size(584, 269)
    '
    'MainPanelCIMntoContainer
    '
    Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(584, 269)
    '
    'Label2
    '
    Me.Label2.Location = New System.Drawing.Point(8, 100)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(76, 13)
    Me.Label2.TabIndex = 15
    Me.Label2.Text = "Fecha Hasta"
    '
    'dttFechaHasta
    '
    Me.dttFechaHasta.DisabledBackColor = System.Drawing.Color.White
    Me.dttFechaHasta.Location = New System.Drawing.Point(112, 100)
    Me.dttFechaHasta.Name = "dttFechaHasta"
    Me.dttFechaHasta.Size = New System.Drawing.Size(96, 21)
    Me.dttFechaHasta.TabIndex = 3
    '
    'LblFechaD
    '
    Me.LblFechaD.Location = New System.Drawing.Point(8, 76)
    Me.LblFechaD.Name = "LblFechaD"
    Me.LblFechaD.Size = New System.Drawing.Size(80, 13)
    Me.LblFechaD.TabIndex = 13
    Me.LblFechaD.Text = "Fecha Desde"
    '
    'dttFechaDesde
    '
    Me.dttFechaDesde.DisabledBackColor = System.Drawing.Color.White
    Me.dttFechaDesde.Location = New System.Drawing.Point(112, 76)
    Me.dttFechaDesde.Name = "dttFechaDesde"
    Me.dttFechaDesde.Size = New System.Drawing.Size(96, 21)
    Me.dttFechaDesde.TabIndex = 2
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(8, 50)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(93, 13)
    Me.Label1.TabIndex = 11
    Me.Label1.Text = "Deposito Hasta"
    '
    'AdvIdDepositoH
    '
    Me.AdvIdDepositoH.DisabledBackColor = System.Drawing.Color.White
    Me.AdvIdDepositoH.EntityName = "BdgDeposito"
    Me.AdvIdDepositoH.Location = New System.Drawing.Point(112, 50)
    Me.AdvIdDepositoH.Name = "AdvIdDepositoH"
    Me.AdvIdDepositoH.PrimaryDataFields = "IdDeposito"
    Me.AdvIdDepositoH.SecondaryDataFields = "IdDeposito"
    Me.AdvIdDepositoH.Size = New System.Drawing.Size(96, 23)
    Me.AdvIdDepositoH.TabIndex = 1
    '
    'lblIdDepositoD
    '
    Me.lblIdDepositoD.Location = New System.Drawing.Point(8, 24)
    Me.lblIdDepositoD.Name = "lblIdDepositoD"
    Me.lblIdDepositoD.Size = New System.Drawing.Size(97, 13)
    Me.lblIdDepositoD.TabIndex = 9
    Me.lblIdDepositoD.Text = "Deposito Desde"
    '
    'AdvIdDepositoD
    '
    Me.AdvIdDepositoD.DisabledBackColor = System.Drawing.Color.White
    Me.AdvIdDepositoD.EntityName = "BdgDeposito"
    Me.AdvIdDepositoD.Location = New System.Drawing.Point(112, 24)
    Me.AdvIdDepositoD.Name = "AdvIdDepositoD"
    Me.AdvIdDepositoD.PrimaryDataFields = "IdDeposito"
    Me.AdvIdDepositoD.SecondaryDataFields = "IdDeposito"
    Me.AdvIdDepositoD.Size = New System.Drawing.Size(96, 23)
    Me.AdvIdDepositoD.TabIndex = 0
    '
    'Label4
    '
    Me.Label4.Location = New System.Drawing.Point(224, 24)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(54, 13)
    Me.Label4.TabIndex = 17
    Me.Label4.Text = "Artículo "
    '
    'AdvIdArticuloP
    '
    Me.AdvIdArticuloP.DisabledBackColor = System.Drawing.Color.White
    Me.AdvIdArticuloP.EntityName = "Articulo"
    Me.AdvIdArticuloP.Location = New System.Drawing.Point(288, 24)
    Me.AdvIdArticuloP.Name = "AdvIdArticuloP"
    Me.AdvIdArticuloP.PrimaryDataFields = "IdArticulo"
    Me.AdvIdArticuloP.SecondaryDataFields = "IdArticulo"
    Me.AdvIdArticuloP.Size = New System.Drawing.Size(104, 23)
    Me.AdvIdArticuloP.TabIndex = 4
    '
    'AdvIdAnalisis
    '
    Me.AdvIdAnalisis.DisabledBackColor = System.Drawing.Color.White
    Me.AdvIdAnalisis.EntityName = "BdgAnalisis"
    Me.AdvIdAnalisis.Location = New System.Drawing.Point(288, 50)
    Me.AdvIdAnalisis.Name = "AdvIdAnalisis"
    Me.AdvIdAnalisis.PrimaryDataFields = "IdAnalisis"
    Me.AdvIdAnalisis.SecondaryDataFields = "IdAnalisis"
    Me.AdvIdAnalisis.Size = New System.Drawing.Size(104, 23)
    Me.AdvIdAnalisis.TabIndex = 5
    '
    'LblIdAnalisis
    '
    Me.LblIdAnalisis.Location = New System.Drawing.Point(224, 50)
    Me.LblIdAnalisis.Name = "LblIdAnalisis"
    Me.LblIdAnalisis.Size = New System.Drawing.Size(50, 13)
    Me.LblIdAnalisis.TabIndex = 19
    Me.LblIdAnalisis.Text = "Analisis"
    '
    'AdvIdVariable
    '
    Me.AdvIdVariable.DisabledBackColor = System.Drawing.Color.White
    Me.AdvIdVariable.EntityName = "BdgVariable"
    Me.AdvIdVariable.Location = New System.Drawing.Point(288, 76)
    Me.AdvIdVariable.Name = "AdvIdVariable"
    Me.AdvIdVariable.PrimaryDataFields = "IdVariable"
    Me.AdvIdVariable.SecondaryDataFields = "IdVariable"
    Me.AdvIdVariable.Size = New System.Drawing.Size(104, 23)
    Me.AdvIdVariable.TabIndex = 6
    '
    'Label3
    '
    Me.Label3.Location = New System.Drawing.Point(224, 76)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(53, 13)
    Me.Label3.TabIndex = 21
    Me.Label3.Text = "Variable"
    '
    'LblClasifOp
    '
    Me.LblClasifOp.Location = New System.Drawing.Point(408, 50)
    Me.LblClasifOp.Name = "LblClasifOp"
    Me.LblClasifOp.Size = New System.Drawing.Size(76, 13)
    Me.LblClasifOp.TabIndex = 25
    Me.LblClasifOp.Text = "Clasific. Op."
    '
    'lblTipoOp
    '
    Me.lblTipoOp.Location = New System.Drawing.Point(408, 24)
    Me.lblTipoOp.Name = "lblTipoOp"
    Me.lblTipoOp.Size = New System.Drawing.Size(55, 13)
    Me.lblTipoOp.TabIndex = 23
    Me.lblTipoOp.Text = "Tipo Op."
    '
    'AdvIdClasifOp
    '
    Me.AdvIdClasifOp.DisabledBackColor = System.Drawing.Color.White
    Me.AdvIdClasifOp.EntityName = "BdgClasificacionTipoOp"
    Me.AdvIdClasifOp.Location = New System.Drawing.Point(488, 50)
    Me.AdvIdClasifOp.Name = "AdvIdClasifOp"
    Me.AdvIdClasifOp.PrimaryDataFields = "IdClasificacion"
    Me.AdvIdClasifOp.SecondaryDataFields = "IdClasificacion"
    Me.AdvIdClasifOp.Size = New System.Drawing.Size(88, 23)
    Me.AdvIdClasifOp.TabIndex = 8
    '
    'AdvIdTipoOp
    '
    Me.AdvIdTipoOp.DisabledBackColor = System.Drawing.Color.White
    Me.AdvIdTipoOp.EntityName = "bdgTipooperacion"
    Me.AdvIdTipoOp.Location = New System.Drawing.Point(488, 24)
    Me.AdvIdTipoOp.Name = "AdvIdTipoOp"
    Me.AdvIdTipoOp.PrimaryDataFields = "IdtipoOperacion"
    Me.AdvIdTipoOp.SecondaryDataFields = "IdtipoOperacion"
    Me.AdvIdTipoOp.Size = New System.Drawing.Size(88, 23)
    Me.AdvIdTipoOp.TabIndex = 7
    '
    'NTxtValorDesde
    '
    Me.NTxtValorDesde.DisabledBackColor = System.Drawing.Color.White
    Me.NTxtValorDesde.Location = New System.Drawing.Point(488, 76)
    Me.NTxtValorDesde.Name = "NTxtValorDesde"
    Me.NTxtValorDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
    Me.NTxtValorDesde.Size = New System.Drawing.Size(88, 21)
    Me.NTxtValorDesde.TabIndex = 9
    '
    'NTxtValorHasta
    '
    Me.NTxtValorHasta.DisabledBackColor = System.Drawing.Color.White
    Me.NTxtValorHasta.Location = New System.Drawing.Point(488, 100)
    Me.NTxtValorHasta.Name = "NTxtValorHasta"
    Me.NTxtValorHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
    Me.NTxtValorHasta.Size = New System.Drawing.Size(88, 21)
    Me.NTxtValorHasta.TabIndex = 10
    '
    'lblValorD
    '
    Me.lblValorD.AutoSize = True
    Me.lblValorD.Location = New System.Drawing.Point(408, 76)
    Me.lblValorD.Name = "lblValorD"
    Me.lblValorD.Size = New System.Drawing.Size(76, 13)
    Me.lblValorD.TabIndex = 28
    Me.lblValorD.Text = "Valor Desde"
    '
    'lblValorH
    '
    Me.lblValorH.AutoSize = True
    Me.lblValorH.Location = New System.Drawing.Point(408, 100)
    Me.lblValorH.Name = "lblValorH"
    Me.lblValorH.Size = New System.Drawing.Size(72, 13)
    Me.lblValorH.TabIndex = 29
    Me.lblValorH.Text = "Valor Hasta"
    '
    'BdgCIResultAnalisis
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(592, 357)
    Me.EntityName = "BdgVinoAnalisis"
    Me.Name = "BdgCIResultAnalisis"
    Me.ViewName = "frmBdgCIResultAnalisis"
    Me.FilterPanel.ResumeLayout(False)
    Me.FilterPanel.PerformLayout()
    Me.CIMntoGridPanel.ResumeLayout(False)
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    Me.MainPanelCIMntoContainer.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
