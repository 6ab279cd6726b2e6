<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIArticuloSinMovimientos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIArticuloSinMovimientos))
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFechaMovimientoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaMovimientoDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.advEstado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulblDescEstado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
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
        Me.FilterPanel.Controls.Add(Me.ulblDescEstado)
        Me.FilterPanel.Controls.Add(Me.advEstado)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.clbFechaMovimientoDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaMovimientoDesde)
        Me.FilterPanel.Controls.Add(Me.advArticulo)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 366)
        Me.FilterPanel.Size = New System.Drawing.Size(699, 70)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(699, 366)
        '
        'Grid
        '
        Me.Grid.ColumnAutoResize = True
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "Articulo"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.RequeryManually = True
        Me.Grid.Size = New System.Drawing.Size(699, 366)
        Me.Grid.ViewName = "vCIArticuloSinMovimientos"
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
        Me.MainPanel.Size = New System.Drawing.Size(699, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(699, 436)
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(9, 21)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 0
        Me.lblArticulo.Text = "Articulo"
        '
        'advArticulo
        '
        Me.advArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advArticulo.DisplayField = "IDArticulo"
        Me.advArticulo.EntityName = "Articulo"
        Me.advArticulo.Location = New System.Drawing.Point(65, 16)
        Me.advArticulo.Name = "advArticulo"
        Me.advArticulo.PrimaryDataFields = "IDArticulo"
        Me.advArticulo.SecondaryDataFields = "IDArticulo"
        Me.advArticulo.Size = New System.Drawing.Size(100, 23)
        Me.advArticulo.TabIndex = 1
        '
        'lblFechaMovimientoDesde
        '
        Me.lblFechaMovimientoDesde.Location = New System.Drawing.Point(441, 18)
        Me.lblFechaMovimientoDesde.Name = "lblFechaMovimientoDesde"
        Me.lblFechaMovimientoDesde.Size = New System.Drawing.Size(78, 13)
        Me.lblFechaMovimientoDesde.TabIndex = 2
        Me.lblFechaMovimientoDesde.Text = "Fecha desde"
        '
        'clbFechaMovimientoDesde
        '
        Me.clbFechaMovimientoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaMovimientoDesde.Location = New System.Drawing.Point(596, 13)
        Me.clbFechaMovimientoDesde.Name = "clbFechaMovimientoDesde"
        Me.clbFechaMovimientoDesde.Size = New System.Drawing.Size(95, 21)
        Me.clbFechaMovimientoDesde.TabIndex = 5
        '
        'advEstado
        '
        Me.advEstado.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEstado", Me.ulblDescEstado)})
        Me.advEstado.DisabledBackColor = System.Drawing.Color.White
        Me.advEstado.DisplayField = "IDEstado"
        Me.advEstado.EntityName = "ArticuloEstado"
        Me.advEstado.Location = New System.Drawing.Point(65, 40)
        Me.advEstado.Name = "advEstado"
        Me.advEstado.PrimaryDataFields = "IDEstado"
        Me.advEstado.SecondaryDataFields = "IDEstado"
        Me.advEstado.Size = New System.Drawing.Size(100, 23)
        Me.advEstado.TabIndex = 8
        '
        'ulblDescEstado
        '
        Me.ulblDescEstado.Location = New System.Drawing.Point(171, 40)
        Me.ulblDescEstado.Name = "ulblDescEstado"
        Me.ulblDescEstado.Size = New System.Drawing.Size(223, 23)
        Me.ulblDescEstado.TabIndex = 9
        Me.ulblDescEstado.UseMnemonic = False
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(9, 45)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 7
        Me.lblEstado.Text = "Estado"
        '
        'CIArticuloSinMovimientos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 524)
        Me.EntityName = "Articulo"
        Me.Name = "CIArticuloSinMovimientos"
        Me.ViewName = "vCIArticuloSinMovimientos"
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
    Friend WithEvents clbFechaMovimientoDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaMovimientoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advEstado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulblDescEstado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
End Class
