<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIDCManiobra
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxPendientes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIDCManiobra))
        Me.lblIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEjercicioOrigen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblPendientes = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxPendientes = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.AdvAñoAnterior = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxPendientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblPendientes)
        Me.FilterPanel.Controls.Add(Me.cbxPendientes)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.cbxEjercicioOrigen)
        Me.FilterPanel.Controls.Add(Me.lblIdArticulo)
        Me.FilterPanel.Controls.Add(Me.cbxEjercicio)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 356)
        Me.FilterPanel.Size = New System.Drawing.Size(699, 80)
        Me.FilterPanel.TabIndex = 1
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Dock = System.Windows.Forms.DockStyle.None
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(699, 356)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Dock = System.Windows.Forms.DockStyle.None
        Me.Grid.EntityName = "ConsolidaDCManiobra"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Location = New System.Drawing.Point(0, 38)
        Me.Grid.Size = New System.Drawing.Size(699, 278)
        Me.Grid.ViewName = "tbConsolidaDCManiobra"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(316, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(699, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(699, 436)
        '
        'lblIdArticulo
        '
        Me.lblIdArticulo.Location = New System.Drawing.Point(235, 36)
        Me.lblIdArticulo.Name = "lblIdArticulo"
        Me.lblIdArticulo.Size = New System.Drawing.Size(135, 13)
        Me.lblIdArticulo.TabIndex = 2
        Me.lblIdArticulo.Text = "Ejercicio consolidación"
        '
        'cbxEjercicio
        '
        Me.cbxEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEjercicio.DisplayField = "IDEjercicio"
        Me.cbxEjercicio.Enabled = False
        Me.cbxEjercicio.EntityName = "ConsolidaEjercicio"
        Me.cbxEjercicio.Location = New System.Drawing.Point(387, 31)
        Me.cbxEjercicio.Name = "cbxEjercicio"
        Me.cbxEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.cbxEjercicio.Size = New System.Drawing.Size(108, 23)
        Me.cbxEjercicio.TabIndex = 2
        Me.cbxEjercicio.TabStop = False
        Me.cbxEjercicio.ViewName = "tbConsolidaEjercicio"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Ejercicio origen"
        '
        'cbxEjercicioOrigen
        '
        Me.cbxEjercicioOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEjercicioOrigen.DisplayField = "IDEjercicio"
        Me.cbxEjercicioOrigen.Enabled = False
        Me.cbxEjercicioOrigen.EntityName = "EjercicioContable"
        Me.cbxEjercicioOrigen.Location = New System.Drawing.Point(121, 31)
        Me.cbxEjercicioOrigen.Name = "cbxEjercicioOrigen"
        Me.cbxEjercicioOrigen.SecondaryDataFields = "IDEjercicio"
        Me.cbxEjercicioOrigen.Size = New System.Drawing.Size(108, 23)
        Me.cbxEjercicioOrigen.TabIndex = 2
        Me.cbxEjercicioOrigen.TabStop = False
        Me.cbxEjercicioOrigen.ViewName = "tbMaestroEjercicio"
        '
        'lblPendientes
        '
        Me.lblPendientes.Location = New System.Drawing.Point(524, 37)
        Me.lblPendientes.Name = "lblPendientes"
        Me.lblPendientes.Size = New System.Drawing.Size(69, 13)
        Me.lblPendientes.TabIndex = 26
        Me.lblPendientes.Text = "Pendientes"
        '
        'cbxPendientes
        '
        cbxPendientes_DesignTimeLayout.LayoutString = resources.GetString("cbxPendientes_DesignTimeLayout.LayoutString")
        Me.cbxPendientes.DesignTimeLayout = cbxPendientes_DesignTimeLayout
        Me.cbxPendientes.DisabledBackColor = System.Drawing.Color.White
        Me.cbxPendientes.Location = New System.Drawing.Point(604, 33)
        Me.cbxPendientes.Name = "cbxPendientes"
        Me.cbxPendientes.SelectedIndex = -1
        Me.cbxPendientes.SelectedItem = Nothing
        Me.cbxPendientes.Size = New System.Drawing.Size(87, 21)
        Me.cbxPendientes.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.AdvAñoAnterior)
        Me.Panel1.Controls.Add(Me.lblAño)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(699, 32)
        Me.Panel1.TabIndex = 0
        '
        'AdvAñoAnterior
        '
        Me.AdvAñoAnterior.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAñoAnterior.DisplayField = "Año"
        Me.AdvAñoAnterior.EntityName = "ConsolidaEjercicio"
        Me.AdvAñoAnterior.Location = New System.Drawing.Point(583, 3)
        Me.AdvAñoAnterior.Name = "AdvAñoAnterior"
        Me.AdvAñoAnterior.SecondaryDataFields = "IDEjercicio"
        Me.AdvAñoAnterior.Size = New System.Drawing.Size(108, 23)
        Me.AdvAñoAnterior.TabIndex = 1
        Me.AdvAñoAnterior.ViewName = "tbConsolidaEjercicio"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(524, 8)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 104
        Me.lblAño.Tag = ""
        Me.lblAño.Text = "Año"
        '
        'CIDCManiobra
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 524)
        Me.EntityName = "ConsolidaDCManiobra"
        Me.Name = "CIDCManiobra"
        Me.ViewName = "tbConsolidaDCManiobra"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxPendientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEjercicioOrigen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblPendientes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxPendientes As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvAñoAnterior As Cyrinex.Expertis.Engine.UI.AdvSearch

End Class
