Partial Class BdgCIAnalisiEntradaUvaDetallada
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbDetalle_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxAnalisis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxAnalisis2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIAnalisiEntradaUvaDetallada))
        Me.FraCriteriosVariable = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbDetalle = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblDetalle = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalPonderadaVar4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalNetoVar4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalPonderadaVar3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalNetoVar3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalPonderadaVar2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalNetoVar2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTotalNetoVar = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label18 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalPonderadaVar1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalNetoVar1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalNeto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableHasta4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableHasta3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableHasta2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableHasta1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label14 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label15 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label16 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label17 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtValorVariableDesde4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableDesde3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableDesde2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableDesde1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label13 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVariable4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable4 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblVariable3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable3 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblVariable2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable2 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblVariable1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable1 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxAnalisis = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDMunicipio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CldFechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.CldFechaD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariedad = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvNEntradaH = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvNEntradaD = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDMunicipio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDProveedorFra = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDCartillista = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodigoFoxUva = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxAnalisis2 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.advIDTipoRecogida = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoRecogida = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTalon = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTalon = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlTotalesCartillista = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fwiDeclaradoTinta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiDeclaradoTinta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDeclaradoBlanca = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiDeclaradoBlanca = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FraCriteriosVariable.SuspendLayout()
        CType(Me.CmbDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxAnalisis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxAnalisis2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTotalesCartillista.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.txtTalon)
        Me.FilterPanel.Controls.Add(Me.lblTalon)
        Me.FilterPanel.Controls.Add(Me.advIDTipoRecogida)
        Me.FilterPanel.Controls.Add(Me.lblTipoRecogida)
        Me.FilterPanel.Controls.Add(Me.cbxAnalisis2)
        Me.FilterPanel.Controls.Add(Me.Label6)
        Me.FilterPanel.Controls.Add(Me.txtCodigoFoxUva)
        Me.FilterPanel.Controls.Add(Me.AdvIDCartillista)
        Me.FilterPanel.Controls.Add(Me.Label5)
        Me.FilterPanel.Controls.Add(Me.advIDProveedor)
        Me.FilterPanel.Controls.Add(Me.lblIDProveedorFra)
        Me.FilterPanel.Controls.Add(Me.advIDFinca)
        Me.FilterPanel.Controls.Add(Me.advIDMunicipio)
        Me.FilterPanel.Controls.Add(Me.Label9)
        Me.FilterPanel.Controls.Add(Me.Label8)
        Me.FilterPanel.Controls.Add(Me.CldFechaH)
        Me.FilterPanel.Controls.Add(Me.CldFechaD)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.AdvIdVariedad)
        Me.FilterPanel.Controls.Add(Me.Label4)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.AdvNEntradaH)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.AdvNEntradaD)
        Me.FilterPanel.Controls.Add(Me.lblIDMunicipio)
        Me.FilterPanel.Controls.Add(Me.lblIDFinca)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 259)
        Me.FilterPanel.Size = New System.Drawing.Size(768, 122)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.PnlTotalesCartillista)
        Me.CIMntoGridPanel.Controls.Add(Me.FraCriteriosVariable)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(768, 259)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.FraCriteriosVariable, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.PnlTotalesCartillista, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgEntrada"
        Me.Grid.Location = New System.Drawing.Point(0, 148)
        Me.Grid.Size = New System.Drawing.Size(768, 77)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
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
        Me.MainPanel.Size = New System.Drawing.Size(768, 381)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(768, 381)
        '
        'FraCriteriosVariable
        '
        Me.FraCriteriosVariable.Controls.Add(Me.CmbDetalle)
        Me.FraCriteriosVariable.Controls.Add(Me.LblDetalle)
        Me.FraCriteriosVariable.Controls.Add(Me.txtTotalPonderadaVar4)
        Me.FraCriteriosVariable.Controls.Add(Me.txtTotalNetoVar4)
        Me.FraCriteriosVariable.Controls.Add(Me.txtTotalPonderadaVar3)
        Me.FraCriteriosVariable.Controls.Add(Me.txtTotalNetoVar3)
        Me.FraCriteriosVariable.Controls.Add(Me.txtTotalPonderadaVar2)
        Me.FraCriteriosVariable.Controls.Add(Me.txtTotalNetoVar2)
        Me.FraCriteriosVariable.Controls.Add(Me.LblTotalNetoVar)
        Me.FraCriteriosVariable.Controls.Add(Me.Label18)
        Me.FraCriteriosVariable.Controls.Add(Me.txtTotalPonderadaVar1)
        Me.FraCriteriosVariable.Controls.Add(Me.txtTotalNetoVar1)
        Me.FraCriteriosVariable.Controls.Add(Me.LblTotal)
        Me.FraCriteriosVariable.Controls.Add(Me.txtTotalNeto)
        Me.FraCriteriosVariable.Controls.Add(Me.txtValorVariableHasta4)
        Me.FraCriteriosVariable.Controls.Add(Me.txtValorVariableHasta3)
        Me.FraCriteriosVariable.Controls.Add(Me.txtValorVariableHasta2)
        Me.FraCriteriosVariable.Controls.Add(Me.txtValorVariableHasta1)
        Me.FraCriteriosVariable.Controls.Add(Me.Label14)
        Me.FraCriteriosVariable.Controls.Add(Me.Label15)
        Me.FraCriteriosVariable.Controls.Add(Me.Label16)
        Me.FraCriteriosVariable.Controls.Add(Me.Label17)
        Me.FraCriteriosVariable.Controls.Add(Me.txtValorVariableDesde4)
        Me.FraCriteriosVariable.Controls.Add(Me.txtValorVariableDesde3)
        Me.FraCriteriosVariable.Controls.Add(Me.txtValorVariableDesde2)
        Me.FraCriteriosVariable.Controls.Add(Me.txtValorVariableDesde1)
        Me.FraCriteriosVariable.Controls.Add(Me.Label13)
        Me.FraCriteriosVariable.Controls.Add(Me.Label12)
        Me.FraCriteriosVariable.Controls.Add(Me.Label11)
        Me.FraCriteriosVariable.Controls.Add(Me.Label7)
        Me.FraCriteriosVariable.Controls.Add(Me.lblVariable4)
        Me.FraCriteriosVariable.Controls.Add(Me.AdvIdVariable4)
        Me.FraCriteriosVariable.Controls.Add(Me.lblVariable3)
        Me.FraCriteriosVariable.Controls.Add(Me.AdvIdVariable3)
        Me.FraCriteriosVariable.Controls.Add(Me.lblVariable2)
        Me.FraCriteriosVariable.Controls.Add(Me.AdvIdVariable2)
        Me.FraCriteriosVariable.Controls.Add(Me.lblVariable1)
        Me.FraCriteriosVariable.Controls.Add(Me.AdvIdVariable1)
        Me.FraCriteriosVariable.Controls.Add(Me.cbxAnalisis)
        Me.FraCriteriosVariable.Controls.Add(Me.Label10)
        Me.FraCriteriosVariable.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraCriteriosVariable.Location = New System.Drawing.Point(0, 0)
        Me.FraCriteriosVariable.Name = "FraCriteriosVariable"
        Me.FraCriteriosVariable.Size = New System.Drawing.Size(768, 148)
        Me.FraCriteriosVariable.TabIndex = 0
        Me.FraCriteriosVariable.TabStop = False
        Me.FraCriteriosVariable.Text = "Criterios Selección Variables"
        '
        'CmbDetalle
        '
        Me.CmbDetalle.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbDetalle_DesignTimeLayout.LayoutString = resources.GetString("CmbDetalle_DesignTimeLayout.LayoutString")
        Me.CmbDetalle.DesignTimeLayout = CmbDetalle_DesignTimeLayout
        Me.CmbDetalle.DisabledBackColor = System.Drawing.Color.White
        Me.CmbDetalle.DisplayMember = "Text"
        Me.CmbDetalle.Location = New System.Drawing.Point(279, 23)
        Me.CmbDetalle.Name = "CmbDetalle"
        Me.CmbDetalle.SelectedIndex = -1
        Me.CmbDetalle.SelectedItem = Nothing
        Me.CmbDetalle.Size = New System.Drawing.Size(133, 21)
        Me.CmbDetalle.TabIndex = 77
        Me.CmbDetalle.ValueMember = "Value"
        '
        'LblDetalle
        '
        Me.LblDetalle.Location = New System.Drawing.Point(210, 28)
        Me.LblDetalle.Name = "LblDetalle"
        Me.LblDetalle.Size = New System.Drawing.Size(47, 13)
        Me.LblDetalle.TabIndex = 76
        Me.LblDetalle.Text = "Detalle"
        '
        'txtTotalPonderadaVar4
        '
        Me.txtTotalPonderadaVar4.DecimalDigits = 4
        Me.txtTotalPonderadaVar4.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalPonderadaVar4.Enabled = False
        Me.txtTotalPonderadaVar4.Location = New System.Drawing.Point(648, 120)
        Me.txtTotalPonderadaVar4.Name = "txtTotalPonderadaVar4"
        Me.txtTotalPonderadaVar4.Size = New System.Drawing.Size(112, 21)
        Me.txtTotalPonderadaVar4.TabIndex = 75
        '
        'txtTotalNetoVar4
        '
        Me.txtTotalNetoVar4.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalNetoVar4.Enabled = False
        Me.txtTotalNetoVar4.Location = New System.Drawing.Point(532, 120)
        Me.txtTotalNetoVar4.Name = "txtTotalNetoVar4"
        Me.txtTotalNetoVar4.Size = New System.Drawing.Size(112, 21)
        Me.txtTotalNetoVar4.TabIndex = 74
        '
        'txtTotalPonderadaVar3
        '
        Me.txtTotalPonderadaVar3.DecimalDigits = 4
        Me.txtTotalPonderadaVar3.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalPonderadaVar3.Enabled = False
        Me.txtTotalPonderadaVar3.Location = New System.Drawing.Point(648, 96)
        Me.txtTotalPonderadaVar3.Name = "txtTotalPonderadaVar3"
        Me.txtTotalPonderadaVar3.Size = New System.Drawing.Size(112, 21)
        Me.txtTotalPonderadaVar3.TabIndex = 73
        '
        'txtTotalNetoVar3
        '
        Me.txtTotalNetoVar3.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalNetoVar3.Enabled = False
        Me.txtTotalNetoVar3.Location = New System.Drawing.Point(532, 96)
        Me.txtTotalNetoVar3.Name = "txtTotalNetoVar3"
        Me.txtTotalNetoVar3.Size = New System.Drawing.Size(112, 21)
        Me.txtTotalNetoVar3.TabIndex = 72
        '
        'txtTotalPonderadaVar2
        '
        Me.txtTotalPonderadaVar2.DecimalDigits = 4
        Me.txtTotalPonderadaVar2.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalPonderadaVar2.Enabled = False
        Me.txtTotalPonderadaVar2.Location = New System.Drawing.Point(648, 72)
        Me.txtTotalPonderadaVar2.Name = "txtTotalPonderadaVar2"
        Me.txtTotalPonderadaVar2.Size = New System.Drawing.Size(112, 21)
        Me.txtTotalPonderadaVar2.TabIndex = 71
        '
        'txtTotalNetoVar2
        '
        Me.txtTotalNetoVar2.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalNetoVar2.Enabled = False
        Me.txtTotalNetoVar2.Location = New System.Drawing.Point(532, 72)
        Me.txtTotalNetoVar2.Name = "txtTotalNetoVar2"
        Me.txtTotalNetoVar2.Size = New System.Drawing.Size(112, 21)
        Me.txtTotalNetoVar2.TabIndex = 70
        '
        'LblTotalNetoVar
        '
        Me.LblTotalNetoVar.Location = New System.Drawing.Point(532, 24)
        Me.LblTotalNetoVar.Name = "LblTotalNetoVar"
        Me.LblTotalNetoVar.Size = New System.Drawing.Size(117, 13)
        Me.LblTotalNetoVar.TabIndex = 69
        Me.LblTotalNetoVar.Text = "T. (Neto x Variable)"
        Me.LblTotalNetoVar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = False
        Me.Label18.Location = New System.Drawing.Point(648, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 17)
        Me.Label18.TabIndex = 68
        Me.Label18.Text = "Media Ponderada"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtTotalPonderadaVar1
        '
        Me.txtTotalPonderadaVar1.DecimalDigits = 4
        Me.txtTotalPonderadaVar1.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalPonderadaVar1.Enabled = False
        Me.txtTotalPonderadaVar1.Location = New System.Drawing.Point(648, 48)
        Me.txtTotalPonderadaVar1.Name = "txtTotalPonderadaVar1"
        Me.txtTotalPonderadaVar1.Size = New System.Drawing.Size(112, 21)
        Me.txtTotalPonderadaVar1.TabIndex = 67
        '
        'txtTotalNetoVar1
        '
        Me.txtTotalNetoVar1.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalNetoVar1.Enabled = False
        Me.txtTotalNetoVar1.Location = New System.Drawing.Point(532, 48)
        Me.txtTotalNetoVar1.Name = "txtTotalNetoVar1"
        Me.txtTotalNetoVar1.Size = New System.Drawing.Size(112, 21)
        Me.txtTotalNetoVar1.TabIndex = 66
        '
        'LblTotal
        '
        Me.LblTotal.AutoSize = False
        Me.LblTotal.Location = New System.Drawing.Point(416, 24)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(112, 17)
        Me.LblTotal.TabIndex = 65
        Me.LblTotal.Text = "Total Neto"
        Me.LblTotal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtTotalNeto
        '
        Me.txtTotalNeto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalNeto.Enabled = False
        Me.txtTotalNeto.Location = New System.Drawing.Point(416, 48)
        Me.txtTotalNeto.Name = "txtTotalNeto"
        Me.txtTotalNeto.Size = New System.Drawing.Size(112, 21)
        Me.txtTotalNeto.TabIndex = 64
        '
        'txtValorVariableHasta4
        '
        Me.txtValorVariableHasta4.DecimalDigits = 4
        Me.txtValorVariableHasta4.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableHasta4.Location = New System.Drawing.Point(332, 120)
        Me.txtValorVariableHasta4.Name = "txtValorVariableHasta4"
        Me.txtValorVariableHasta4.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableHasta4.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta4.TabIndex = 13
        '
        'txtValorVariableHasta3
        '
        Me.txtValorVariableHasta3.DecimalDigits = 4
        Me.txtValorVariableHasta3.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableHasta3.Location = New System.Drawing.Point(332, 96)
        Me.txtValorVariableHasta3.Name = "txtValorVariableHasta3"
        Me.txtValorVariableHasta3.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableHasta3.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta3.TabIndex = 10
        '
        'txtValorVariableHasta2
        '
        Me.txtValorVariableHasta2.DecimalDigits = 4
        Me.txtValorVariableHasta2.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableHasta2.Location = New System.Drawing.Point(332, 72)
        Me.txtValorVariableHasta2.Name = "txtValorVariableHasta2"
        Me.txtValorVariableHasta2.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableHasta2.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta2.TabIndex = 7
        '
        'txtValorVariableHasta1
        '
        Me.txtValorVariableHasta1.DecimalDigits = 4
        Me.txtValorVariableHasta1.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableHasta1.Location = New System.Drawing.Point(332, 48)
        Me.txtValorVariableHasta1.Name = "txtValorVariableHasta1"
        Me.txtValorVariableHasta1.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableHasta1.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta1.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(301, 120)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(25, 13)
        Me.Label14.TabIndex = 63
        Me.Label14.Text = "<="
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(301, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(25, 13)
        Me.Label15.TabIndex = 62
        Me.Label15.Text = "<="
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(301, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(25, 13)
        Me.Label16.TabIndex = 61
        Me.Label16.Text = "<="
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(301, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(25, 13)
        Me.Label17.TabIndex = 60
        Me.Label17.Text = "<="
        '
        'txtValorVariableDesde4
        '
        Me.txtValorVariableDesde4.DecimalDigits = 4
        Me.txtValorVariableDesde4.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableDesde4.Location = New System.Drawing.Point(213, 120)
        Me.txtValorVariableDesde4.Name = "txtValorVariableDesde4"
        Me.txtValorVariableDesde4.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableDesde4.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde4.TabIndex = 12
        '
        'txtValorVariableDesde3
        '
        Me.txtValorVariableDesde3.DecimalDigits = 4
        Me.txtValorVariableDesde3.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableDesde3.Location = New System.Drawing.Point(213, 96)
        Me.txtValorVariableDesde3.Name = "txtValorVariableDesde3"
        Me.txtValorVariableDesde3.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableDesde3.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde3.TabIndex = 9
        '
        'txtValorVariableDesde2
        '
        Me.txtValorVariableDesde2.DecimalDigits = 4
        Me.txtValorVariableDesde2.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableDesde2.Location = New System.Drawing.Point(213, 72)
        Me.txtValorVariableDesde2.Name = "txtValorVariableDesde2"
        Me.txtValorVariableDesde2.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableDesde2.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde2.TabIndex = 6
        '
        'txtValorVariableDesde1
        '
        Me.txtValorVariableDesde1.DecimalDigits = 4
        Me.txtValorVariableDesde1.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableDesde1.Location = New System.Drawing.Point(213, 48)
        Me.txtValorVariableDesde1.Name = "txtValorVariableDesde1"
        Me.txtValorVariableDesde1.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableDesde1.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde1.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(181, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 13)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = ">="
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(181, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 13)
        Me.Label12.TabIndex = 58
        Me.Label12.Text = ">="
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(181, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 13)
        Me.Label11.TabIndex = 57
        Me.Label11.Text = ">="
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(181, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 13)
        Me.Label7.TabIndex = 56
        Me.Label7.Text = ">="
        '
        'lblVariable4
        '
        Me.lblVariable4.Location = New System.Drawing.Point(8, 120)
        Me.lblVariable4.Name = "lblVariable4"
        Me.lblVariable4.Size = New System.Drawing.Size(53, 13)
        Me.lblVariable4.TabIndex = 55
        Me.lblVariable4.Text = "Variable"
        '
        'AdvIdVariable4
        '
        Me.AdvIdVariable4.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdVariable4.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable4.Location = New System.Drawing.Point(67, 120)
        Me.AdvIdVariable4.Name = "AdvIdVariable4"
        Me.AdvIdVariable4.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable4.Size = New System.Drawing.Size(107, 23)
        Me.AdvIdVariable4.TabIndex = 11
        '
        'lblVariable3
        '
        Me.lblVariable3.Location = New System.Drawing.Point(8, 96)
        Me.lblVariable3.Name = "lblVariable3"
        Me.lblVariable3.Size = New System.Drawing.Size(53, 13)
        Me.lblVariable3.TabIndex = 53
        Me.lblVariable3.Text = "Variable"
        '
        'AdvIdVariable3
        '
        Me.AdvIdVariable3.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdVariable3.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable3.Location = New System.Drawing.Point(67, 96)
        Me.AdvIdVariable3.Name = "AdvIdVariable3"
        Me.AdvIdVariable3.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable3.Size = New System.Drawing.Size(107, 23)
        Me.AdvIdVariable3.TabIndex = 8
        '
        'lblVariable2
        '
        Me.lblVariable2.Location = New System.Drawing.Point(8, 72)
        Me.lblVariable2.Name = "lblVariable2"
        Me.lblVariable2.Size = New System.Drawing.Size(53, 13)
        Me.lblVariable2.TabIndex = 51
        Me.lblVariable2.Text = "Variable"
        '
        'AdvIdVariable2
        '
        Me.AdvIdVariable2.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdVariable2.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable2.Location = New System.Drawing.Point(67, 72)
        Me.AdvIdVariable2.Name = "AdvIdVariable2"
        Me.AdvIdVariable2.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable2.Size = New System.Drawing.Size(107, 23)
        Me.AdvIdVariable2.TabIndex = 5
        '
        'lblVariable1
        '
        Me.lblVariable1.Location = New System.Drawing.Point(8, 48)
        Me.lblVariable1.Name = "lblVariable1"
        Me.lblVariable1.Size = New System.Drawing.Size(53, 13)
        Me.lblVariable1.TabIndex = 47
        Me.lblVariable1.Text = "Variable"
        '
        'AdvIdVariable1
        '
        Me.AdvIdVariable1.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdVariable1.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable1.Location = New System.Drawing.Point(67, 48)
        Me.AdvIdVariable1.Name = "AdvIdVariable1"
        Me.AdvIdVariable1.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable1.Size = New System.Drawing.Size(107, 23)
        Me.AdvIdVariable1.TabIndex = 2
        '
        'cbxAnalisis
        '
        cbxAnalisis_DesignTimeLayout.LayoutString = resources.GetString("cbxAnalisis_DesignTimeLayout.LayoutString")
        Me.cbxAnalisis.DesignTimeLayout = cbxAnalisis_DesignTimeLayout
        Me.cbxAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAnalisis.Location = New System.Drawing.Point(67, 24)
        Me.cbxAnalisis.Name = "cbxAnalisis"
        Me.cbxAnalisis.SelectedIndex = -1
        Me.cbxAnalisis.SelectedItem = Nothing
        Me.cbxAnalisis.Size = New System.Drawing.Size(107, 21)
        Me.cbxAnalisis.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 27)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Análisis"
        '
        'advIDFinca
        '
        Me.advIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFinca.DisplayField = "CFinca"
        Me.advIDFinca.EntityName = "BdgFinca"
        Me.advIDFinca.Location = New System.Drawing.Point(71, 48)
        Me.advIDFinca.Name = "advIDFinca"
        Me.advIDFinca.SecondaryDataFields = "IDFinca"
        Me.advIDFinca.Size = New System.Drawing.Size(96, 23)
        Me.advIDFinca.TabIndex = 15
        '
        'advIDMunicipio
        '
        Me.TryDataBinding(Me.advIDMunicipio, New System.Windows.Forms.Binding("Text", Me, "IDMunicipio", True))
        Me.advIDMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.advIDMunicipio.EntityName = "BdgMunicipio"
        Me.advIDMunicipio.Location = New System.Drawing.Point(71, 24)
        Me.advIDMunicipio.Name = "advIDMunicipio"
        Me.advIDMunicipio.SecondaryDataFields = "IDMunicipio"
        Me.advIDMunicipio.Size = New System.Drawing.Size(96, 23)
        Me.advIDMunicipio.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(391, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "Fecha Hasta"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(391, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Fecha Desde"
        '
        'CldFechaH
        '
        Me.CldFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.CldFechaH.Location = New System.Drawing.Point(476, 48)
        Me.CldFechaH.Name = "CldFechaH"
        Me.CldFechaH.Size = New System.Drawing.Size(106, 21)
        Me.CldFechaH.TabIndex = 21
        '
        'CldFechaD
        '
        Me.CldFechaD.DisabledBackColor = System.Drawing.Color.White
        Me.CldFechaD.Location = New System.Drawing.Point(476, 24)
        Me.CldFechaD.Name = "CldFechaD"
        Me.CldFechaD.Size = New System.Drawing.Size(106, 21)
        Me.CldFechaD.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Variedad"
        '
        'AdvIdVariedad
        '
        Me.AdvIdVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdVariedad.EntityName = "BdgVariedad"
        Me.AdvIdVariedad.Location = New System.Drawing.Point(71, 72)
        Me.AdvIdVariedad.Name = "AdvIdVariedad"
        Me.AdvIdVariedad.SecondaryDataFields = "IDVariedad"
        Me.AdvIdVariedad.Size = New System.Drawing.Size(96, 23)
        Me.AdvIdVariedad.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(183, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Análisis"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(183, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Entrada Hasta"
        '
        'AdvNEntradaH
        '
        Me.AdvNEntradaH.DisabledBackColor = System.Drawing.Color.White
        Me.AdvNEntradaH.EntityName = "BdgEntrada"
        Me.AdvNEntradaH.Location = New System.Drawing.Point(279, 48)
        Me.AdvNEntradaH.Name = "AdvNEntradaH"
        Me.AdvNEntradaH.SecondaryDataFields = "NEntrada"
        Me.AdvNEntradaH.Size = New System.Drawing.Size(96, 23)
        Me.AdvNEntradaH.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(183, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Entrada Desde"
        '
        'AdvNEntradaD
        '
        Me.AdvNEntradaD.DisabledBackColor = System.Drawing.Color.White
        Me.AdvNEntradaD.EntityName = "BdgEntrada"
        Me.AdvNEntradaD.Location = New System.Drawing.Point(279, 24)
        Me.AdvNEntradaD.Name = "AdvNEntradaD"
        Me.AdvNEntradaD.SecondaryDataFields = "NEntrada"
        Me.AdvNEntradaD.Size = New System.Drawing.Size(96, 23)
        Me.AdvNEntradaD.TabIndex = 17
        '
        'lblIDMunicipio
        '
        Me.lblIDMunicipio.Location = New System.Drawing.Point(8, 24)
        Me.lblIDMunicipio.Name = "lblIDMunicipio"
        Me.lblIDMunicipio.Size = New System.Drawing.Size(59, 13)
        Me.lblIDMunicipio.TabIndex = 36
        Me.lblIDMunicipio.Text = "Municipio"
        '
        'lblIDFinca
        '
        Me.lblIDFinca.Location = New System.Drawing.Point(8, 48)
        Me.lblIDFinca.Name = "lblIDFinca"
        Me.lblIDFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblIDFinca.TabIndex = 37
        Me.lblIDFinca.Text = "Finca"
        '
        'advIDProveedor
        '
        Me.TryDataBinding(Me.advIDProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedorFra", True))
        Me.advIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProveedor.EntityName = "Proveedor"
        Me.advIDProveedor.Location = New System.Drawing.Point(666, 48)
        Me.advIDProveedor.Name = "advIDProveedor"
        Me.advIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIDProveedor.Size = New System.Drawing.Size(96, 23)
        Me.advIDProveedor.TabIndex = 24
        '
        'lblIDProveedorFra
        '
        Me.lblIDProveedorFra.Location = New System.Drawing.Point(596, 48)
        Me.lblIDProveedorFra.Name = "lblIDProveedorFra"
        Me.lblIDProveedorFra.Size = New System.Drawing.Size(66, 13)
        Me.lblIDProveedorFra.TabIndex = 40
        Me.lblIDProveedorFra.Text = "Proveedor"
        '
        'AdvIDCartillista
        '
        Me.TryDataBinding(Me.AdvIDCartillista, New System.Windows.Forms.Binding("Text", Me, "IDProveedorFra", True))
        Me.AdvIDCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCartillista.EntityName = "BdgCartillista"
        Me.AdvIDCartillista.Location = New System.Drawing.Point(666, 24)
        Me.AdvIDCartillista.Name = "AdvIDCartillista"
        Me.AdvIDCartillista.SecondaryDataFields = "IDCartillista"
        Me.AdvIDCartillista.Size = New System.Drawing.Size(96, 23)
        Me.AdvIDCartillista.TabIndex = 23
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(596, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Cartillista"
        '
        'txtCodigoFoxUva
        '
        Me.txtCodigoFoxUva.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodigoFoxUva.Location = New System.Drawing.Point(476, 72)
        Me.txtCodigoFoxUva.Name = "txtCodigoFoxUva"
        Me.txtCodigoFoxUva.Size = New System.Drawing.Size(106, 21)
        Me.txtCodigoFoxUva.TabIndex = 22
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(391, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "Codigo Foss"
        '
        'cbxAnalisis2
        '
        cbxAnalisis2_DesignTimeLayout.LayoutString = resources.GetString("cbxAnalisis2_DesignTimeLayout.LayoutString")
        Me.cbxAnalisis2.DesignTimeLayout = cbxAnalisis2_DesignTimeLayout
        Me.cbxAnalisis2.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAnalisis2.Location = New System.Drawing.Point(279, 72)
        Me.cbxAnalisis2.Name = "cbxAnalisis2"
        Me.cbxAnalisis2.SelectedIndex = -1
        Me.cbxAnalisis2.SelectedItem = Nothing
        Me.cbxAnalisis2.Size = New System.Drawing.Size(96, 21)
        Me.cbxAnalisis2.TabIndex = 19
        '
        'advIDTipoRecogida
        '
        Me.advIDTipoRecogida.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipoRecogida.EntityName = "BdgTipoRecogida"
        Me.advIDTipoRecogida.Location = New System.Drawing.Point(666, 77)
        Me.advIDTipoRecogida.Name = "advIDTipoRecogida"
        Me.advIDTipoRecogida.SecondaryDataFields = "IDTipoRecogida"
        Me.advIDTipoRecogida.Size = New System.Drawing.Size(95, 23)
        Me.advIDTipoRecogida.TabIndex = 48
        '
        'lblTipoRecogida
        '
        Me.lblTipoRecogida.Location = New System.Drawing.Point(595, 76)
        Me.lblTipoRecogida.Name = "lblTipoRecogida"
        Me.lblTipoRecogida.Size = New System.Drawing.Size(84, 13)
        Me.lblTipoRecogida.TabIndex = 47
        Me.lblTipoRecogida.Text = "Tipo recogida"
        '
        'txtTalon
        '
        Me.txtTalon.DisabledBackColor = System.Drawing.Color.White
        Me.txtTalon.Location = New System.Drawing.Point(71, 98)
        Me.txtTalon.Name = "txtTalon"
        Me.txtTalon.Size = New System.Drawing.Size(96, 21)
        Me.txtTalon.TabIndex = 50
        '
        'lblTalon
        '
        Me.lblTalon.Location = New System.Drawing.Point(8, 98)
        Me.lblTalon.Name = "lblTalon"
        Me.lblTalon.Size = New System.Drawing.Size(37, 13)
        Me.lblTalon.TabIndex = 49
        Me.lblTalon.Text = "Talón"
        '
        'PnlTotalesCartillista
        '
        Me.PnlTotalesCartillista.Controls.Add(Me.fwiDeclaradoTinta)
        Me.PnlTotalesCartillista.Controls.Add(Me.lblfwiDeclaradoTinta)
        Me.PnlTotalesCartillista.Controls.Add(Me.fwiDeclaradoBlanca)
        Me.PnlTotalesCartillista.Controls.Add(Me.lblfwiDeclaradoBlanca)
        Me.PnlTotalesCartillista.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlTotalesCartillista.Location = New System.Drawing.Point(0, 225)
        Me.PnlTotalesCartillista.Name = "PnlTotalesCartillista"
        Me.PnlTotalesCartillista.Size = New System.Drawing.Size(768, 34)
        Me.PnlTotalesCartillista.TabIndex = 3
        Me.PnlTotalesCartillista.Visible = False
        '
        'fwiDeclaradoTinta
        '
        Me.fwiDeclaradoTinta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDeclaradoTinta.Enabled = False
        Me.fwiDeclaradoTinta.Location = New System.Drawing.Point(394, 8)
        Me.fwiDeclaradoTinta.Name = "fwiDeclaradoTinta"
        Me.fwiDeclaradoTinta.Size = New System.Drawing.Size(118, 21)
        Me.fwiDeclaradoTinta.TabIndex = 16
        '
        'lblfwiDeclaradoTinta
        '
        Me.lblfwiDeclaradoTinta.Location = New System.Drawing.Point(278, 12)
        Me.lblfwiDeclaradoTinta.Name = "lblfwiDeclaradoTinta"
        Me.lblfwiDeclaradoTinta.Size = New System.Drawing.Size(97, 13)
        Me.lblfwiDeclaradoTinta.TabIndex = 26
        Me.lblfwiDeclaradoTinta.Text = "Declarado Tinta"
        '
        'fwiDeclaradoBlanca
        '
        Me.fwiDeclaradoBlanca.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDeclaradoBlanca.Enabled = False
        Me.fwiDeclaradoBlanca.Location = New System.Drawing.Point(648, 8)
        Me.fwiDeclaradoBlanca.Name = "fwiDeclaradoBlanca"
        Me.fwiDeclaradoBlanca.Size = New System.Drawing.Size(109, 21)
        Me.fwiDeclaradoBlanca.TabIndex = 15
        '
        'lblfwiDeclaradoBlanca
        '
        Me.lblfwiDeclaradoBlanca.Location = New System.Drawing.Point(529, 12)
        Me.lblfwiDeclaradoBlanca.Name = "lblfwiDeclaradoBlanca"
        Me.lblfwiDeclaradoBlanca.Size = New System.Drawing.Size(107, 13)
        Me.lblfwiDeclaradoBlanca.TabIndex = 27
        Me.lblfwiDeclaradoBlanca.Text = "Declarado Blanca"
        '
        'BdgCIAnalisiEntradaUvaDetallada
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(776, 469)
        Me.EntityName = "BdgEntrada"
        Me.Name = "BdgCIAnalisiEntradaUvaDetallada"
        Me.Text = "BdgCIAnalisiEntradaUvaDetallada"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FraCriteriosVariable.ResumeLayout(False)
        Me.FraCriteriosVariable.PerformLayout()
        CType(Me.CmbDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxAnalisis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxAnalisis2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTotalesCartillista.ResumeLayout(False)
        Me.PnlTotalesCartillista.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label10 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDMunicipio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CldFechaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents CldFechaD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvNEntradaH As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvNEntradaD As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDMunicipio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDProveedorFra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDCartillista As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariedad As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtCodigoFoxUva As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxAnalisis As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxAnalisis2 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FraCriteriosVariable As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtTotalPonderadaVar4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotalNetoVar4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotalPonderadaVar3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotalNetoVar3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotalPonderadaVar2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotalNetoVar2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblTotalNetoVar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label18 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalPonderadaVar1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotalNetoVar1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalNeto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableHasta4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableHasta3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableHasta2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableHasta1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label14 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label15 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label16 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label17 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtValorVariableDesde4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableDesde3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableDesde2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableDesde1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label13 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblVariable4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable4 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblVariable3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable3 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblVariable2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable2 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblVariable1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDTipoRecogida As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoRecogida As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTalon As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTalon As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbDetalle As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblDetalle As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlTotalesCartillista As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiDeclaradoTinta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiDeclaradoTinta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDeclaradoBlanca As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiDeclaradoBlanca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable1 As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
