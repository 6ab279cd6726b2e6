<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIElementoAmortizable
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
    Private components As System.ComponentModel.IContainer
    Friend WithEvents CmbAlta As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblAlta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvNFactura As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblNFactura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTipoAmortizacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTipoAmortizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbNetoMayor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblNetoMayor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDescElemento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDescElemento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvInmovilizado As Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblInmovilizado As Expertis.Engine.UI.Label
    Friend WithEvents AdvGrupoAmortizacion As Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblGrupoAmortizacion As Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaMenor As Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaMenor As Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaMayor As Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaMayor As Expertis.Engine.UI.Label
    Friend WithEvents AdvIDElemento As Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIDElemento As Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbAlta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIElementoAmortizable))
        Me.CmbAlta = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblAlta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvNFactura = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblNFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipoAmortizacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTipoAmortizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbNetoMayor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblNetoMayor = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDescElemento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDescElemento = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvInmovilizado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblInmovilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvGrupoAmortizacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblGrupoAmortizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaMenor = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaMenor = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaMayor = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaMayor = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDElemento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIDElemento = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbAlta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvNFactura)
        Me.FilterPanel.Controls.Add(Me.LblTipoAmortizacion)
        Me.FilterPanel.Controls.Add(Me.AdvTipoAmortizacion)
        Me.FilterPanel.Controls.Add(Me.LblNetoMayor)
        Me.FilterPanel.Controls.Add(Me.NtbNetoMayor)
        Me.FilterPanel.Controls.Add(Me.LblEstado)
        Me.FilterPanel.Controls.Add(Me.CmbEstado)
        Me.FilterPanel.Controls.Add(Me.lblfwiActivo)
        Me.FilterPanel.Controls.Add(Me.AdvActivo)
        Me.FilterPanel.Controls.Add(Me.LblProveedor)
        Me.FilterPanel.Controls.Add(Me.AdvProveedor)
        Me.FilterPanel.Controls.Add(Me.LblDescElemento)
        Me.FilterPanel.Controls.Add(Me.TxtDescElemento)
        Me.FilterPanel.Controls.Add(Me.LblInmovilizado)
        Me.FilterPanel.Controls.Add(Me.AdvInmovilizado)
        Me.FilterPanel.Controls.Add(Me.LblGrupoAmortizacion)
        Me.FilterPanel.Controls.Add(Me.AdvGrupoAmortizacion)
        Me.FilterPanel.Controls.Add(Me.LblFechaMenor)
        Me.FilterPanel.Controls.Add(Me.ClbFechaMenor)
        Me.FilterPanel.Controls.Add(Me.LblFechaMayor)
        Me.FilterPanel.Controls.Add(Me.ClbFechaMayor)
        Me.FilterPanel.Controls.Add(Me.LblIDElemento)
        Me.FilterPanel.Controls.Add(Me.AdvIDElemento)
        Me.FilterPanel.Controls.Add(Me.LblAlta)
        Me.FilterPanel.Controls.Add(Me.CmbAlta)
        Me.FilterPanel.Controls.Add(Me.LblNFactura)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 222)
        Me.FilterPanel.Size = New System.Drawing.Size(736, 163)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(736, 222)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "ElementoAmortizable"
        Me.Grid.KeyField = "IDElemento"
        Me.Grid.Size = New System.Drawing.Size(736, 222)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VCtlCIElementoAmortizable"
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
        Me.MainPanel.Size = New System.Drawing.Size(736, 385)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(736, 385)
        '
        'CmbAlta
        '
        Me.CmbAlta.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbAlta_DesignTimeLayout.LayoutString = resources.GetString("CmbAlta_DesignTimeLayout.LayoutString")
        Me.CmbAlta.DesignTimeLayout = CmbAlta_DesignTimeLayout
        Me.CmbAlta.DisabledBackColor = System.Drawing.Color.White
        Me.CmbAlta.DisplayMember = "Text"
        Me.CmbAlta.Location = New System.Drawing.Point(600, 107)
        Me.CmbAlta.Name = "CmbAlta"
        Me.CmbAlta.SelectedIndex = -1
        Me.CmbAlta.SelectedItem = Nothing
        Me.CmbAlta.Size = New System.Drawing.Size(117, 21)
        Me.CmbAlta.TabIndex = 12
        Me.CmbAlta.ValueMember = "Value"
        '
        'LblAlta
        '
        Me.LblAlta.Location = New System.Drawing.Point(549, 108)
        Me.LblAlta.Name = "LblAlta"
        Me.LblAlta.Size = New System.Drawing.Size(29, 13)
        Me.LblAlta.TabIndex = 1
        Me.LblAlta.Text = "Alta"
        '
        'AdvNFactura
        '
        Me.AdvNFactura.DisabledBackColor = System.Drawing.Color.White
        Me.AdvNFactura.DisplayField = "NFactura"
        Me.AdvNFactura.EntityName = "FacturaCompraCabecera"
        Me.AdvNFactura.Location = New System.Drawing.Point(395, 105)
        Me.AdvNFactura.Name = "AdvNFactura"
        Me.AdvNFactura.SecondaryDataFields = "IDFactura"
        Me.AdvNFactura.Size = New System.Drawing.Size(129, 23)
        Me.AdvNFactura.TabIndex = 9
        '
        'LblNFactura
        '
        Me.LblNFactura.Location = New System.Drawing.Point(271, 110)
        Me.LblNFactura.Name = "LblNFactura"
        Me.LblNFactura.Size = New System.Drawing.Size(66, 13)
        Me.LblNFactura.TabIndex = 1
        Me.LblNFactura.Tag = "IdRec=5773;"
        Me.LblNFactura.Text = "Nº Factura"
        '
        'AdvTipoAmortizacion
        '
        Me.AdvTipoAmortizacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoAmortizacion.EntityName = "TipoAmortizacionCabecera"
        Me.AdvTipoAmortizacion.Location = New System.Drawing.Point(112, 105)
        Me.AdvTipoAmortizacion.Name = "AdvTipoAmortizacion"
        Me.AdvTipoAmortizacion.SecondaryDataFields = "IDTipoAmortizacion"
        Me.AdvTipoAmortizacion.Size = New System.Drawing.Size(141, 23)
        Me.AdvTipoAmortizacion.TabIndex = 4
        '
        'LblTipoAmortizacion
        '
        Me.LblTipoAmortizacion.Location = New System.Drawing.Point(4, 110)
        Me.LblTipoAmortizacion.Name = "LblTipoAmortizacion"
        Me.LblTipoAmortizacion.Size = New System.Drawing.Size(83, 13)
        Me.LblTipoAmortizacion.TabIndex = 1
        Me.LblTipoAmortizacion.Tag = "IdRec=4479;"
        Me.LblTipoAmortizacion.Text = "Tipo Amortiz."
        '
        'NtbNetoMayor
        '
        Me.NtbNetoMayor.DisabledBackColor = System.Drawing.Color.White
        Me.NtbNetoMayor.Location = New System.Drawing.Point(395, 131)
        Me.NtbNetoMayor.Name = "NtbNetoMayor"
        Me.NtbNetoMayor.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbNetoMayor.Size = New System.Drawing.Size(129, 21)
        Me.NtbNetoMayor.TabIndex = 10
        '
        'LblNetoMayor
        '
        Me.LblNetoMayor.Location = New System.Drawing.Point(271, 139)
        Me.LblNetoMayor.Name = "LblNetoMayor"
        Me.LblNetoMayor.Size = New System.Drawing.Size(74, 13)
        Me.LblNetoMayor.TabIndex = 1
        Me.LblNetoMayor.Tag = "IdRec=8862;"
        Me.LblNetoMayor.Text = "Valor neto>"
        '
        'CmbEstado
        '
        CmbEstado_DesignTimeLayout.LayoutString = resources.GetString("CmbEstado_DesignTimeLayout.LayoutString")
        Me.CmbEstado.DesignTimeLayout = CmbEstado_DesignTimeLayout
        Me.CmbEstado.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstado.DisplayMember = "DescEstado"
        Me.CmbEstado.EntityName = "EstadoAmortizacion"
        Me.CmbEstado.Location = New System.Drawing.Point(600, 78)
        Me.CmbEstado.Name = "CmbEstado"
        Me.CmbEstado.PrimaryDataFields = "IDEstado"
        Me.CmbEstado.SecondaryDataFields = "IDEstado"
        Me.CmbEstado.SelectedIndex = -1
        Me.CmbEstado.SelectedItem = Nothing
        Me.CmbEstado.Size = New System.Drawing.Size(117, 21)
        Me.CmbEstado.TabIndex = 11
        Me.CmbEstado.ValueMember = "IDEstado"
        Me.CmbEstado.ViewName = "tbMaestroEstadoAmortizacion"
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(549, 81)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(45, 13)
        Me.LblEstado.TabIndex = 1
        Me.LblEstado.Tag = "IdRec=4405;"
        Me.LblEstado.Text = "Estado"
        '
        'AdvActivo
        '
        Me.AdvActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivo.EntityName = "Activo"
        Me.AdvActivo.Location = New System.Drawing.Point(112, 134)
        Me.AdvActivo.Name = "AdvActivo"
        Me.AdvActivo.SecondaryDataFields = "IDActivo"
        Me.AdvActivo.Size = New System.Drawing.Size(141, 23)
        Me.AdvActivo.TabIndex = 5
        '
        'lblfwiActivo
        '
        Me.lblfwiActivo.Location = New System.Drawing.Point(4, 139)
        Me.lblfwiActivo.Name = "lblfwiActivo"
        Me.lblfwiActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblfwiActivo.TabIndex = 1
        Me.lblfwiActivo.Tag = "IdRec=4469;"
        Me.lblfwiActivo.Text = "Activo"
        '
        'AdvProveedor
        '
        Me.AdvProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(395, 79)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(129, 23)
        Me.AdvProveedor.TabIndex = 8
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(271, 81)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.LblProveedor.TabIndex = 1
        Me.LblProveedor.Tag = "IdRec=4352;"
        Me.LblProveedor.Text = "Proveedor"
        '
        'TxtDescElemento
        '
        Me.TxtDescElemento.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescElemento.Location = New System.Drawing.Point(312, 22)
        Me.TxtDescElemento.Name = "TxtDescElemento"
        Me.TxtDescElemento.Size = New System.Drawing.Size(405, 21)
        Me.TxtDescElemento.TabIndex = 1
        '
        'LblDescElemento
        '
        Me.LblDescElemento.Location = New System.Drawing.Point(271, 26)
        Me.LblDescElemento.Name = "LblDescElemento"
        Me.LblDescElemento.Size = New System.Drawing.Size(35, 13)
        Me.LblDescElemento.TabIndex = 1
        Me.LblDescElemento.Tag = "IdRec=8863;"
        Me.LblDescElemento.Text = "Desc"
        '
        'AdvInmovilizado
        '
        Me.AdvInmovilizado.DisabledBackColor = System.Drawing.Color.White
        Me.AdvInmovilizado.EntityName = "Inmovilizado"
        Me.AdvInmovilizado.Location = New System.Drawing.Point(112, 48)
        Me.AdvInmovilizado.Name = "AdvInmovilizado"
        Me.AdvInmovilizado.SecondaryDataFields = "IDInmovilizado"
        Me.AdvInmovilizado.Size = New System.Drawing.Size(141, 23)
        Me.AdvInmovilizado.TabIndex = 2
        '
        'LblInmovilizado
        '
        Me.LblInmovilizado.Location = New System.Drawing.Point(4, 53)
        Me.LblInmovilizado.Name = "LblInmovilizado"
        Me.LblInmovilizado.Size = New System.Drawing.Size(80, 13)
        Me.LblInmovilizado.TabIndex = 1
        Me.LblInmovilizado.Tag = "IdRec=5056;"
        Me.LblInmovilizado.Text = "Inmovilizado"
        '
        'AdvGrupoAmortizacion
        '
        Me.AdvGrupoAmortizacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvGrupoAmortizacion.EntityName = "GrupoAmortizacion"
        Me.AdvGrupoAmortizacion.Location = New System.Drawing.Point(112, 76)
        Me.AdvGrupoAmortizacion.Name = "AdvGrupoAmortizacion"
        Me.AdvGrupoAmortizacion.SecondaryDataFields = "IDGrupoAmortiz"
        Me.AdvGrupoAmortizacion.Size = New System.Drawing.Size(141, 23)
        Me.AdvGrupoAmortizacion.TabIndex = 3
        '
        'LblGrupoAmortizacion
        '
        Me.LblGrupoAmortizacion.Location = New System.Drawing.Point(3, 84)
        Me.LblGrupoAmortizacion.Name = "LblGrupoAmortizacion"
        Me.LblGrupoAmortizacion.Size = New System.Drawing.Size(94, 13)
        Me.LblGrupoAmortizacion.TabIndex = 1
        Me.LblGrupoAmortizacion.Tag = "IdRec=4466;"
        Me.LblGrupoAmortizacion.Text = "Grupo Amortiz."
        '
        'ClbFechaMenor
        '
        Me.ClbFechaMenor.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaMenor.Location = New System.Drawing.Point(600, 53)
        Me.ClbFechaMenor.Name = "ClbFechaMenor"
        Me.ClbFechaMenor.Size = New System.Drawing.Size(117, 21)
        Me.ClbFechaMenor.TabIndex = 7
        '
        'LblFechaMenor
        '
        Me.LblFechaMenor.Location = New System.Drawing.Point(549, 53)
        Me.LblFechaMenor.Name = "LblFechaMenor"
        Me.LblFechaMenor.Size = New System.Drawing.Size(25, 13)
        Me.LblFechaMenor.TabIndex = 1
        Me.LblFechaMenor.Tag = ""
        Me.LblFechaMenor.Text = "<="
        '
        'ClbFechaMayor
        '
        Me.ClbFechaMayor.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaMayor.Location = New System.Drawing.Point(395, 52)
        Me.ClbFechaMayor.Name = "ClbFechaMayor"
        Me.ClbFechaMayor.Size = New System.Drawing.Size(129, 21)
        Me.ClbFechaMayor.TabIndex = 6
        '
        'LblFechaMayor
        '
        Me.LblFechaMayor.Location = New System.Drawing.Point(271, 53)
        Me.LblFechaMayor.Name = "LblFechaMayor"
        Me.LblFechaMayor.Size = New System.Drawing.Size(108, 13)
        Me.LblFechaMayor.TabIndex = 1
        Me.LblFechaMayor.Tag = "IdRec=8865;"
        Me.LblFechaMayor.Text = "Fecha Compra>="
        '
        'AdvIDElemento
        '
        Me.AdvIDElemento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDElemento.EntityName = "ElementoAmortizable"
        Me.AdvIDElemento.Location = New System.Drawing.Point(112, 21)
        Me.AdvIDElemento.Name = "AdvIDElemento"
        Me.AdvIDElemento.SecondaryDataFields = "IDElemento"
        Me.AdvIDElemento.Size = New System.Drawing.Size(141, 23)
        Me.AdvIDElemento.TabIndex = 0
        '
        'LblIDElemento
        '
        Me.LblIDElemento.Location = New System.Drawing.Point(4, 26)
        Me.LblIDElemento.Name = "LblIDElemento"
        Me.LblIDElemento.Size = New System.Drawing.Size(60, 13)
        Me.LblIDElemento.TabIndex = 1
        Me.LblIDElemento.Tag = "IdRec=4470;"
        Me.LblIDElemento.Text = "Elemento"
        '
        'CIElementoAmortizable
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(744, 473)
        Me.EntityName = "ElementoAmortizable"
        Me.KeyField = "IDElemento"
        Me.Name = "CIElementoAmortizable"
        Me.ViewName = "VCtlCIElementoAmortizable"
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
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
