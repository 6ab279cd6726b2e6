<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIAmortizacion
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbAlta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbMesDesde_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbMesHasta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIAmortizacion))
        Me.CmbAlta = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblAlta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblMesHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblMesDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvGrupoAmortizacion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblGrupoAmortizacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvInmovilizado = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblInmovilizado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvTipoAmortizacion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblTipoAmortizacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtDescElemento = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblDescElemento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDElemento = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblIDElemento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbMesDesde = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.CmbMesHasta = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.NtbAñoDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbAñoHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbAlta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbMesDesde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbMesHasta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.NtbAñoHasta)
        Me.FilterPanel.Controls.Add(Me.NtbAñoDesde)
        Me.FilterPanel.Controls.Add(Me.CmbMesHasta)
        Me.FilterPanel.Controls.Add(Me.CmbMesDesde)
        Me.FilterPanel.Controls.Add(Me.LblAlta)
        Me.FilterPanel.Controls.Add(Me.CmbAlta)
        Me.FilterPanel.Controls.Add(Me.LblMesHasta)
        Me.FilterPanel.Controls.Add(Me.LblMesDesde)
        Me.FilterPanel.Controls.Add(Me.LblGrupoAmortizacion)
        Me.FilterPanel.Controls.Add(Me.AdvGrupoAmortizacion)
        Me.FilterPanel.Controls.Add(Me.LblInmovilizado)
        Me.FilterPanel.Controls.Add(Me.AdvInmovilizado)
        Me.FilterPanel.Controls.Add(Me.LblTipoAmortizacion)
        Me.FilterPanel.Controls.Add(Me.AdvTipoAmortizacion)
        Me.FilterPanel.Controls.Add(Me.LblActivo)
        Me.FilterPanel.Controls.Add(Me.AdvActivo)
        Me.FilterPanel.Controls.Add(Me.LblDescElemento)
        Me.FilterPanel.Controls.Add(Me.TxtDescElemento)
        Me.FilterPanel.Controls.Add(Me.LblIDElemento)
        Me.FilterPanel.Controls.Add(Me.AdvIDElemento)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 301)
        Me.FilterPanel.Size = New System.Drawing.Size(720, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(720, 301)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "ElementoAmortizable"
        Me.Grid.KeyField = "IDElemento"
        Me.Grid.Size = New System.Drawing.Size(720, 301)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VCtlCIAmortizacion"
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
        Me.MainPanel.Size = New System.Drawing.Size(720, 405)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(720, 405)
        '
        'CmbAlta
        '
        Me.CmbAlta.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbAlta_DesignTimeLayout.LayoutString = resources.GetString("CmbAlta_DesignTimeLayout.LayoutString")
        Me.CmbAlta.DesignTimeLayout = CmbAlta_DesignTimeLayout
        Me.CmbAlta.DisabledBackColor = System.Drawing.Color.White
        Me.CmbAlta.DisplayMember = "Text"
        Me.CmbAlta.Location = New System.Drawing.Point(552, 72)
        Me.CmbAlta.Name = "CmbAlta"
        Me.CmbAlta.SelectedIndex = -1
        Me.CmbAlta.SelectedItem = Nothing
        Me.CmbAlta.Size = New System.Drawing.Size(72, 21)
        Me.CmbAlta.TabIndex = 10
        Me.CmbAlta.ValueMember = "Value"
        '
        'LblAlta
        '
        Me.LblAlta.Location = New System.Drawing.Point(448, 72)
        Me.LblAlta.Name = "LblAlta"
        Me.LblAlta.Size = New System.Drawing.Size(29, 13)
        Me.LblAlta.TabIndex = 1
        Me.LblAlta.Text = "Alta"
        '
        'LblMesHasta
        '
        Me.LblMesHasta.Location = New System.Drawing.Point(448, 48)
        Me.LblMesHasta.Name = "LblMesHasta"
        Me.LblMesHasta.Size = New System.Drawing.Size(92, 13)
        Me.LblMesHasta.TabIndex = 1
        Me.LblMesHasta.Tag = "IdRec=10459;"
        Me.LblMesHasta.Text = "Mes-Año Hasta"
        '
        'LblMesDesde
        '
        Me.LblMesDesde.Location = New System.Drawing.Point(448, 24)
        Me.LblMesDesde.Name = "LblMesDesde"
        Me.LblMesDesde.Size = New System.Drawing.Size(96, 13)
        Me.LblMesDesde.TabIndex = 1
        Me.LblMesDesde.Tag = "IdRec=10460;"
        Me.LblMesDesde.Text = "Mes-Año Desde"
        '
        'AdvGrupoAmortizacion
        '
        Me.AdvGrupoAmortizacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvGrupoAmortizacion.EntityName = "GrupoAmortizacion"
        Me.AdvGrupoAmortizacion.Location = New System.Drawing.Point(104, 72)
        Me.AdvGrupoAmortizacion.Name = "AdvGrupoAmortizacion"
        Me.AdvGrupoAmortizacion.SecondaryDataFields = "IDGrupoAmortiz"
        Me.AdvGrupoAmortizacion.Size = New System.Drawing.Size(104, 23)
        Me.AdvGrupoAmortizacion.TabIndex = 2
        '
        'LblGrupoAmortizacion
        '
        Me.LblGrupoAmortizacion.Location = New System.Drawing.Point(8, 72)
        Me.LblGrupoAmortizacion.Name = "LblGrupoAmortizacion"
        Me.LblGrupoAmortizacion.Size = New System.Drawing.Size(94, 13)
        Me.LblGrupoAmortizacion.TabIndex = 1
        Me.LblGrupoAmortizacion.Tag = "IdRec=4466;"
        Me.LblGrupoAmortizacion.Text = "Grupo Amortiz."
        '
        'AdvInmovilizado
        '
        Me.AdvInmovilizado.DisabledBackColor = System.Drawing.Color.White
        Me.AdvInmovilizado.EntityName = "Inmovilizado"
        Me.AdvInmovilizado.Location = New System.Drawing.Point(312, 48)
        Me.AdvInmovilizado.Name = "AdvInmovilizado"
        Me.AdvInmovilizado.SecondaryDataFields = "IDInmovilizado"
        Me.AdvInmovilizado.Size = New System.Drawing.Size(120, 23)
        Me.AdvInmovilizado.TabIndex = 4
        '
        'LblInmovilizado
        '
        Me.LblInmovilizado.Location = New System.Drawing.Point(224, 48)
        Me.LblInmovilizado.Name = "LblInmovilizado"
        Me.LblInmovilizado.Size = New System.Drawing.Size(80, 13)
        Me.LblInmovilizado.TabIndex = 1
        Me.LblInmovilizado.Tag = "IdRec=5056;"
        Me.LblInmovilizado.Text = "Inmovilizado"
        '
        'AdvTipoAmortizacion
        '
        Me.AdvTipoAmortizacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoAmortizacion.EntityName = "TipoAmortizacionCabecera"
        Me.AdvTipoAmortizacion.Location = New System.Drawing.Point(312, 24)
        Me.AdvTipoAmortizacion.Name = "AdvTipoAmortizacion"
        Me.AdvTipoAmortizacion.SecondaryDataFields = "IDTipoAmortizacion"
        Me.AdvTipoAmortizacion.Size = New System.Drawing.Size(120, 23)
        Me.AdvTipoAmortizacion.TabIndex = 3
        '
        'LblTipoAmortizacion
        '
        Me.LblTipoAmortizacion.Location = New System.Drawing.Point(224, 24)
        Me.LblTipoAmortizacion.Name = "LblTipoAmortizacion"
        Me.LblTipoAmortizacion.Size = New System.Drawing.Size(83, 13)
        Me.LblTipoAmortizacion.TabIndex = 1
        Me.LblTipoAmortizacion.Tag = "IdRec=4479;"
        Me.LblTipoAmortizacion.Text = "Tipo Amortiz."
        '
        'AdvActivo
        '
        Me.AdvActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivo.EntityName = "Activo"
        Me.AdvActivo.Location = New System.Drawing.Point(312, 72)
        Me.AdvActivo.Name = "AdvActivo"
        Me.AdvActivo.SecondaryDataFields = "IDActivo"
        Me.AdvActivo.Size = New System.Drawing.Size(120, 23)
        Me.AdvActivo.TabIndex = 5
        '
        'LblActivo
        '
        Me.LblActivo.Location = New System.Drawing.Point(224, 72)
        Me.LblActivo.Name = "LblActivo"
        Me.LblActivo.Size = New System.Drawing.Size(42, 13)
        Me.LblActivo.TabIndex = 1
        Me.LblActivo.Tag = "IdRec=4469;"
        Me.LblActivo.Text = "Activo"
        '
        'TxtDescElemento
        '
        Me.TxtDescElemento.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescElemento.Location = New System.Drawing.Point(104, 48)
        Me.TxtDescElemento.Name = "TxtDescElemento"
        Me.TxtDescElemento.Size = New System.Drawing.Size(104, 21)
        Me.TxtDescElemento.TabIndex = 1
        '
        'LblDescElemento
        '
        Me.LblDescElemento.Location = New System.Drawing.Point(8, 48)
        Me.LblDescElemento.Name = "LblDescElemento"
        Me.LblDescElemento.Size = New System.Drawing.Size(73, 13)
        Me.LblDescElemento.TabIndex = 1
        Me.LblDescElemento.Tag = "IdRec=8863;"
        Me.LblDescElemento.Text = "Descripción"
        '
        'AdvIDElemento
        '
        Me.AdvIDElemento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDElemento.EntityName = "ElementoAmortizable"
        Me.AdvIDElemento.Location = New System.Drawing.Point(104, 24)
        Me.AdvIDElemento.Name = "AdvIDElemento"
        Me.AdvIDElemento.SecondaryDataFields = "IDElemento"
        Me.AdvIDElemento.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDElemento.TabIndex = 0
        '
        'LblIDElemento
        '
        Me.LblIDElemento.Location = New System.Drawing.Point(8, 24)
        Me.LblIDElemento.Name = "LblIDElemento"
        Me.LblIDElemento.Size = New System.Drawing.Size(60, 13)
        Me.LblIDElemento.TabIndex = 1
        Me.LblIDElemento.Tag = "IdRec=4470;"
        Me.LblIDElemento.Text = "Elemento"
        '
        'CmbMesDesde
        '
        Me.CmbMesDesde.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbMesDesde_DesignTimeLayout.LayoutString = resources.GetString("CmbMesDesde_DesignTimeLayout.LayoutString")
        Me.CmbMesDesde.DesignTimeLayout = CmbMesDesde_DesignTimeLayout
        Me.CmbMesDesde.DisabledBackColor = System.Drawing.Color.White
        Me.CmbMesDesde.DisplayMember = "Text"
        Me.CmbMesDesde.Location = New System.Drawing.Point(552, 24)
        Me.CmbMesDesde.Name = "CmbMesDesde"
        Me.CmbMesDesde.SelectedIndex = -1
        Me.CmbMesDesde.SelectedItem = Nothing
        Me.CmbMesDesde.Size = New System.Drawing.Size(72, 21)
        Me.CmbMesDesde.TabIndex = 6
        Me.CmbMesDesde.ValueMember = "Value"
        '
        'CmbMesHasta
        '
        Me.CmbMesHasta.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbMesHasta_DesignTimeLayout.LayoutString = resources.GetString("CmbMesHasta_DesignTimeLayout.LayoutString")
        Me.CmbMesHasta.DesignTimeLayout = CmbMesHasta_DesignTimeLayout
        Me.CmbMesHasta.DisabledBackColor = System.Drawing.Color.White
        Me.CmbMesHasta.DisplayMember = "Text"
        Me.CmbMesHasta.Location = New System.Drawing.Point(552, 48)
        Me.CmbMesHasta.Name = "CmbMesHasta"
        Me.CmbMesHasta.SelectedIndex = -1
        Me.CmbMesHasta.SelectedItem = Nothing
        Me.CmbMesHasta.Size = New System.Drawing.Size(72, 21)
        Me.CmbMesHasta.TabIndex = 8
        Me.CmbMesHasta.ValueMember = "Value"
        '
        'NtbAñoDesde
        '
        Me.NtbAñoDesde.DecimalDigits = 0
        Me.NtbAñoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.NtbAñoDesde.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.Standard
        Me.NtbAñoDesde.Location = New System.Drawing.Point(632, 24)
        Me.NtbAñoDesde.Name = "NtbAñoDesde"
        Me.NtbAñoDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.NtbAñoDesde.Size = New System.Drawing.Size(75, 21)
        Me.NtbAñoDesde.TabIndex = 7
        '
        'NtbAñoHasta
        '
        Me.NtbAñoHasta.DecimalDigits = 0
        Me.NtbAñoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.NtbAñoHasta.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.Standard
        Me.NtbAñoHasta.Location = New System.Drawing.Point(632, 48)
        Me.NtbAñoHasta.Name = "NtbAñoHasta"
        Me.NtbAñoHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.NtbAñoHasta.Size = New System.Drawing.Size(75, 21)
        Me.NtbAñoHasta.TabIndex = 9
        '
        'CIAmortizacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(728, 493)
        Me.EntityName = "ElementoAmortizable"
        Me.KeyField = "IDElemento"
        Me.Name = "CIAmortizacion"
        Me.ViewName = "VCtlCIAmortizacion"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbAlta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbMesDesde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbMesHasta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CmbAlta As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblAlta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblMesHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblMesDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvGrupoAmortizacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblGrupoAmortizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvInmovilizado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblInmovilizado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTipoAmortizacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTipoAmortizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDescElemento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDescElemento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDElemento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIDElemento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbMesDesde As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbMesHasta As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents NtbAñoDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbAñoHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
End Class
