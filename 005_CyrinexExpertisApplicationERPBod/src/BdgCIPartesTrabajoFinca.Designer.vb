<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIPartesTrabajoFinca
#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
        Dim _Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIPartesTrabajoFinca))
        Me.lblFechaDesde = New Engine.UI.Label()
        Me.cbxFechaDesde = New Engine.UI.CalendarBox()
        Me.cbxFechaHasta = New Engine.UI.CalendarBox()
        Me.lblFechaHasta = New Engine.UI.Label()
        Me.advIDOperario = New Engine.UI.AdvSearch()
        Me.lblOperario = New Engine.UI.Label()
        Me.lblTratamiento = New Engine.UI.Label()
        Me.advIDFinca = New Engine.UI.AdvSearch()
        Me.advIDFincaHija = New Engine.UI.AdvSearch()
        Me.lblFincaHija = New Engine.UI.Label()
        Me.lblFinca = New Engine.UI.Label()
        Me.advIDSubTipoTrabajo = New Engine.UI.AdvSearch()
        Me.FilterPanel.SuspendLayout
        Me.CIMntoGridPanel.suspendlayout
        CType(Me.Grid,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.UiCommandManager1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Toolbar,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Menubar,System.ComponentModel.ISupportInitialize).BeginInit
        Me.MainPanel.SuspendLayout
        Me.MainPanelCIMntoContainer.SuspendLayout
        Me.SuspendLayout
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.advIDSubTipoTrabajo)
        Me.FilterPanel.Controls.Add(Me.advIDFinca)
        Me.FilterPanel.Controls.Add(Me.advIDFincaHija)
        Me.FilterPanel.Controls.Add(Me.lblFincaHija)
        Me.FilterPanel.Controls.Add(Me.lblFinca)
        Me.FilterPanel.Controls.Add(Me.lblTratamiento)
        Me.FilterPanel.Controls.Add(Me.lblOperario)
        Me.FilterPanel.Controls.Add(Me.advIDOperario)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 349)
        Me.FilterPanel.Size = New System.Drawing.Size(821, 87)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(821, 349)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Engine.UI.AdvSearchColumns(New Engine.UI.AdvSearchColumn() {New Engine.UI.AdvSearchColumn("IDObjetivoCampo", "BdgObjetivosCampo", "IDObjetivoCampo", New Engine.UI.ASSelectedColumns(New Engine.UI.ASSelectedColumn() {New Engine.UI.ASSelectedColumn("DescObjetivoCampo", "DescObjetivoCampo")})), New Engine.UI.AdvSearchColumn("IDTipoObra", "ObraTipo", "IDTipoObra"), New Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario", New Engine.UI.ASSelectedColumns(New Engine.UI.ASSelectedColumn() {New Engine.UI.ASSelectedColumn("DescOperario", "DescOperario")})), New Engine.UI.AdvSearchColumn("IDSubTipoTrabajo", "ObraSubtipoTrabajo", "IDSubTipoTrabajo", New Engine.UI.ASSelectedColumns(New Engine.UI.ASSelectedColumn() {New Engine.UI.ASSelectedColumn("IDTipoObra", "IDTipoObra"), New Engine.UI.ASSelectedColumn("IDTipoTrabajo", "IDTipoTrabajo"), New Engine.UI.ASSelectedColumn("DescSubtipoTrabajo", "DescSubtipoTrabajo")})), New Engine.UI.AdvSearchColumn("IDTipoTrabajo", "ObraTipoTrabajo", "IDTipoTrabajo", New Engine.UI.ASSelectedColumns(New Engine.UI.ASSelectedColumn() {New Engine.UI.ASSelectedColumn("IDTipoObra", "IDTipoObra"), New Engine.UI.ASSelectedColumn("IDTipoTrabajo", "IDTipoTrabajo")})), New Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Engine.UI.ASSelectedColumns(New Engine.UI.ASSelectedColumn() {New Engine.UI.ASSelectedColumn("IDFinca", "IDFinca"), New Engine.UI.ASSelectedColumn("DescFinca", "DescFinca")})), New Engine.UI.AdvSearchColumn("CFincaHija", "BdgFinca", "CFinca", New Engine.UI.ASSelectedColumns(New Engine.UI.ASSelectedColumn() {New Engine.UI.ASSelectedColumn("IDFinca", "IDFincaHija"), New Engine.UI.ASSelectedColumn("DescFinca", "DescFincaHija")}))})
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        _Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = _Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgPartesTrabajoFinca"
        Me.Grid.FrozenColumns = 3
        Me.Grid.Size = New System.Drawing.Size(821, 349)
        Me.Grid.ViewName = "vBdgCIPartesTrabajoFinca"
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
        Me.MainPanel.Size = New System.Drawing.Size(821, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(821, 436)
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(13, 32)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(114, 13)
        Me.lblFechaDesde.TabIndex = 0
        Me.lblFechaDesde.Text = "Fecha Parte Desde"
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(129, 28)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(117, 21)
        Me.cbxFechaDesde.TabIndex = 0
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(129, 52)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(117, 21)
        Me.cbxFechaHasta.TabIndex = 1
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(13, 56)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(110, 13)
        Me.lblFechaHasta.TabIndex = 2
        Me.lblFechaHasta.Text = "Fecha Parte Hasta"
        '
        'advIDOperario
        '
        Me.advIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperario.EntityName = "Operario"
        Me.advIDOperario.Location = New System.Drawing.Point(415, 26)
        Me.advIDOperario.Name = "advIDOperario"
        Me.advIDOperario.SecondaryDataFields = "IDOperario"
        Me.advIDOperario.Size = New System.Drawing.Size(117, 23)
        Me.advIDOperario.TabIndex = 2
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(337, 31)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblOperario.TabIndex = 5
        Me.lblOperario.Text = "Operario"
        '
        'lblTratamiento
        '
        Me.lblTratamiento.Location = New System.Drawing.Point(337, 57)
        Me.lblTratamiento.Name = "lblTratamiento"
        Me.lblTratamiento.Size = New System.Drawing.Size(76, 13)
        Me.lblTratamiento.TabIndex = 7
        Me.lblTratamiento.Text = "Tratamiento"
        '
        'advIDFinca
        '
        Me.advIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFinca.DisplayField = "CFinca"
        Me.advIDFinca.EntityName = "BdgFinca"
        Me.advIDFinca.Location = New System.Drawing.Point(693, 26)
        Me.advIDFinca.Name = "advIDFinca"
        Me.advIDFinca.SecondaryDataFields = "IDFinca"
        Me.advIDFinca.Size = New System.Drawing.Size(117, 23)
        Me.advIDFinca.TabIndex = 4
        '
        'advIDFincaHija
        '
        Me.advIDFincaHija.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFincaHija.DisplayField = "CFinca"
        Me.advIDFincaHija.EntityName = "BdgFinca"
        Me.advIDFincaHija.Location = New System.Drawing.Point(693, 52)
        Me.advIDFincaHija.Name = "advIDFincaHija"
        Me.advIDFincaHija.SecondaryDataFields = "IDFinca"
        Me.advIDFincaHija.Size = New System.Drawing.Size(117, 23)
        Me.advIDFincaHija.TabIndex = 5
        '
        'lblFincaHija
        '
        Me.lblFincaHija.Location = New System.Drawing.Point(632, 57)
        Me.lblFincaHija.Name = "lblFincaHija"
        Me.lblFincaHija.Size = New System.Drawing.Size(62, 13)
        Me.lblFincaHija.TabIndex = 22
        Me.lblFincaHija.Text = "Finca Hija"
        '
        'lblFinca
        '
        Me.lblFinca.Location = New System.Drawing.Point(632, 31)
        Me.lblFinca.Name = "lblFinca"
        Me.lblFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblFinca.TabIndex = 21
        Me.lblFinca.Text = "Finca"
        '
        'advIDSubTipoTrabajo
        '
        Me.advIDSubTipoTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSubTipoTrabajo.EntityName = "ObraSubtipoTrabajo"
        Me.advIDSubTipoTrabajo.Location = New System.Drawing.Point(415, 52)
        Me.advIDSubTipoTrabajo.Name = "advIDSubTipoTrabajo"
        Me.advIDSubTipoTrabajo.SecondaryDataFields = "IDSubtipoTrabajo"
        Me.advIDSubTipoTrabajo.Size = New System.Drawing.Size(117, 23)
        Me.advIDSubTipoTrabajo.TabIndex = 3
        '
        'BdgCIPartesTrabajoFinca
        '
        Me.AllowUpdate = true
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(829, 524)
        Me.EntityName = "BdgPartesTrabajoFinca"
        Me.Name = "BdgCIPartesTrabajoFinca"
        Me.ViewName = "vBdgCIPartesTrabajoFinca"
        Me.FilterPanel.ResumeLayout(false)
        Me.FilterPanel.PerformLayout
        Me.CIMntoGridPanel.ResumeLayout(false)
        CType(Me.Grid,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.UiCommandManager1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Toolbar,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Menubar,System.ComponentModel.ISupportInitialize).EndInit
        Me.MainPanel.ResumeLayout(false)
        Me.MainPanelCIMntoContainer.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents cbxFechaHasta As Engine.UI.CalendarBox
    Friend WithEvents lblFechaHasta As Engine.UI.Label
    Friend WithEvents cbxFechaDesde As Engine.UI.CalendarBox
    Friend WithEvents lblFechaDesde As Engine.UI.Label
    Friend WithEvents lblTratamiento As Engine.UI.Label
    Friend WithEvents lblOperario As Engine.UI.Label
    Friend WithEvents advIDOperario As Engine.UI.AdvSearch
    Friend WithEvents advIDFinca As Engine.UI.AdvSearch
    Friend WithEvents advIDFincaHija As Engine.UI.AdvSearch
    Friend WithEvents lblFincaHija As Engine.UI.Label
    Friend WithEvents lblFinca As Engine.UI.Label
    Friend WithEvents advIDSubTipoTrabajo As Engine.UI.AdvSearch
#End Region
End Class
