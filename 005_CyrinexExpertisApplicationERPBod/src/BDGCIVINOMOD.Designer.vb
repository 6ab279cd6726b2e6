<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIVinoMOD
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

    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label10 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label13 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label14 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvNOperacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label15 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechadesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvTipoOperacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents advIDSubfamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxTipoDep As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents advDeposito As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvCategoria As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvOficio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvHora As Cyrinex.Expertis.Engine.UI.AdvSearch

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        GridEXLayout2 = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIVinoMOD))
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label13 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label14 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvNOperacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.clbFechadesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label15 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipoOperacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.advIDSubfamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxTipoDep = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.advDeposito = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvOficio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvHora = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxTipoDep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvHora)
        Me.FilterPanel.Controls.Add(Me.AdvOficio)
        Me.FilterPanel.Controls.Add(Me.AdvCategoria)
        Me.FilterPanel.Controls.Add(Me.AdvOperario)
        Me.FilterPanel.Controls.Add(Me.advDeposito)
        Me.FilterPanel.Controls.Add(Me.cbxTipoDep)
        Me.FilterPanel.Controls.Add(Me.advIDSubfamilia)
        Me.FilterPanel.Controls.Add(Me.advIDFamilia)
        Me.FilterPanel.Controls.Add(Me.advIDTipo)
        Me.FilterPanel.Controls.Add(Me.txtLote)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvTipoOperacion)
        Me.FilterPanel.Controls.Add(Me.Label15)
        Me.FilterPanel.Controls.Add(Me.clbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechadesde)
        Me.FilterPanel.Controls.Add(Me.AdvNOperacion)
        Me.FilterPanel.Controls.Add(Me.Label14)
        Me.FilterPanel.Controls.Add(Me.Label13)
        Me.FilterPanel.Controls.Add(Me.Label12)
        Me.FilterPanel.Controls.Add(Me.Label11)
        Me.FilterPanel.Controls.Add(Me.Label10)
        Me.FilterPanel.Controls.Add(Me.Label9)
        Me.FilterPanel.Controls.Add(Me.Label8)
        Me.FilterPanel.Controls.Add(Me.Label7)
        Me.FilterPanel.Controls.Add(Me.Label6)
        Me.FilterPanel.Controls.Add(Me.Label5)
        Me.FilterPanel.Controls.Add(Me.Label4)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 254)
        Me.FilterPanel.Size = New System.Drawing.Size(800, 208)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(800, 254)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "BdgVinoMOD"
        Me.Grid.Size = New System.Drawing.Size(800, 254)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "frmBdgCIMOD"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(800, 462)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(800, 462)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "NOperacion"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "F. Operacion"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Tipo Operacion"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(328, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Articulo"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(328, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Lote"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(328, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Tipo"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(328, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Familia"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(328, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "SubFamilia"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(328, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Deposito"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(328, 176)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Tipo Deposito"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(568, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Operario"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(568, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Categoria"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(568, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Oficio"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(568, 128)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Hora"
        '
        'AdvNOperacion
        '
        Me.AdvNOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvNOperacion.EntityName = "BdgOperacion"
        Me.AdvNOperacion.Location = New System.Drawing.Point(128, 29)
        Me.AdvNOperacion.Name = "AdvNOperacion"
        Me.AdvNOperacion.SecondaryDataFields = "NOperacion"
        Me.AdvNOperacion.Size = New System.Drawing.Size(152, 23)
        Me.AdvNOperacion.TabIndex = 14
        '
        'clbFechadesde
        '
        Me.clbFechadesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechadesde.Location = New System.Drawing.Point(128, 62)
        Me.clbFechadesde.Name = "clbFechadesde"
        Me.clbFechadesde.Size = New System.Drawing.Size(64, 21)
        Me.clbFechadesde.TabIndex = 15
        '
        'clbFechaHasta
        '
        Me.clbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaHasta.Location = New System.Drawing.Point(216, 62)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(64, 21)
        Me.clbFechaHasta.TabIndex = 16
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(200, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(12, 13)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "-"
        '
        'AdvTipoOperacion
        '
        Me.AdvTipoOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoOperacion.EntityName = "BdgTipoOperacion"
        Me.AdvTipoOperacion.Location = New System.Drawing.Point(128, 93)
        Me.AdvTipoOperacion.Name = "AdvTipoOperacion"
        Me.AdvTipoOperacion.SecondaryDataFields = "IDTipoOperacion"
        Me.AdvTipoOperacion.Size = New System.Drawing.Size(152, 23)
        Me.AdvTipoOperacion.TabIndex = 18
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(424, 29)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(112, 23)
        Me.AdvArticulo.TabIndex = 19
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(424, 54)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(112, 21)
        Me.txtLote.TabIndex = 30
        '
        'advIDSubfamilia
        '
        Me.TryDataBinding(Me.advIDSubfamilia, New System.Windows.Forms.Binding("Text", Me, "IDSubfamilia", True))
        Me.advIDSubfamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSubfamilia.EntityName = "Subfamilia"
        Me.advIDSubfamilia.Location = New System.Drawing.Point(424, 125)
        Me.advIDSubfamilia.Name = "advIDSubfamilia"
        Me.advIDSubfamilia.SecondaryDataFields = "IDSubfamilia"
        Me.advIDSubfamilia.Size = New System.Drawing.Size(112, 23)
        Me.advIDSubfamilia.TabIndex = 35
        '
        'advIDFamilia
        '
        Me.TryDataBinding(Me.advIDFamilia, New System.Windows.Forms.Binding("Text", Me, "IDFamilia", True))
        Me.advIDFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFamilia.DisplayField = "IDFamilia"
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(424, 101)
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.PrimaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(112, 23)
        Me.advIDFamilia.TabIndex = 34
        '
        'advIDTipo
        '
        Me.TryDataBinding(Me.advIDTipo, New System.Windows.Forms.Binding("Text", Me, "IDTipo", True))
        Me.advIDTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipo.DisplayField = "IDTipo"
        Me.advIDTipo.EntityName = "TipoArticulo"
        Me.advIDTipo.Location = New System.Drawing.Point(424, 77)
        Me.advIDTipo.Name = "advIDTipo"
        Me.advIDTipo.PrimaryDataFields = "IDTipo"
        Me.advIDTipo.Size = New System.Drawing.Size(112, 23)
        Me.advIDTipo.TabIndex = 33
        '
        'cbxTipoDep
        '
        GridEXLayout2.LayoutString = resources.GetString("cbxTipoDep_DesignTimeLayout.LayoutString")
        Me.cbxTipoDep.DesignTimeLayout = GridEXLayout2
        Me.cbxTipoDep.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoDep.Location = New System.Drawing.Point(424, 174)
        Me.cbxTipoDep.Name = "cbxTipoDep"
        Me.cbxTipoDep.SelectedIndex = -1
        Me.cbxTipoDep.SelectedItem = Nothing
        Me.cbxTipoDep.Size = New System.Drawing.Size(112, 21)
        Me.cbxTipoDep.TabIndex = 36
        '
        'advDeposito
        '
        Me.TryDataBinding(Me.advDeposito, New System.Windows.Forms.Binding("Text", Me, "IDDeposito", True))
        Me.advDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.advDeposito.EntityName = "BdgDeposito"
        Me.advDeposito.Location = New System.Drawing.Point(424, 149)
        Me.advDeposito.Name = "advDeposito"
        Me.advDeposito.PrimaryDataFields = "idDeposito"
        Me.advDeposito.SecondaryDataFields = "IdDeposito"
        Me.advDeposito.Size = New System.Drawing.Size(112, 23)
        Me.advDeposito.TabIndex = 37
        '
        'AdvOperario
        '
        Me.AdvOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOperario.EntityName = "Operario"
        Me.AdvOperario.Location = New System.Drawing.Point(640, 29)
        Me.AdvOperario.Name = "AdvOperario"
        Me.AdvOperario.SecondaryDataFields = "IDOperario"
        Me.AdvOperario.Size = New System.Drawing.Size(112, 23)
        Me.AdvOperario.TabIndex = 38
        '
        'AdvCategoria
        '
        Me.AdvCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCategoria.EntityName = "Categoria"
        Me.AdvCategoria.Location = New System.Drawing.Point(640, 61)
        Me.AdvCategoria.Name = "AdvCategoria"
        Me.AdvCategoria.SecondaryDataFields = "IDCategoria"
        Me.AdvCategoria.Size = New System.Drawing.Size(112, 23)
        Me.AdvCategoria.TabIndex = 39
        '
        'AdvOficio
        '
        Me.AdvOficio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOficio.EntityName = "Oficio"
        Me.AdvOficio.Location = New System.Drawing.Point(640, 93)
        Me.AdvOficio.Name = "AdvOficio"
        Me.AdvOficio.SecondaryDataFields = "IDOficio"
        Me.AdvOficio.Size = New System.Drawing.Size(112, 23)
        Me.AdvOficio.TabIndex = 40
        '
        'AdvHora
        '
        Me.AdvHora.DisabledBackColor = System.Drawing.Color.White
        Me.AdvHora.EntityName = "Hora"
        Me.AdvHora.Location = New System.Drawing.Point(640, 128)
        Me.AdvHora.Name = "AdvHora"
        Me.AdvHora.SecondaryDataFields = "IDHora"
        Me.AdvHora.Size = New System.Drawing.Size(112, 23)
        Me.AdvHora.TabIndex = 41
        '
        'BdgCIVinoMOD
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(808, 550)
        Me.EntityName = "BdgVinoMOD"
        Me.Name = "BdgCIVinoMOD"
        Me.Text = "BdgCIVinoMOD"
        Me.ViewName = "frmBdgCIMOD"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxTipoDep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
