<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParteMensualReclamaciones
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LblMes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbMes As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtAño As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblLocalizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblLocalizacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvLocalizacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FrmCriteriosSeleccion As Cyrinex.Expertis.Engine.UI.Frame

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ParteMensualReclamaciones))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.FrmCriteriosSeleccion = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblMes = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbMes = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblAño = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtAño = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblLocalizacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ULblLocalizacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvLocalizacion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.FrmCriteriosSeleccion, System.Windows.Forms.Control).SuspendLayout()
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Text = ""
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Text = ""
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Text = ""
        Me.ExecuteQuery.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Text = ""
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Text = ""
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Text = ""
        Me.Export.Visible = Janus.Windows.UI.InheritableBoolean.True
        CType(Me.Toolbar, System.Windows.Forms.Control).Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(123, 26)
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        CType(Me.Menubar, System.Windows.Forms.Control).Name = "Menubar"
        Me.MainPanel.Controls.Add(Me.FrmCriteriosSeleccion)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(664, 353)
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        CType(Me.MainPanelCIMntoContainer, System.Windows.Forms.Control).Name = "MainPanelCIMntoContainer"
        CType(Me.MainPanelCIMntoContainer, System.Windows.Forms.Control).Size = New System.Drawing.Size(664, 353)
        CType(Me.FrmCriteriosSeleccion, System.Windows.Forms.Control).Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CType(Me.FrmCriteriosSeleccion, System.Windows.Forms.Control).Controls.Add(Me.LblMes)
        CType(Me.FrmCriteriosSeleccion, System.Windows.Forms.Control).Controls.Add(Me.CmbMes)
        CType(Me.FrmCriteriosSeleccion, System.Windows.Forms.Control).Controls.Add(Me.LblAño)
        CType(Me.FrmCriteriosSeleccion, System.Windows.Forms.Control).Controls.Add(Me.TxtAño)
        CType(Me.FrmCriteriosSeleccion, System.Windows.Forms.Control).Controls.Add(Me.LblLocalizacion)
        CType(Me.FrmCriteriosSeleccion, System.Windows.Forms.Control).Controls.Add(Me.ULblLocalizacion)
        CType(Me.FrmCriteriosSeleccion, System.Windows.Forms.Control).Controls.Add(Me.AdvLocalizacion)
        CType(Me.FrmCriteriosSeleccion, System.Windows.Forms.Control).Location = New System.Drawing.Point(72, 59)
        CType(Me.FrmCriteriosSeleccion, System.Windows.Forms.Control).Name = "FrmCriteriosSeleccion"
        CType(Me.FrmCriteriosSeleccion, System.Windows.Forms.Control).Size = New System.Drawing.Size(520, 234)
        CType(Me.FrmCriteriosSeleccion, System.Windows.Forms.Control).TabIndex = 0
        CType(Me.FrmCriteriosSeleccion, System.Windows.Forms.GroupBox).TabStop = False
        Me.FrmCriteriosSeleccion.Text = "Criterios de Selección"
        CType(Me.LblMes, System.Windows.Forms.Control).Location = New System.Drawing.Point(70, 102)
        CType(Me.LblMes, System.Windows.Forms.Control).Name = "LblMes"
        CType(Me.LblMes, System.Windows.Forms.Control).Size = New System.Drawing.Size(26, 17)
        CType(Me.LblMes, System.Windows.Forms.Control).TabIndex = 13
        Me.LblMes.Text = "Mes"
        CType(Me.LblMes, System.Windows.Forms.Label).TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Ca" & _
            "ption>Descripción</Caption><DataMember>Text</DataMember><Key>Text</Key><Position" & _
            ">0</Position><Width>150</Width></Column0><Column1 ID=""Value""><Caption>Value</C" & _
            "aption><DataMember>Value</DataMember><Key>Value</Key><Position>1</Position><Visi" & _
            "ble>False</Visible></Column1></Columns><GroupCondition ID="""" /></RootTable><Ro" & _
            "wWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyl" & _
            "e></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</" & _
            "PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardC" & _
            "aptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatSty" & _
            "le><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyl" & _
            "e><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</Predefi" & _
            "nedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>Group" & _
            "RowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><Predef" & _
            "inedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowForm" & _
            "atStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowForm" & _
            "atStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFor" & _
            "matStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedSt" & _
            "yle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>Selected" & _
            "InactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkIma" & _
            "ge /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderCo" & _
            "lor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><Visua" & _
            "lStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False" & _
            "</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Hi" & _
            "ghlight</HideSelection><DisplayMember>Text</DisplayMember><ValueMember>Value</Va" & _
            "lueMember></GridEXLayoutData>"
        Me.CmbMes.DesignTimeLayout = GridEXLayout1
        Me.CmbMes.DisplayMember = "Text"
        CType(Me.CmbMes, System.Windows.Forms.Control).Location = New System.Drawing.Point(110, 102)
        CType(Me.CmbMes, System.Windows.Forms.Control).Name = "CmbMes"
        Me.CmbMes.SelectedIndex = -1
        Me.CmbMes.SelectedItem = Nothing
        CType(Me.CmbMes, System.Windows.Forms.Control).Size = New System.Drawing.Size(98, 21)
        CType(Me.CmbMes, System.Windows.Forms.Control).TabIndex = 1
        Me.CmbMes.Value = Nothing
        Me.CmbMes.ValueMember = "Value"
        CType(Me.LblAño, System.Windows.Forms.Control).Location = New System.Drawing.Point(70, 56)
        CType(Me.LblAño, System.Windows.Forms.Control).Name = "LblAño"
        CType(Me.LblAño, System.Windows.Forms.Control).Size = New System.Drawing.Size(26, 17)
        CType(Me.LblAño, System.Windows.Forms.Control).TabIndex = 17
        Me.LblAño.Text = "Año"
        CType(Me.LblAño, System.Windows.Forms.Label).TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.TxtAño, System.Windows.Forms.Control).Location = New System.Drawing.Point(112, 56)
        CType(Me.TxtAño, System.Windows.Forms.Control).Name = "TxtAño"
        CType(Me.TxtAño, System.Windows.Forms.Control).Size = New System.Drawing.Size(98, 21)
        CType(Me.TxtAño, System.Windows.Forms.Control).TabIndex = 0
        CType(Me.LblLocalizacion, System.Windows.Forms.Control).Location = New System.Drawing.Point(24, 148)
        CType(Me.LblLocalizacion, System.Windows.Forms.Control).Name = "LblLocalizacion"
        CType(Me.LblLocalizacion, System.Windows.Forms.Control).Size = New System.Drawing.Size(72, 17)
        CType(Me.LblLocalizacion, System.Windows.Forms.Control).TabIndex = 18
        Me.LblLocalizacion.Text = "Localización"
        CType(Me.LblLocalizacion, System.Windows.Forms.Label).TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.ULblLocalizacion, System.Windows.Forms.Control).Location = New System.Drawing.Point(216, 148)
        CType(Me.ULblLocalizacion, System.Windows.Forms.Control).Name = "ULblLocalizacion"
        CType(Me.ULblLocalizacion, System.Windows.Forms.Control).Size = New System.Drawing.Size(280, 21)
        CType(Me.ULblLocalizacion, System.Windows.Forms.Control).TabIndex = 19
        Me.AdvLocalizacion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescLocalizacion", Me.ULblLocalizacion)})
        Me.AdvLocalizacion.DisplayField = "IDLocalizacion"
        Me.AdvLocalizacion.EntityName = "Localizacion"
        CType(Me.AdvLocalizacion, System.Windows.Forms.Control).Location = New System.Drawing.Point(112, 148)
        CType(Me.AdvLocalizacion, System.Windows.Forms.Control).Name = "AdvLocalizacion"
        Me.AdvLocalizacion.PrimaryDataFields = "IDLocalizacion"
        Me.AdvLocalizacion.SecondaryDataFields = "IDLocalizacion"
        CType(Me.AdvLocalizacion, System.Windows.Forms.Control).Size = New System.Drawing.Size(96, 23)
        CType(Me.AdvLocalizacion, System.Windows.Forms.Control).TabIndex = 2
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(672, 437)
        Me.Name = "ParteMensualReclamaciones"
        Me.Text = "ParteMensualReclamaciones40"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MainPanelCIMntoContainer, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.FrmCriteriosSeleccion, System.Windows.Forms.Control).ResumeLayout(False)

    End Sub
End Class
