<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIObraFinca
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form replaces Dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblIDObra As Engine.UI.Label
    Friend WithEvents advIDObra As Engine.UI.AdvSearch
    Friend WithEvents lblIDFinca As Engine.UI.Label
    Friend WithEvents advIDFinca As Engine.UI.AdvSearch
    Friend WithEvents lblIDTipoObra As Engine.UI.Label
    Friend WithEvents advIDTipoObra As Engine.UI.AdvSearch
    Friend WithEvents lblFechaInicio As Engine.UI.Label
    Friend WithEvents clbFechaInicio As Engine.UI.CalendarBox
    Friend WithEvents lblFechaFin As Engine.UI.Label
    Friend WithEvents clbFechaFin As Engine.UI.CalendarBox
    Friend WithEvents Label1 As Engine.UI.Label
    Friend WithEvents clbFechaInicioHasta As Engine.UI.CalendarBox
    Friend WithEvents Label2 As Engine.UI.Label
    Friend WithEvents clbFechaFinDesde As Engine.UI.CalendarBox

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim IDUMedidas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIObraFinca))
        Me.lblIDObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDTipoObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDTipoObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaInicioHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaFinDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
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
        Me.FilterPanel.Controls.Add(Me.clbFechaFinDesde)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.clbFechaInicioHasta)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.clbFechaFin)
        Me.FilterPanel.Controls.Add(Me.clbFechaInicio)
        Me.FilterPanel.Controls.Add(Me.advIDTipoObra)
        Me.FilterPanel.Controls.Add(Me.advIDFinca)
        Me.FilterPanel.Controls.Add(Me.advIDObra)
        Me.FilterPanel.Controls.Add(Me.lblIDObra)
        Me.FilterPanel.Controls.Add(Me.lblIDFinca)
        Me.FilterPanel.Controls.Add(Me.lblIDTipoObra)
        Me.FilterPanel.Controls.Add(Me.lblFechaInicio)
        Me.FilterPanel.Controls.Add(Me.lblFechaFin)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 318)
        Me.FilterPanel.Size = New System.Drawing.Size(904, 128)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(904, 318)
        '
        'Grid
        '
        Me.Grid.AutoEdit = True
        IDUMedidas_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = IDUMedidas_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "ObraCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.SecondaryDataFields = "IDObra"
        Me.Grid.Size = New System.Drawing.Size(904, 318)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmBdgObraFinca"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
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
        Me.MainPanel.Size = New System.Drawing.Size(904, 446)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(904, 446)
        '
        'lblIDObra
        '
        Me.lblIDObra.Location = New System.Drawing.Point(32, 41)
        Me.lblIDObra.Name = "lblIDObra"
        Me.lblIDObra.Size = New System.Drawing.Size(35, 13)
        Me.lblIDObra.TabIndex = 0
        Me.lblIDObra.Text = "Obra"
        '
        'advIDObra
        '
        Me.TryDataBinding(Me.advIDObra, New System.Windows.Forms.Binding("Text", Me, "IDObra", True))
        Me.advIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.advIDObra.DisplayField = "NObra"
        Me.advIDObra.EntityName = "ObraCabecera"
        Me.advIDObra.Location = New System.Drawing.Point(96, 38)
        Me.advIDObra.Name = "advIDObra"
        Me.advIDObra.PrimaryDataFields = "IDObra"
        Me.advIDObra.SecondaryDataFields = "IDObra"
        Me.advIDObra.Size = New System.Drawing.Size(121, 23)
        Me.advIDObra.TabIndex = 1
        '
        'lblIDFinca
        '
        Me.lblIDFinca.Location = New System.Drawing.Point(696, 41)
        Me.lblIDFinca.Name = "lblIDFinca"
        Me.lblIDFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblIDFinca.TabIndex = 2
        Me.lblIDFinca.Text = "Finca"
        '
        'advIDFinca
        '
        Me.TryDataBinding(Me.advIDFinca, New System.Windows.Forms.Binding("Text", Me, "IDFinca", True))
        Me.advIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFinca.DisplayField = "CFinca"
        Me.advIDFinca.EntityName = "BdgFinca"
        Me.advIDFinca.Location = New System.Drawing.Point(760, 38)
        Me.advIDFinca.Name = "advIDFinca"
        Me.advIDFinca.PrimaryDataFields = "IDFinca"
        Me.advIDFinca.SecondaryDataFields = "IDFinca"
        Me.advIDFinca.Size = New System.Drawing.Size(121, 23)
        Me.advIDFinca.TabIndex = 3
        '
        'lblIDTipoObra
        '
        Me.lblIDTipoObra.Location = New System.Drawing.Point(32, 83)
        Me.lblIDTipoObra.Name = "lblIDTipoObra"
        Me.lblIDTipoObra.Size = New System.Drawing.Size(63, 13)
        Me.lblIDTipoObra.TabIndex = 10
        Me.lblIDTipoObra.Text = "Tipo Obra"
        '
        'advIDTipoObra
        '
        Me.TryDataBinding(Me.advIDTipoObra, New System.Windows.Forms.Binding("Text", Me, "IDTipoObra", True))
        Me.advIDTipoObra.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipoObra.EntityName = "ObraTipo"
        Me.advIDTipoObra.Location = New System.Drawing.Point(96, 80)
        Me.advIDTipoObra.Name = "advIDTipoObra"
        Me.advIDTipoObra.PrimaryDataFields = "IDTipoObra"
        Me.advIDTipoObra.SecondaryDataFields = "IDTipoObra"
        Me.advIDTipoObra.Size = New System.Drawing.Size(121, 23)
        Me.advIDTipoObra.TabIndex = 11
        '
        'lblFechaInicio
        '
        Me.lblFechaInicio.Location = New System.Drawing.Point(256, 41)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(90, 13)
        Me.lblFechaInicio.TabIndex = 12
        Me.lblFechaInicio.Text = "F. Inicio Desde"
        '
        'clbFechaInicio
        '
        Me.TryDataBinding(Me.clbFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicio", True))
        Me.clbFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaInicio.Location = New System.Drawing.Point(360, 38)
        Me.clbFechaInicio.Name = "clbFechaInicio"
        Me.clbFechaInicio.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaInicio.TabIndex = 13
        '
        'lblFechaFin
        '
        Me.lblFechaFin.Location = New System.Drawing.Point(488, 83)
        Me.lblFechaFin.Name = "lblFechaFin"
        Me.lblFechaFin.Size = New System.Drawing.Size(71, 13)
        Me.lblFechaFin.TabIndex = 14
        Me.lblFechaFin.Text = "F. Fin Hasta"
        '
        'clbFechaFin
        '
        Me.TryDataBinding(Me.clbFechaFin, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFin", True))
        Me.clbFechaFin.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFin.Location = New System.Drawing.Point(584, 80)
        Me.clbFechaFin.Name = "clbFechaFin"
        Me.clbFechaFin.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaFin.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(488, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "F. Inicio Hasta"
        '
        'clbFechaInicioHasta
        '
        Me.clbFechaInicioHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaInicioHasta.Location = New System.Drawing.Point(584, 38)
        Me.clbFechaInicioHasta.Name = "clbFechaInicioHasta"
        Me.clbFechaInicioHasta.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaInicioHasta.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(256, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "F.Fin Desde"
        '
        'clbFechaFinDesde
        '
        Me.clbFechaFinDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFinDesde.Location = New System.Drawing.Point(360, 80)
        Me.clbFechaFinDesde.Name = "clbFechaFinDesde"
        Me.clbFechaFinDesde.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaFinDesde.TabIndex = 19
        '
        'BdgCIObraFinca
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(912, 534)
        Me.EntityName = "ObraCabecera"
        Me.Name = "BdgCIObraFinca"
        Me.Text = "BdgCIObraFinca"
        Me.UseCheck = True
        Me.ViewName = "vFrmBdgObraFinca"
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
