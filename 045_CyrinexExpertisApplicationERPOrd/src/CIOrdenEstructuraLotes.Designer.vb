<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIOrdenEstructuraLotes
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
    Friend WithEvents lblNOrden As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDOrden As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblSecuencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxSecuencia As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDComponente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout21 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIOrdenEstructuraLotes))
        Me.lblNOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDOrden = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblSecuencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxSecuencia = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDComponente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label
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
        Me.FilterPanel.Controls.Add(Me.lblLote)
        Me.FilterPanel.Controls.Add(Me.txtLote)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblSecuencia)
        Me.FilterPanel.Controls.Add(Me.lblNOrden)
        Me.FilterPanel.Controls.Add(Me.advIDComponente)
        Me.FilterPanel.Controls.Add(Me.ntxSecuencia)
        Me.FilterPanel.Controls.Add(Me.advIDOrden)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 298)
        Me.FilterPanel.Size = New System.Drawing.Size(776, 64)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(776, 298)
        '
        'Grid
        '
        GridEXLayout21.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout21
        Me.Grid.EntityName = "OrdenEstructura"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "ID"
        Me.Grid.Size = New System.Drawing.Size(776, 298)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "VCIOrdenEstructuraLotes"
        '
        'Toolbar
        '
        CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(776, 362)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(776, 362)
        '
        'lblNOrden
        '
        Me.lblNOrden.Location = New System.Drawing.Point(27, 32)
        Me.lblNOrden.Name = "lblNOrden"
        Me.lblNOrden.Size = New System.Drawing.Size(60, 13)
        Me.lblNOrden.TabIndex = 16
        Me.lblNOrden.Text = "Nº Orden"
        '
        'advIDOrden
        '
        Me.advIDOrden.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOrden.DisplayField = "NOrden"
        Me.advIDOrden.EntityName = "OrdenFabricacion"
        Me.advIDOrden.Location = New System.Drawing.Point(93, 29)
        Me.advIDOrden.Name = "advIDOrden"
        Me.advIDOrden.SecondaryDataFields = "IDOrden"
        Me.advIDOrden.Size = New System.Drawing.Size(115, 23)
        Me.advIDOrden.TabIndex = 0
        '
        'lblSecuencia
        '
        Me.lblSecuencia.Location = New System.Drawing.Point(232, 32)
        Me.lblSecuencia.Name = "lblSecuencia"
        Me.lblSecuencia.Size = New System.Drawing.Size(65, 13)
        Me.lblSecuencia.TabIndex = 18
        Me.lblSecuencia.Text = "Secuencia"
        '
        'ntxSecuencia
        '
        Me.ntxSecuencia.DecimalDigits = 0
        Me.ntxSecuencia.DisabledBackColor = System.Drawing.Color.White
        Me.ntxSecuencia.Location = New System.Drawing.Point(304, 31)
        Me.ntxSecuencia.Name = "ntxSecuencia"
        Me.ntxSecuencia.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.ntxSecuencia.Size = New System.Drawing.Size(75, 21)
        Me.ntxSecuencia.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(408, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Tag = ""
        Me.Label1.Text = "Componente"
        '
        'advIDComponente
        '
        Me.advIDComponente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDComponente.EntityName = "Articulo"
        Me.advIDComponente.Location = New System.Drawing.Point(488, 29)
        Me.advIDComponente.Name = "advIDComponente"
        Me.advIDComponente.SecondaryDataFields = "IDArticulo"
        Me.advIDComponente.Size = New System.Drawing.Size(115, 23)
        Me.advIDComponente.TabIndex = 2
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(672, 31)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(96, 21)
        Me.txtLote.TabIndex = 3
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(636, 32)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(31, 13)
        Me.lblLote.TabIndex = 25
        Me.lblLote.Tag = ""
        Me.lblLote.Text = "Lote"
        '
        'CIOrdenEstructuraLotes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(784, 450)
        Me.EntityName = "OrdenEstructura"
        Me.KeyField = "ID"
        Me.Name = "CIOrdenEstructuraLotes"
        Me.Text = "CIOrdenEstructuraLotes"
        Me.UseCheck = True
        Me.ViewName = "VCIOrdenEstructuraLotes"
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
