<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIGeneracionObraFinca
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIGeneracionObraFinca))
        Me.lblIDFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDpropietario = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDpropietario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDFinca1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDVariedad = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDFincaPadre = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDVariedad = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDMunicipio1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDMunicipio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDTipoViñedo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDTipoViñedo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.advExplotacionFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblExplotacion = New Cyrinex.Expertis.Engine.UI.Label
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
        Me.FilterPanel.Controls.Add(Me.advExplotacionFinca)
        Me.FilterPanel.Controls.Add(Me.lblExplotacion)
        Me.FilterPanel.Controls.Add(Me.advZona)
        Me.FilterPanel.Controls.Add(Me.lblZona)
        Me.FilterPanel.Controls.Add(Me.AdvIDObra)
        Me.FilterPanel.Controls.Add(Me.lblTipoObra)
        Me.FilterPanel.Controls.Add(Me.advIDTipoViñedo)
        Me.FilterPanel.Controls.Add(Me.lblIDTipoViñedo)
        Me.FilterPanel.Controls.Add(Me.advIDMunicipio)
        Me.FilterPanel.Controls.Add(Me.lblIDMunicipio1)
        Me.FilterPanel.Controls.Add(Me.advIDVariedad)
        Me.FilterPanel.Controls.Add(Me.advIDFincaPadre)
        Me.FilterPanel.Controls.Add(Me.lblIDVariedad)
        Me.FilterPanel.Controls.Add(Me.lblIDFinca1)
        Me.FilterPanel.Controls.Add(Me.advIDpropietario)
        Me.FilterPanel.Controls.Add(Me.advIDFinca)
        Me.FilterPanel.Controls.Add(Me.lblIDpropietario)
        Me.FilterPanel.Controls.Add(Me.lblIDFinca)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 302)
        Me.FilterPanel.Size = New System.Drawing.Size(699, 134)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(699, 302)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgFinca"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IdFinca"
        Me.Grid.Size = New System.Drawing.Size(699, 302)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmBdgCIGeneracionObraFinca"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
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
        'lblIDFinca
        '
        Me.lblIDFinca.Location = New System.Drawing.Point(9, 36)
        Me.lblIDFinca.Name = "lblIDFinca"
        Me.lblIDFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblIDFinca.TabIndex = 1
        Me.lblIDFinca.Text = "Finca"
        '
        'lblIDpropietario
        '
        Me.lblIDpropietario.Location = New System.Drawing.Point(9, 71)
        Me.lblIDpropietario.Name = "lblIDpropietario"
        Me.lblIDpropietario.Size = New System.Drawing.Size(69, 13)
        Me.lblIDpropietario.TabIndex = 8
        Me.lblIDpropietario.Text = "Propietario"
        '
        'advIDFinca
        '
        Me.TryDataBinding(Me.advIDFinca, New System.Windows.Forms.Binding("Value", Me, "IDFinca", True))
        Me.advIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFinca.EntityName = "BdgFinca"
        Me.advIDFinca.Location = New System.Drawing.Point(84, 31)
        Me.advIDFinca.Name = "advIDFinca"
        Me.advIDFinca.PrimaryDataFields = "IDFinca"
        Me.advIDFinca.SecondaryDataFields = "CFinca"
        Me.advIDFinca.Size = New System.Drawing.Size(121, 23)
        Me.advIDFinca.TabIndex = 2
        '
        'advIDpropietario
        '
        Me.TryDataBinding(Me.advIDpropietario, New System.Windows.Forms.Binding("Value", Me, "IDpropietario", True))
        Me.advIDpropietario.DisabledBackColor = System.Drawing.Color.White
        Me.advIDpropietario.EntityName = "Proveedor"
        Me.advIDpropietario.Location = New System.Drawing.Point(84, 66)
        Me.advIDpropietario.Name = "advIDpropietario"
        Me.advIDpropietario.PrimaryDataFields = "IDpropietario"
        Me.advIDpropietario.SecondaryDataFields = "IDProveedor"
        Me.advIDpropietario.Size = New System.Drawing.Size(121, 23)
        Me.advIDpropietario.TabIndex = 8
        '
        'lblIDFinca1
        '
        Me.lblIDFinca1.Location = New System.Drawing.Point(235, 36)
        Me.lblIDFinca1.Name = "lblIDFinca1"
        Me.lblIDFinca1.Size = New System.Drawing.Size(73, 13)
        Me.lblIDFinca1.TabIndex = 11
        Me.lblIDFinca1.Text = "Finca Padre"
        '
        'lblIDVariedad
        '
        Me.lblIDVariedad.Location = New System.Drawing.Point(235, 71)
        Me.lblIDVariedad.Name = "lblIDVariedad"
        Me.lblIDVariedad.Size = New System.Drawing.Size(57, 13)
        Me.lblIDVariedad.TabIndex = 12
        Me.lblIDVariedad.Text = "Variedad"
        '
        'advIDFincaPadre
        '
        Me.TryDataBinding(Me.advIDFincaPadre, New System.Windows.Forms.Binding("Value", Me, "IDFincaPadre", True))
        Me.advIDFincaPadre.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFincaPadre.EntityName = "BdgFinca"
        Me.advIDFincaPadre.Location = New System.Drawing.Point(314, 31)
        Me.advIDFincaPadre.Name = "advIDFincaPadre"
        Me.advIDFincaPadre.PrimaryDataFields = "IDFinca"
        Me.advIDFincaPadre.SecondaryDataFields = "CFinca"
        Me.advIDFincaPadre.Size = New System.Drawing.Size(121, 23)
        Me.advIDFincaPadre.TabIndex = 4
        '
        'advIDVariedad
        '
        Me.TryDataBinding(Me.advIDVariedad, New System.Windows.Forms.Binding("Value", Me, "IDVariedad", True))
        Me.advIDVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.advIDVariedad.EntityName = "BdgVariedad"
        Me.advIDVariedad.Location = New System.Drawing.Point(314, 66)
        Me.advIDVariedad.Name = "advIDVariedad"
        Me.advIDVariedad.PrimaryDataFields = "IDVariedad"
        Me.advIDVariedad.SecondaryDataFields = "IDVariedad"
        Me.advIDVariedad.Size = New System.Drawing.Size(121, 23)
        Me.advIDVariedad.TabIndex = 9
        '
        'lblIDMunicipio1
        '
        Me.lblIDMunicipio1.Location = New System.Drawing.Point(468, 36)
        Me.lblIDMunicipio1.Name = "lblIDMunicipio1"
        Me.lblIDMunicipio1.Size = New System.Drawing.Size(59, 13)
        Me.lblIDMunicipio1.TabIndex = 15
        Me.lblIDMunicipio1.Text = "Municipio"
        '
        'advIDMunicipio
        '
        Me.TryDataBinding(Me.advIDMunicipio, New System.Windows.Forms.Binding("Value", Me, "IDMunicipio", True))
        Me.advIDMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.advIDMunicipio.EntityName = "BdgMunicipio"
        Me.advIDMunicipio.Location = New System.Drawing.Point(548, 31)
        Me.advIDMunicipio.Name = "advIDMunicipio"
        Me.advIDMunicipio.PrimaryDataFields = "IDMunicipio"
        Me.advIDMunicipio.SecondaryDataFields = "IDMunicipio"
        Me.advIDMunicipio.Size = New System.Drawing.Size(121, 23)
        Me.advIDMunicipio.TabIndex = 6
        '
        'lblIDTipoViñedo
        '
        Me.lblIDTipoViñedo.Location = New System.Drawing.Point(468, 71)
        Me.lblIDTipoViñedo.Name = "lblIDTipoViñedo"
        Me.lblIDTipoViñedo.Size = New System.Drawing.Size(74, 13)
        Me.lblIDTipoViñedo.TabIndex = 17
        Me.lblIDTipoViñedo.Text = "Tipo Viñedo"
        '
        'advIDTipoViñedo
        '
        Me.TryDataBinding(Me.advIDTipoViñedo, New System.Windows.Forms.Binding("Value", Me, "IDTipoViñedo", True))
        Me.advIDTipoViñedo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipoViñedo.EntityName = "BdgTipoVinedo"
        Me.advIDTipoViñedo.Location = New System.Drawing.Point(548, 66)
        Me.advIDTipoViñedo.Name = "advIDTipoViñedo"
        Me.advIDTipoViñedo.PrimaryDataFields = "IDTipoViñedo"
        Me.advIDTipoViñedo.SecondaryDataFields = "IDTipoViñedo"
        Me.advIDTipoViñedo.Size = New System.Drawing.Size(121, 23)
        Me.advIDTipoViñedo.TabIndex = 10
        '
        'lblTipoObra
        '
        Me.lblTipoObra.Location = New System.Drawing.Point(9, 103)
        Me.lblTipoObra.Name = "lblTipoObra"
        Me.lblTipoObra.Size = New System.Drawing.Size(63, 13)
        Me.lblTipoObra.TabIndex = 19
        Me.lblTipoObra.Text = "Tipo Obra"
        '
        'AdvIDObra
        '
        Me.TryDataBinding(Me.AdvIDObra, New System.Windows.Forms.Binding("Value", Me, "IDObra", True))
        Me.AdvIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDObra.EntityName = "ObraTipo"
        Me.AdvIDObra.Location = New System.Drawing.Point(84, 98)
        Me.AdvIDObra.Name = "AdvIDObra"
        Me.AdvIDObra.PrimaryDataFields = "IDTipoObra"
        Me.AdvIDObra.SecondaryDataFields = "IDTipoObra"
        Me.AdvIDObra.Size = New System.Drawing.Size(121, 23)
        Me.AdvIDObra.TabIndex = 12
        '
        'advZona
        '
        Me.advZona.DisabledBackColor = System.Drawing.Color.White
        Me.advZona.EntityName = "BdgZonaFinca"
        Me.advZona.Location = New System.Drawing.Point(314, 98)
        Me.advZona.Name = "advZona"
        Me.advZona.PrimaryDataFields = "IDZonaFinca"
        Me.advZona.SecondaryDataFields = "IDZonaFinca"
        Me.advZona.Size = New System.Drawing.Size(121, 23)
        Me.advZona.TabIndex = 14
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(235, 103)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 21
        Me.lblZona.Text = "Zona"
        '
        'advExplotacionFinca
        '
        Me.advExplotacionFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotacionFinca.EntityName = "BdgExplotacionFinca"
        Me.advExplotacionFinca.Location = New System.Drawing.Point(548, 98)
        Me.advExplotacionFinca.Name = "advExplotacionFinca"
        Me.advExplotacionFinca.PrimaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.SecondaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.Size = New System.Drawing.Size(121, 23)
        Me.advExplotacionFinca.TabIndex = 16
        '
        'lblExplotacion
        '
        Me.lblExplotacion.Location = New System.Drawing.Point(468, 103)
        Me.lblExplotacion.Name = "lblExplotacion"
        Me.lblExplotacion.Size = New System.Drawing.Size(72, 13)
        Me.lblExplotacion.TabIndex = 23
        Me.lblExplotacion.Text = "Explotación"
        '
        'BdgCIGeneracionObraFinca
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 524)
        Me.EntityName = "BdgFinca"
        Me.KeyField = "IdFinca"
        Me.Name = "BdgCIGeneracionObraFinca"
        Me.UseCheck = True
        Me.ViewName = "vFrmBdgCIGeneracionObraFinca"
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
    Friend WithEvents lblIDFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDpropietario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDpropietario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDFinca1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDVariedad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDFincaPadre As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDVariedad As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDMunicipio1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDMunicipio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDTipoViñedo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDTipoViñedo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotacionFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblExplotacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
End Class
