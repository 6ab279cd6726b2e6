Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCITratamientos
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents AdvIdDepositoD As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdDepositoD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdDepositoH As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents dttFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents dttFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdArticuloP As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIdArticuloComp As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticuloC As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoOp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdTipoOp As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIdClasifOp As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblClasifOp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSerie As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSerie As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ntxtNPrecinta As Cyrinex.Expertis.Engine.UI.NumericTextBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCITratamientos))
        Me.AdvIdDepositoD = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdDepositoD = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdDepositoH = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.dttFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaD = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.dttFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdArticuloP = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIdArticuloComp = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblArticuloC = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoOp = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdTipoOp = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIdClasifOp = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblClasifOp = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSerie = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSerie = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtNPrecinta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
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
        Me.FilterPanel.Controls.Add(Me.txtLote)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.ntxtNPrecinta)
        Me.FilterPanel.Controls.Add(Me.lblSerie)
        Me.FilterPanel.Controls.Add(Me.txtSerie)
        Me.FilterPanel.Controls.Add(Me.LblClasifOp)
        Me.FilterPanel.Controls.Add(Me.AdvIdClasifOp)
        Me.FilterPanel.Controls.Add(Me.lblTipoOp)
        Me.FilterPanel.Controls.Add(Me.AdvIdTipoOp)
        Me.FilterPanel.Controls.Add(Me.lblArticuloC)
        Me.FilterPanel.Controls.Add(Me.AdvIdArticuloComp)
        Me.FilterPanel.Controls.Add(Me.Label4)
        Me.FilterPanel.Controls.Add(Me.AdvIdArticuloP)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.dttFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaD)
        Me.FilterPanel.Controls.Add(Me.dttFechaDesde)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.AdvIdDepositoH)
        Me.FilterPanel.Controls.Add(Me.lblIdDepositoD)
        Me.FilterPanel.Controls.Add(Me.AdvIdDepositoD)
        Me.FilterPanel.Controls.Add(Me.lblLote)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 149)
        Me.FilterPanel.Size = New System.Drawing.Size(640, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(640, 149)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgVinoMaterial"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(640, 149)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "frmBdgCITratamientos"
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
        Me.MainPanel.Size = New System.Drawing.Size(640, 269)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(640, 269)
        '
        'AdvIdDepositoD
        '
        Me.AdvIdDepositoD.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdDepositoD.EntityName = "BdgDeposito"
        Me.AdvIdDepositoD.Location = New System.Drawing.Point(112, 17)
        Me.AdvIdDepositoD.Name = "AdvIdDepositoD"
        Me.AdvIdDepositoD.SecondaryDataFields = "IDDeposito"
        Me.AdvIdDepositoD.Size = New System.Drawing.Size(96, 23)
        Me.AdvIdDepositoD.TabIndex = 0
        '
        'lblIdDepositoD
        '
        Me.lblIdDepositoD.Location = New System.Drawing.Point(8, 22)
        Me.lblIdDepositoD.Name = "lblIdDepositoD"
        Me.lblIdDepositoD.Size = New System.Drawing.Size(97, 13)
        Me.lblIdDepositoD.TabIndex = 1
        Me.lblIdDepositoD.Text = "Depósito Desde"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Depósito Hasta"
        '
        'AdvIdDepositoH
        '
        Me.AdvIdDepositoH.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdDepositoH.EntityName = "BdgDeposito"
        Me.AdvIdDepositoH.Location = New System.Drawing.Point(112, 42)
        Me.AdvIdDepositoH.Name = "AdvIdDepositoH"
        Me.AdvIdDepositoH.SecondaryDataFields = "IDDeposito"
        Me.AdvIdDepositoH.Size = New System.Drawing.Size(96, 23)
        Me.AdvIdDepositoH.TabIndex = 2
        '
        'dttFechaDesde
        '
        Me.dttFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.dttFechaDesde.Location = New System.Drawing.Point(112, 68)
        Me.dttFechaDesde.Name = "dttFechaDesde"
        Me.dttFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.dttFechaDesde.TabIndex = 4
        '
        'LblFechaD
        '
        Me.LblFechaD.Location = New System.Drawing.Point(8, 72)
        Me.LblFechaD.Name = "LblFechaD"
        Me.LblFechaD.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaD.TabIndex = 5
        Me.LblFechaD.Text = "Fecha Desde"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Fecha Hasta"
        '
        'dttFechaHasta
        '
        Me.dttFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.dttFechaHasta.Location = New System.Drawing.Point(112, 93)
        Me.dttFechaHasta.Name = "dttFechaHasta"
        Me.dttFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.dttFechaHasta.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(215, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Artículo Vino"
        '
        'AdvIdArticuloP
        '
        Me.AdvIdArticuloP.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdArticuloP.EntityName = "Articulo"
        Me.AdvIdArticuloP.Location = New System.Drawing.Point(344, 17)
        Me.AdvIdArticuloP.Name = "AdvIdArticuloP"
        Me.AdvIdArticuloP.SecondaryDataFields = "IDArticulo"
        Me.AdvIdArticuloP.Size = New System.Drawing.Size(96, 23)
        Me.AdvIdArticuloP.TabIndex = 8
        '
        'AdvIdArticuloComp
        '
        Me.AdvIdArticuloComp.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdArticuloComp.EntityName = "Articulo"
        Me.AdvIdArticuloComp.Location = New System.Drawing.Point(344, 42)
        Me.AdvIdArticuloComp.Name = "AdvIdArticuloComp"
        Me.AdvIdArticuloComp.SecondaryDataFields = "IDArticulo"
        Me.AdvIdArticuloComp.Size = New System.Drawing.Size(96, 23)
        Me.AdvIdArticuloComp.TabIndex = 10
        '
        'lblArticuloC
        '
        Me.lblArticuloC.Location = New System.Drawing.Point(215, 47)
        Me.lblArticuloC.Name = "lblArticuloC"
        Me.lblArticuloC.Size = New System.Drawing.Size(127, 13)
        Me.lblArticuloC.TabIndex = 11
        Me.lblArticuloC.Text = "Artículo Componente"
        '
        'lblTipoOp
        '
        Me.lblTipoOp.Location = New System.Drawing.Point(215, 72)
        Me.lblTipoOp.Name = "lblTipoOp"
        Me.lblTipoOp.Size = New System.Drawing.Size(93, 13)
        Me.lblTipoOp.TabIndex = 13
        Me.lblTipoOp.Text = "Tipo Operación"
        '
        'AdvIdTipoOp
        '
        Me.AdvIdTipoOp.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdTipoOp.EntityName = "BdgTipoOperacion"
        Me.AdvIdTipoOp.Location = New System.Drawing.Point(344, 67)
        Me.AdvIdTipoOp.Name = "AdvIdTipoOp"
        Me.AdvIdTipoOp.SecondaryDataFields = "IDTipoOperacion"
        Me.AdvIdTipoOp.Size = New System.Drawing.Size(96, 23)
        Me.AdvIdTipoOp.TabIndex = 12
        '
        'AdvIdClasifOp
        '
        Me.AdvIdClasifOp.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdClasifOp.EntityName = "BdgClasificacionTipoOp"
        Me.AdvIdClasifOp.Location = New System.Drawing.Point(344, 92)
        Me.AdvIdClasifOp.Name = "AdvIdClasifOp"
        Me.AdvIdClasifOp.PrimaryDataFields = "IdClasificacion"
        Me.AdvIdClasifOp.SecondaryDataFields = "IdClasificacion"
        Me.AdvIdClasifOp.Size = New System.Drawing.Size(96, 23)
        Me.AdvIdClasifOp.TabIndex = 14
        '
        'LblClasifOp
        '
        Me.LblClasifOp.Location = New System.Drawing.Point(215, 97)
        Me.LblClasifOp.Name = "LblClasifOp"
        Me.LblClasifOp.Size = New System.Drawing.Size(114, 13)
        Me.LblClasifOp.TabIndex = 15
        Me.LblClasifOp.Text = "Clasific. Operación"
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(446, 22)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(31, 13)
        Me.lblLote.TabIndex = 16
        Me.lblLote.Text = "Lote"
        '
        'lblSerie
        '
        Me.lblSerie.Location = New System.Drawing.Point(446, 47)
        Me.lblSerie.Name = "lblSerie"
        Me.lblSerie.Size = New System.Drawing.Size(87, 13)
        Me.lblSerie.TabIndex = 90
        Me.lblSerie.Text = "Serie Precinta"
        '
        'txtSerie
        '
        Me.txtSerie.DisabledBackColor = System.Drawing.Color.White
        Me.txtSerie.Location = New System.Drawing.Point(536, 43)
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.Size = New System.Drawing.Size(96, 21)
        Me.txtSerie.TabIndex = 19
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(446, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 92
        Me.Label3.Text = "Nº Precinta"
        '
        'ntxtNPrecinta
        '
        Me.ntxtNPrecinta.DecimalDigits = 0
        Me.ntxtNPrecinta.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtNPrecinta.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.ntxtNPrecinta.Location = New System.Drawing.Point(536, 68)
        Me.ntxtNPrecinta.Name = "ntxtNPrecinta"
        Me.ntxtNPrecinta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.ntxtNPrecinta.Size = New System.Drawing.Size(96, 21)
        Me.ntxtNPrecinta.TabIndex = 21
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(536, 18)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(96, 21)
        Me.txtLote.TabIndex = 16
        '
        'BdgCITratamientos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(648, 357)
        Me.EntityName = "BdgVinoMaterial"
        Me.Name = "BdgCITratamientos"
        Me.ViewName = "frmBdgCITratamientos"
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
