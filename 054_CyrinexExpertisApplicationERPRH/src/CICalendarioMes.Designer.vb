Option Compare Text
Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CICalendarioMes
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cboAnio As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents advOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Frame3 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label29 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbVTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbVEnero As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbVFebrero As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbVMarzo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbVAbril As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbVMayo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbVJunio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbVJulio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbVAgosto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbVSeptiembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbVOctubre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbVNoviembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbVDiciembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label14 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label16 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label17 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label18 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label19 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label20 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label21 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label22 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label23 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label24 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label25 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label26 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label15 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbTTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbTEnero As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbTFebrero As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbTMarzo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbTAbril As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbTMayo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbTJunio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbTJulio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbTAgosto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbTSeptiembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbTOctubre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbTNoviembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbTDiciembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label10 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label13 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label27 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label28 As Cyrinex.Expertis.Engine.UI.Label
    
    '''<summary>
    '''Método necesario para admitir el Diseñador. No se puede modificar
    '''el contenido del método con el editor de código.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboAnio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CICalendarioMes))
        Me.advOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboAnio = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Frame3 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label29 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbVTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbVEnero = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbVFebrero = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbVMarzo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbVAbril = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbVMayo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbVJunio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbVJulio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbVAgosto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbVSeptiembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbVOctubre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbVNoviembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbVDiciembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label14 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label16 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label17 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label18 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label19 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label20 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label21 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label22 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label23 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label24 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label25 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label26 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label15 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbTTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbTEnero = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbTFebrero = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbTMarzo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbTAbril = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbTMayo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbTJunio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbTJulio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbTAgosto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbTSeptiembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbTOctubre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbTNoviembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbTDiciembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label13 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label27 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label28 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboAnio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        'FilterPanel
        Me.FilterPanel.Controls.Add(Me.ulbDescOperario)
        Me.FilterPanel.Controls.Add(Me.lblOperario)
        Me.FilterPanel.Controls.Add(Me.advOperario)
        Me.FilterPanel.Controls.Add(Me.cboAnio)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 360)
        Me.FilterPanel.Size = New System.Drawing.Size(736, 61)
        'CIMntoGridPanel
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(736, 360)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        'Grid
        Me.Grid.AlternatingColors = True
        Me.Grid.ColumnSetHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "ObraMODControl"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.Grid.Location = New System.Drawing.Point(0, 144)
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(736, 216)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCICalendarioAño"
        'UiCommandManager1
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
        'Toolbar
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        'Menubar
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        'MainPanel
        Me.MainPanel.Size = New System.Drawing.Size(736, 421)
        'ExecuteActions
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        'MainPanelCIMntoContainer
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(736, 421)
        'advOperario
        Me.advOperario.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.ulbDescOperario)})
        Me.advOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advOperario.EntityName = "RHOperario"
        Me.advOperario.Location = New System.Drawing.Point(80, 24)
        Me.advOperario.MaxLength = 25
        Me.advOperario.Name = "advOperario"
        Me.advOperario.PrimaryDataFields = "IdOperario"
        Me.advOperario.SecondaryDataFields = "IdOperario"
        Me.advOperario.Size = New System.Drawing.Size(96, 23)
        Me.advOperario.TabIndex = 0
        'ulbDescOperario
        Me.TryDataBinding(Me.ulbDescOperario, New System.Windows.Forms.Binding("Text", Me.advOperario, "DescOperario", True))
        Me.ulbDescOperario.Location = New System.Drawing.Point(181, 24)
        Me.ulbDescOperario.Name = "ulbDescOperario"
        Me.ulbDescOperario.Size = New System.Drawing.Size(407, 23)
        Me.ulbDescOperario.TabIndex = 101
        'lblOperario
        Me.lblOperario.Location = New System.Drawing.Point(17, 29)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblOperario.TabIndex = 74
        Me.lblOperario.Tag = ""
        Me.lblOperario.Text = "Operario"
        'cboAnio
        Me.cboAnio.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboAnio_DesignTimeLayout.LayoutString = resources.GetString("cboAnio_DesignTimeLayout.LayoutString")
        Me.cboAnio.DesignTimeLayout = cboAnio_DesignTimeLayout
        Me.cboAnio.DisabledBackColor = System.Drawing.Color.White
        Me.cboAnio.DisplayMember = "Año"
        Me.cboAnio.Location = New System.Drawing.Point(631, 26)
        Me.cboAnio.MaxLength = 4
        Me.cboAnio.Name = "cboAnio"
        Me.cboAnio.SelectedIndex = -1
        Me.cboAnio.SelectedItem = Nothing
        Me.cboAnio.Size = New System.Drawing.Size(97, 21)
        Me.cboAnio.TabIndex = 1
        Me.cboAnio.ValueMember = "Año"
        'Label1
        Me.Label1.Location = New System.Drawing.Point(597, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 100
        Me.Label1.Tag = "IdRec=4639"
        Me.Label1.Text = "Año"
        'Panel1
        Me.Panel1.Controls.Add(Me.Frame3)
        Me.Panel1.Controls.Add(Me.Frame2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(736, 144)
        Me.Panel1.TabIndex = 1
        'Frame3
        Me.Frame3.Controls.Add(Me.Label29)
        Me.Frame3.Controls.Add(Me.ntbVTotal)
        Me.Frame3.Controls.Add(Me.ntbVEnero)
        Me.Frame3.Controls.Add(Me.ntbVFebrero)
        Me.Frame3.Controls.Add(Me.ntbVMarzo)
        Me.Frame3.Controls.Add(Me.ntbVAbril)
        Me.Frame3.Controls.Add(Me.ntbVMayo)
        Me.Frame3.Controls.Add(Me.ntbVJunio)
        Me.Frame3.Controls.Add(Me.ntbVJulio)
        Me.Frame3.Controls.Add(Me.ntbVAgosto)
        Me.Frame3.Controls.Add(Me.ntbVSeptiembre)
        Me.Frame3.Controls.Add(Me.ntbVOctubre)
        Me.Frame3.Controls.Add(Me.ntbVNoviembre)
        Me.Frame3.Controls.Add(Me.ntbVDiciembre)
        Me.Frame3.Controls.Add(Me.Label14)
        Me.Frame3.Controls.Add(Me.Label16)
        Me.Frame3.Controls.Add(Me.Label17)
        Me.Frame3.Controls.Add(Me.Label18)
        Me.Frame3.Controls.Add(Me.Label19)
        Me.Frame3.Controls.Add(Me.Label20)
        Me.Frame3.Controls.Add(Me.Label21)
        Me.Frame3.Controls.Add(Me.Label22)
        Me.Frame3.Controls.Add(Me.Label23)
        Me.Frame3.Controls.Add(Me.Label24)
        Me.Frame3.Controls.Add(Me.Label25)
        Me.Frame3.Controls.Add(Me.Label26)
        Me.Frame3.Location = New System.Drawing.Point(371, 0)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(365, 142)
        Me.Frame3.TabIndex = 143
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Horas Vacaciones"
        'Label29
        Me.Label29.Location = New System.Drawing.Point(155, 116)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(90, 13)
        Me.Label29.TabIndex = 190
        Me.Label29.Text = "Total Vacaciones"
        'ntbVTotal
        Me.ntbVTotal.DisabledBackColor = System.Drawing.Color.White
        Me.ntbVTotal.Enabled = False
        Me.ntbVTotal.Location = New System.Drawing.Point(258, 114)
        Me.ntbVTotal.Name = "ntbVTotal"
        Me.ntbVTotal.Size = New System.Drawing.Size(97, 21)
        Me.ntbVTotal.TabIndex = 189
        'ntbVEnero
        Me.ntbVEnero.DisabledBackColor = System.Drawing.Color.White
        Me.ntbVEnero.Enabled = False
        Me.ntbVEnero.Location = New System.Drawing.Point(37, 18)
        Me.ntbVEnero.Name = "ntbVEnero"
        Me.ntbVEnero.Size = New System.Drawing.Size(78, 21)
        Me.ntbVEnero.TabIndex = 165
        'ntbVFebrero
        Me.ntbVFebrero.DisabledBackColor = System.Drawing.Color.White
        Me.ntbVFebrero.Enabled = False
        Me.ntbVFebrero.Location = New System.Drawing.Point(37, 42)
        Me.ntbVFebrero.Name = "ntbVFebrero"
        Me.ntbVFebrero.Size = New System.Drawing.Size(78, 21)
        Me.ntbVFebrero.TabIndex = 166
        'ntbVMarzo
        Me.ntbVMarzo.DisabledBackColor = System.Drawing.Color.White
        Me.ntbVMarzo.Enabled = False
        Me.ntbVMarzo.Location = New System.Drawing.Point(37, 66)
        Me.ntbVMarzo.Name = "ntbVMarzo"
        Me.ntbVMarzo.Size = New System.Drawing.Size(78, 21)
        Me.ntbVMarzo.TabIndex = 167
        'ntbVAbril
        Me.ntbVAbril.DisabledBackColor = System.Drawing.Color.White
        Me.ntbVAbril.Enabled = False
        Me.ntbVAbril.Location = New System.Drawing.Point(37, 90)
        Me.ntbVAbril.Name = "ntbVAbril"
        Me.ntbVAbril.Size = New System.Drawing.Size(78, 21)
        Me.ntbVAbril.TabIndex = 168
        'ntbVMayo
        Me.ntbVMayo.DisabledBackColor = System.Drawing.Color.White
        Me.ntbVMayo.Enabled = False
        Me.ntbVMayo.Location = New System.Drawing.Point(157, 18)
        Me.ntbVMayo.Name = "ntbVMayo"
        Me.ntbVMayo.Size = New System.Drawing.Size(78, 21)
        Me.ntbVMayo.TabIndex = 169
        'ntbVJunio
        Me.ntbVJunio.DisabledBackColor = System.Drawing.Color.White
        Me.ntbVJunio.Enabled = False
        Me.ntbVJunio.Location = New System.Drawing.Point(157, 42)
        Me.ntbVJunio.Name = "ntbVJunio"
        Me.ntbVJunio.Size = New System.Drawing.Size(78, 21)
        Me.ntbVJunio.TabIndex = 170
        'ntbVJulio
        Me.ntbVJulio.DisabledBackColor = System.Drawing.Color.White
        Me.ntbVJulio.Enabled = False
        Me.ntbVJulio.Location = New System.Drawing.Point(157, 66)
        Me.ntbVJulio.Name = "ntbVJulio"
        Me.ntbVJulio.Size = New System.Drawing.Size(78, 21)
        Me.ntbVJulio.TabIndex = 171
        'ntbVAgosto
        Me.ntbVAgosto.DisabledBackColor = System.Drawing.Color.White
        Me.ntbVAgosto.Enabled = False
        Me.ntbVAgosto.Location = New System.Drawing.Point(157, 90)
        Me.ntbVAgosto.Name = "ntbVAgosto"
        Me.ntbVAgosto.Size = New System.Drawing.Size(78, 21)
        Me.ntbVAgosto.TabIndex = 172
        'ntbVSeptiembre
        Me.ntbVSeptiembre.DisabledBackColor = System.Drawing.Color.White
        Me.ntbVSeptiembre.Enabled = False
        Me.ntbVSeptiembre.Location = New System.Drawing.Point(277, 18)
        Me.ntbVSeptiembre.Name = "ntbVSeptiembre"
        Me.ntbVSeptiembre.Size = New System.Drawing.Size(78, 21)
        Me.ntbVSeptiembre.TabIndex = 173
        'ntbVOctubre
        Me.ntbVOctubre.DisabledBackColor = System.Drawing.Color.White
        Me.ntbVOctubre.Enabled = False
        Me.ntbVOctubre.Location = New System.Drawing.Point(277, 42)
        Me.ntbVOctubre.Name = "ntbVOctubre"
        Me.ntbVOctubre.Size = New System.Drawing.Size(78, 21)
        Me.ntbVOctubre.TabIndex = 174
        'ntbVNoviembre
        Me.ntbVNoviembre.DisabledBackColor = System.Drawing.Color.White
        Me.ntbVNoviembre.Enabled = False
        Me.ntbVNoviembre.Location = New System.Drawing.Point(277, 66)
        Me.ntbVNoviembre.Name = "ntbVNoviembre"
        Me.ntbVNoviembre.Size = New System.Drawing.Size(78, 21)
        Me.ntbVNoviembre.TabIndex = 175
        'ntbVDiciembre
        Me.ntbVDiciembre.DisabledBackColor = System.Drawing.Color.White
        Me.ntbVDiciembre.Enabled = False
        Me.ntbVDiciembre.Location = New System.Drawing.Point(277, 90)
        Me.ntbVDiciembre.Name = "ntbVDiciembre"
        Me.ntbVDiciembre.Size = New System.Drawing.Size(78, 21)
        Me.ntbVDiciembre.TabIndex = 176
        'Label14
        Me.Label14.Location = New System.Drawing.Point(249, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 13)
        Me.Label14.TabIndex = 177
        Me.Label14.Tag = ""
        Me.Label14.Text = "Dic"
        'Label16
        Me.Label16.Location = New System.Drawing.Point(249, 66)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 13)
        Me.Label16.TabIndex = 178
        Me.Label16.Tag = ""
        Me.Label16.Text = "Nov"
        'Label17
        Me.Label17.Location = New System.Drawing.Point(249, 42)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 13)
        Me.Label17.TabIndex = 179
        Me.Label17.Tag = ""
        Me.Label17.Text = "Oct"
        'Label18
        Me.Label18.Location = New System.Drawing.Point(249, 18)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(26, 13)
        Me.Label18.TabIndex = 180
        Me.Label18.Tag = ""
        Me.Label18.Text = "Sep"
        'Label19
        Me.Label19.Location = New System.Drawing.Point(125, 90)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 13)
        Me.Label19.TabIndex = 181
        Me.Label19.Tag = ""
        Me.Label19.Text = "Ag"
        'Label20
        Me.Label20.Location = New System.Drawing.Point(125, 42)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 13)
        Me.Label20.TabIndex = 182
        Me.Label20.Tag = ""
        Me.Label20.Text = "Jun"
        'Label21
        Me.Label21.Location = New System.Drawing.Point(125, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(27, 13)
        Me.Label21.TabIndex = 183
        Me.Label21.Tag = ""
        Me.Label21.Text = "May"
        'Label22
        Me.Label22.Location = New System.Drawing.Point(11, 90)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(23, 13)
        Me.Label22.TabIndex = 184
        Me.Label22.Tag = ""
        Me.Label22.Text = "Abr"
        'Label23
        Me.Label23.Location = New System.Drawing.Point(11, 66)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(25, 13)
        Me.Label23.TabIndex = 185
        Me.Label23.Tag = ""
        Me.Label23.Text = "Mar"
        'Label24
        Me.Label24.Location = New System.Drawing.Point(11, 42)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(25, 13)
        Me.Label24.TabIndex = 186
        Me.Label24.Tag = ""
        Me.Label24.Text = "Feb"
        'Label25
        Me.Label25.Location = New System.Drawing.Point(11, 18)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(20, 13)
        Me.Label25.TabIndex = 187
        Me.Label25.Tag = ""
        Me.Label25.Text = "En"
        'Label26
        Me.Label26.Location = New System.Drawing.Point(125, 66)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(20, 13)
        Me.Label26.TabIndex = 188
        Me.Label26.Tag = ""
        Me.Label26.Text = "Jul"
        'Frame2
        Me.Frame2.Controls.Add(Me.Label15)
        Me.Frame2.Controls.Add(Me.ntbTTotal)
        Me.Frame2.Controls.Add(Me.ntbTEnero)
        Me.Frame2.Controls.Add(Me.ntbTFebrero)
        Me.Frame2.Controls.Add(Me.ntbTMarzo)
        Me.Frame2.Controls.Add(Me.ntbTAbril)
        Me.Frame2.Controls.Add(Me.ntbTMayo)
        Me.Frame2.Controls.Add(Me.ntbTJunio)
        Me.Frame2.Controls.Add(Me.ntbTJulio)
        Me.Frame2.Controls.Add(Me.ntbTAgosto)
        Me.Frame2.Controls.Add(Me.ntbTSeptiembre)
        Me.Frame2.Controls.Add(Me.ntbTOctubre)
        Me.Frame2.Controls.Add(Me.ntbTNoviembre)
        Me.Frame2.Controls.Add(Me.ntbTDiciembre)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.Label27)
        Me.Frame2.Controls.Add(Me.Label28)
        Me.Frame2.Location = New System.Drawing.Point(6, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(362, 142)
        Me.Frame2.TabIndex = 142
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Horas Trabajadas"
        'Label15
        Me.Label15.Location = New System.Drawing.Point(155, 116)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(87, 13)
        Me.Label15.TabIndex = 188
        Me.Label15.Text = "Total Trabajadas"
        'ntbTTotal
        Me.ntbTTotal.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTTotal.Enabled = False
        Me.ntbTTotal.Location = New System.Drawing.Point(258, 114)
        Me.ntbTTotal.Name = "ntbTTotal"
        Me.ntbTTotal.Size = New System.Drawing.Size(97, 21)
        Me.ntbTTotal.TabIndex = 187
        'ntbTEnero
        Me.ntbTEnero.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTEnero.Enabled = False
        Me.ntbTEnero.Location = New System.Drawing.Point(37, 18)
        Me.ntbTEnero.Name = "ntbTEnero"
        Me.ntbTEnero.Size = New System.Drawing.Size(78, 21)
        Me.ntbTEnero.TabIndex = 163
        'ntbTFebrero
        Me.ntbTFebrero.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTFebrero.Enabled = False
        Me.ntbTFebrero.Location = New System.Drawing.Point(37, 42)
        Me.ntbTFebrero.Name = "ntbTFebrero"
        Me.ntbTFebrero.Size = New System.Drawing.Size(78, 21)
        Me.ntbTFebrero.TabIndex = 164
        'ntbTMarzo
        Me.ntbTMarzo.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTMarzo.Enabled = False
        Me.ntbTMarzo.Location = New System.Drawing.Point(37, 66)
        Me.ntbTMarzo.Name = "ntbTMarzo"
        Me.ntbTMarzo.Size = New System.Drawing.Size(78, 21)
        Me.ntbTMarzo.TabIndex = 165
        'ntbTAbril
        Me.ntbTAbril.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTAbril.Enabled = False
        Me.ntbTAbril.Location = New System.Drawing.Point(37, 90)
        Me.ntbTAbril.Name = "ntbTAbril"
        Me.ntbTAbril.Size = New System.Drawing.Size(78, 21)
        Me.ntbTAbril.TabIndex = 166
        'ntbTMayo
        Me.ntbTMayo.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTMayo.Enabled = False
        Me.ntbTMayo.Location = New System.Drawing.Point(157, 18)
        Me.ntbTMayo.Name = "ntbTMayo"
        Me.ntbTMayo.Size = New System.Drawing.Size(78, 21)
        Me.ntbTMayo.TabIndex = 167
        'ntbTJunio
        Me.ntbTJunio.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTJunio.Enabled = False
        Me.ntbTJunio.Location = New System.Drawing.Point(157, 42)
        Me.ntbTJunio.Name = "ntbTJunio"
        Me.ntbTJunio.Size = New System.Drawing.Size(78, 21)
        Me.ntbTJunio.TabIndex = 168
        'ntbTJulio
        Me.ntbTJulio.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTJulio.Enabled = False
        Me.ntbTJulio.Location = New System.Drawing.Point(157, 66)
        Me.ntbTJulio.Name = "ntbTJulio"
        Me.ntbTJulio.Size = New System.Drawing.Size(78, 21)
        Me.ntbTJulio.TabIndex = 169
        'ntbTAgosto
        Me.ntbTAgosto.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTAgosto.Enabled = False
        Me.ntbTAgosto.Location = New System.Drawing.Point(157, 90)
        Me.ntbTAgosto.Name = "ntbTAgosto"
        Me.ntbTAgosto.Size = New System.Drawing.Size(78, 21)
        Me.ntbTAgosto.TabIndex = 170
        'ntbTSeptiembre
        Me.ntbTSeptiembre.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTSeptiembre.Enabled = False
        Me.ntbTSeptiembre.Location = New System.Drawing.Point(277, 18)
        Me.ntbTSeptiembre.Name = "ntbTSeptiembre"
        Me.ntbTSeptiembre.Size = New System.Drawing.Size(78, 21)
        Me.ntbTSeptiembre.TabIndex = 171
        'ntbTOctubre
        Me.ntbTOctubre.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTOctubre.Enabled = False
        Me.ntbTOctubre.Location = New System.Drawing.Point(277, 42)
        Me.ntbTOctubre.Name = "ntbTOctubre"
        Me.ntbTOctubre.Size = New System.Drawing.Size(78, 21)
        Me.ntbTOctubre.TabIndex = 172
        'ntbTNoviembre
        Me.ntbTNoviembre.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTNoviembre.Enabled = False
        Me.ntbTNoviembre.Location = New System.Drawing.Point(277, 66)
        Me.ntbTNoviembre.Name = "ntbTNoviembre"
        Me.ntbTNoviembre.Size = New System.Drawing.Size(78, 21)
        Me.ntbTNoviembre.TabIndex = 173
        'ntbTDiciembre
        Me.ntbTDiciembre.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTDiciembre.Enabled = False
        Me.ntbTDiciembre.Location = New System.Drawing.Point(277, 90)
        Me.ntbTDiciembre.Name = "ntbTDiciembre"
        Me.ntbTDiciembre.Size = New System.Drawing.Size(78, 21)
        Me.ntbTDiciembre.TabIndex = 174
        'Label3
        Me.Label3.Location = New System.Drawing.Point(249, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 13)
        Me.Label3.TabIndex = 175
        Me.Label3.Tag = ""
        Me.Label3.Text = "Dic"
        'Label4
        Me.Label4.Location = New System.Drawing.Point(249, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 176
        Me.Label4.Tag = ""
        Me.Label4.Text = "Nov"
        'Label5
        Me.Label5.Location = New System.Drawing.Point(249, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 177
        Me.Label5.Tag = ""
        Me.Label5.Text = "Oct"
        'Label6
        Me.Label6.Location = New System.Drawing.Point(249, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 178
        Me.Label6.Tag = ""
        Me.Label6.Text = "Sep"
        'Label7
        Me.Label7.Location = New System.Drawing.Point(125, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 13)
        Me.Label7.TabIndex = 179
        Me.Label7.Tag = ""
        Me.Label7.Text = "Ag"
        'Label9
        Me.Label9.Location = New System.Drawing.Point(125, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.TabIndex = 180
        Me.Label9.Tag = ""
        Me.Label9.Text = "Jun"
        'Label10
        Me.Label10.Location = New System.Drawing.Point(125, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 181
        Me.Label10.Tag = ""
        Me.Label10.Text = "May"
        'Label11
        Me.Label11.Location = New System.Drawing.Point(11, 90)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 13)
        Me.Label11.TabIndex = 182
        Me.Label11.Tag = ""
        Me.Label11.Text = "Abr"
        'Label12
        Me.Label12.Location = New System.Drawing.Point(11, 66)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 13)
        Me.Label12.TabIndex = 183
        Me.Label12.Tag = ""
        Me.Label12.Text = "Mar"
        'Label13
        Me.Label13.Location = New System.Drawing.Point(11, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 13)
        Me.Label13.TabIndex = 184
        Me.Label13.Tag = ""
        Me.Label13.Text = "Feb"
        'Label27
        Me.Label27.Location = New System.Drawing.Point(11, 18)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(20, 13)
        Me.Label27.TabIndex = 185
        Me.Label27.Tag = ""
        Me.Label27.Text = "En"
        'Label28
        Me.Label28.Location = New System.Drawing.Point(125, 66)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(20, 13)
        Me.Label28.TabIndex = 186
        Me.Label28.Tag = ""
        Me.Label28.Text = "Jul"
        'CICalendarioMes
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(744, 509)
        Me.EntityName = "ObraMODControl"
        Me.KeyField = ""
        Me.Name = "CICalendarioMes"
        Me.ViewName = "vCICalendarioAño"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboAnio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
