<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoPrevision
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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

    Friend WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FwiTipoPrevision As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FwiIDPrevision As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents lblFwiIDPrevision As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiDescPrevision As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiFechaPrevision As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaPrevision As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIPMP As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents jngLineas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ULblDescUDMedida As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDUDMedida As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblUDMedida As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim FwiTipoPrevision_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim jngLineas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPrevision))
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTipoPrevision = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwiIDPrevision = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDPrevision = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.FwiDescPrevision = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiFechaPrevision = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaPrevision = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FwIPMP = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.jngLineas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.LblUDMedida = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDUDMedida = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescUDMedida = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PicCabecera.suspendlayout()
        CType(Me.FwiTipoPrevision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jngLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(697, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.jngLineas)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(689, 324)
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.ULblDescUDMedida)
        Me.PicCabecera.Controls.Add(Me.AdvIDUDMedida)
        Me.PicCabecera.Controls.Add(Me.LblUDMedida)
        Me.PicCabecera.Controls.Add(Me.Label1)
        Me.PicCabecera.Controls.Add(Me.FwiTipoPrevision)
        Me.PicCabecera.Controls.Add(Me.lblFwiIDPrevision)
        Me.PicCabecera.Controls.Add(Me.FwiIDPrevision)
        Me.PicCabecera.Controls.Add(Me.FwiDescPrevision)
        Me.PicCabecera.Controls.Add(Me.lblFwiFechaPrevision)
        Me.PicCabecera.Controls.Add(Me.FwiFechaPrevision)
        Me.PicCabecera.Controls.Add(Me.FwIPMP)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(689, 88)
        Me.PicCabecera.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(260, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Tipo previsión"
        '
        'FwiTipoPrevision
        '
        Me.FwiTipoPrevision.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.FwiTipoPrevision, New System.Windows.Forms.Binding("Value", Me, "TipoPrevision", True))
        FwiTipoPrevision_DesignTimeLayout.LayoutString = resources.GetString("FwiTipoPrevision_DesignTimeLayout.LayoutString")
        Me.FwiTipoPrevision.DesignTimeLayout = FwiTipoPrevision_DesignTimeLayout
        Me.FwiTipoPrevision.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTipoPrevision.DisplayMember = "Text"
        Me.FwiTipoPrevision.Location = New System.Drawing.Point(356, 32)
        Me.FwiTipoPrevision.Name = "FwiTipoPrevision"
        Me.FwiTipoPrevision.PrimaryDataFields = "TipoPrevision"
        Me.FwiTipoPrevision.SecondaryDataFields = "Value"
        Me.FwiTipoPrevision.SelectedIndex = -1
        Me.FwiTipoPrevision.SelectedItem = Nothing
        Me.FwiTipoPrevision.Size = New System.Drawing.Size(232, 21)
        Me.FwiTipoPrevision.TabIndex = 3
        Me.FwiTipoPrevision.ValueMember = "Value"
        '
        'lblFwiIDPrevision
        '
        Me.lblFwiIDPrevision.Location = New System.Drawing.Point(6, 8)
        Me.lblFwiIDPrevision.Name = "lblFwiIDPrevision"
        Me.lblFwiIDPrevision.Size = New System.Drawing.Size(59, 13)
        Me.lblFwiIDPrevision.TabIndex = 4
        Me.lblFwiIDPrevision.Text = "Previsión"
        '
        'FwiIDPrevision
        '
        Me.TryDataBinding(Me.FwiIDPrevision, New System.Windows.Forms.Binding("Text", Me, "IDPrevision", True))
        Me.FwiIDPrevision.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDPrevision.Location = New System.Drawing.Point(134, 5)
        Me.FwiIDPrevision.MaxLength = 10
        Me.FwiIDPrevision.Name = "FwiIDPrevision"
        Me.FwiIDPrevision.Size = New System.Drawing.Size(98, 23)
        Me.FwiIDPrevision.TabIndex = 0
        '
        'FwiDescPrevision
        '
        Me.TryDataBinding(Me.FwiDescPrevision, New System.Windows.Forms.Binding("Text", Me, "DescPrevision", True))
        Me.FwiDescPrevision.DisabledBackColor = System.Drawing.Color.White
        Me.FwiDescPrevision.Location = New System.Drawing.Point(243, 6)
        Me.FwiDescPrevision.Name = "FwiDescPrevision"
        Me.FwiDescPrevision.Size = New System.Drawing.Size(437, 21)
        Me.FwiDescPrevision.TabIndex = 1
        '
        'lblFwiFechaPrevision
        '
        Me.lblFwiFechaPrevision.Location = New System.Drawing.Point(6, 34)
        Me.lblFwiFechaPrevision.Name = "lblFwiFechaPrevision"
        Me.lblFwiFechaPrevision.Size = New System.Drawing.Size(122, 13)
        Me.lblFwiFechaPrevision.TabIndex = 5
        Me.lblFwiFechaPrevision.Text = "Fecha Alta Previsión"
        '
        'FwiFechaPrevision
        '
        Me.TryDataBinding(Me.FwiFechaPrevision, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPrevision", True))
        Me.FwiFechaPrevision.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaPrevision.Location = New System.Drawing.Point(134, 30)
        Me.FwiFechaPrevision.Name = "FwiFechaPrevision"
        Me.FwiFechaPrevision.Size = New System.Drawing.Size(98, 21)
        Me.FwiFechaPrevision.TabIndex = 2
        '
        'FwIPMP
        '
        Me.TryDataBinding(Me.FwIPMP, New System.Windows.Forms.Binding("BindableValue", Me, "PlanMaestro", True))
        Me.FwIPMP.Location = New System.Drawing.Point(608, 32)
        Me.FwIPMP.Name = "FwIPMP"
        Me.FwIPMP.Size = New System.Drawing.Size(48, 21)
        Me.FwIPMP.TabIndex = 4
        Me.FwIPMP.Text = "PMP"
        '
        'jngLineas
        '
        Me.jngLineas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCliente", "Cliente", "IDCliente", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCliente", "DescCliente")}), "tbMaestroCliente"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDZona", "Zona", "IDZona", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescZona", "DescZona")}), "tbMaestroZona"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipo", "TipoArticulo", "IDTipo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipo", "DescTipo")}), "tbMaestroTipoArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFamilia", "Familia", "IDFamilia", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFamilia", "DescFamilia")}), "tbMaestroFamilia"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDSubfamilia", "Subfamilia", "IDSubfamilia", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescSubfamilia", "DescSubfamilia")}), "tbMaestroSubfamilia"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFormatoEnvase", "BdgFormatoEnvase", "IDFormatoEnvase", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFormatoEnvase", "DescFormatoEnvase")}))})
        jngLineas_DesignTimeLayout.LayoutString = resources.GetString("jngLineas_DesignTimeLayout.LayoutString")
        Me.jngLineas.DesignTimeLayout = jngLineas_DesignTimeLayout
        Me.jngLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngLineas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.Default
        Me.jngLineas.EntityName = "PrevisionLinea"
        Me.jngLineas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngLineas.Location = New System.Drawing.Point(0, 88)
        Me.jngLineas.Name = "jngLineas"
        Me.jngLineas.PrimaryDataFields = "IDPrevision"
        Me.jngLineas.SecondaryDataFields = "IDPrevision"
        Me.jngLineas.Size = New System.Drawing.Size(689, 236)
        Me.jngLineas.TabIndex = 7
        Me.jngLineas.ViewName = "vCtlMntoPrevisionLineas"
        '
        'LblUDMedida
        '
        Me.LblUDMedida.Location = New System.Drawing.Point(6, 64)
        Me.LblUDMedida.Name = "LblUDMedida"
        Me.LblUDMedida.Size = New System.Drawing.Size(72, 13)
        Me.LblUDMedida.TabIndex = 7
        Me.LblUDMedida.Text = "UD. Medida"
        '
        'AdvIDUDMedida
        '
        Me.TryDataBinding(Me.AdvIDUDMedida, New System.Windows.Forms.Binding("Value", Me, "IDUDMedida", True))
        Me.AdvIDUDMedida.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDUDMedida.EntityName = "UDMedida"
        Me.AdvIDUDMedida.Location = New System.Drawing.Point(134, 57)
        Me.AdvIDUDMedida.Name = "AdvIDUDMedida"
        Me.AdvIDUDMedida.PrimaryDataFields = "IDUDMedida"
        Me.AdvIDUDMedida.SecondaryDataFields = "IDUDMedida"
        Me.AdvIDUDMedida.Size = New System.Drawing.Size(98, 23)
        Me.AdvIDUDMedida.TabIndex = 5
        '
        'ULblDescUDMedida
        '
        Me.TryDataBinding(Me.ULblDescUDMedida, New System.Windows.Forms.Binding("Text", Me.AdvIDUDMedida, "DescUDMedida", True))
        Me.ULblDescUDMedida.Location = New System.Drawing.Point(240, 57)
        Me.ULblDescUDMedida.Name = "ULblDescUDMedida"
        Me.ULblDescUDMedida.Size = New System.Drawing.Size(348, 23)
        Me.ULblDescUDMedida.TabIndex = 9
        '
        'MntoPrevision
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(697, 397)
        Me.EntityName = "PrevisionCabecera"
        Me.Name = "MntoPrevision"
        Me.NavigationFields = "IDPrevision"
        Me.ViewName = "tbPrevisionCabecera"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        CType(Me.FwiTipoPrevision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jngLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
