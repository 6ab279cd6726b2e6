<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCriterioValoracionLinea
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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
    Friend WithEvents CmbTipo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents GridLineas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ULblDescCriterio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCriterio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtCriterio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlGrid As System.Windows.Forms.Panel
    Friend WithEvents CmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdAceptar As Cyrinex.Expertis.Engine.UI.Button

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.GridLineas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CmbTipo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ULblDescCriterio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCriterio = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCriterio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlGrid = New System.Windows.Forms.Panel
        CType(Me.GridLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCabecera.suspendlayout()
        Me.PnlButtons.suspendlayout()
        Me.PnlGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridLineas
        '
        Me.GridLineas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDemerito", "Demerito", "IDDemerito")})
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDLineaCr" & _
            "iterio""><Caption>IDLineaCriterio</Caption><DataMember>IDLineaCriterio</DataMember" & _
            "><Key>IDLineaCriterio</Key><Position>0</Position><Visible>False</Visible></Column" & _
            "0><Column1 ID=""IDCriterio""><Caption>IDCriterio</Caption><DataMember>IDCriterio</" & _
            "DataMember><Key>IDCriterio</Key><Position>1</Position><Visible>False</Visible></C" & _
            "olumn1><Column2 ID=""Hasta""><Caption>Hasta</Caption><DataMember>Hasta</DataMember" & _
            "><HeaderAlignment>Far</HeaderAlignment><Key>Hasta</Key><Position>2</Position><Tex" & _
            "tAlignment>Far</TextAlignment><Width>96</Width></Column2><Column3 ID=""IDDemerito""><" & _
            "Caption>Puntuación</Caption><DataMember>IDDemerito</DataMember><DefaultGroupInter" & _
            "val>Text</DefaultGroupInterval><Key>IDDemerito</Key><Position>3</Position><Compar" & _
            "eTarget>Text</CompareTarget><Width>106</Width></Column3></Columns><GroupCondition" & _
            " ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridLineas.DesignTimeLayout = GridEXLayout1
        Me.GridLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLineas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Flat
        Me.GridLineas.EntityName = "CriterioValoracionLinea"
        Me.GridLineas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLineas.Location = New System.Drawing.Point(0, 0)
        Me.GridLineas.Name = "GridLineas"
        Me.GridLineas.PrimaryDataFields = Nothing
        Me.GridLineas.SecondaryDataFields = Nothing
        Me.GridLineas.Size = New System.Drawing.Size(314, 151)
        Me.GridLineas.TabIndex = 1
        Me.GridLineas.ViewName = "tbMaestroCriterioValoracionLinea"
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.CmbTipo)
        Me.PnlCabecera.Controls.Add(Me.ULblDescCriterio)
        Me.PnlCabecera.Controls.Add(Me.LblTipo)
        Me.PnlCabecera.Controls.Add(Me.LblCriterio)
        Me.PnlCabecera.Controls.Add(Me.TxtCriterio)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(314, 64)
        Me.PnlCabecera.TabIndex = 10
        '
        'CmbTipo
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Ca" & _
            "ption>Descripcion</Caption><DataMember>Text</DataMember><Key>Text</Key><Position" & _
            ">0</Position><Width>150</Width></Column0><Column1 ID=""Value""><Caption>Value</Ca" & _
            "ption><DataMember>Value</DataMember><Key>Value</Key><Position>1</Position><Visibl" & _
            "e>False</Visible></Column1></Columns><GroupCondition ID="""" /></RootTable><RowWit" & _
            "hErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></" & _
            "RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</Prede" & _
            "finedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaption" & _
            "FormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle>" & _
            "<PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoForma" & _
            "tStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle" & _
            "></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Pre" & _
            "definedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewR" & _
            "owFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><Predefine" & _
            "dStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Pre" & _
            "definedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><Selected" & _
            "InactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle" & _
            "></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><" & _
            "FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Fl" & _
            "at</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit" & _
            ">False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>Fa" & _
            "lse</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Tex" & _
            "t</DisplayMember><ValueMember>Value</ValueMember></GridEXLayoutData>"
        Me.CmbTipo.DesignTimeLayout = GridEXLayout2
        Me.CmbTipo.DisplayMember = "Text"
        Me.CmbTipo.Enabled = False
        Me.CmbTipo.Location = New System.Drawing.Point(64, 33)
        Me.CmbTipo.Name = "CmbTipo"
        Me.CmbTipo.SelectedIndex = -1
        Me.CmbTipo.SelectedItem = Nothing
        Me.CmbTipo.Size = New System.Drawing.Size(132, 21)
        Me.CmbTipo.TabIndex = 14
        Me.CmbTipo.Value = Nothing
        Me.CmbTipo.ValueMember = "Value"
        '
        'ULblDescCriterio
        '
        Me.ULblDescCriterio.Location = New System.Drawing.Point(120, 8)
        Me.ULblDescCriterio.Name = "ULblDescCriterio"
        Me.ULblDescCriterio.Size = New System.Drawing.Size(184, 21)
        Me.ULblDescCriterio.TabIndex = 13
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(8, 33)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(28, 17)
        Me.LblTipo.TabIndex = 11
        Me.LblTipo.Text = "Tipo"
        Me.LblTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCriterio
        '
        Me.LblCriterio.Location = New System.Drawing.Point(8, 8)
        Me.LblCriterio.Name = "LblCriterio"
        Me.LblCriterio.Size = New System.Drawing.Size(46, 17)
        Me.LblCriterio.TabIndex = 12
        Me.LblCriterio.Text = "Criterio"
        Me.LblCriterio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCriterio
        '
        Me.TxtCriterio.Enabled = False
        Me.TxtCriterio.Location = New System.Drawing.Point(64, 8)
        Me.TxtCriterio.Name = "TxtCriterio"
        Me.TxtCriterio.Size = New System.Drawing.Size(50, 21)
        Me.TxtCriterio.TabIndex = 10
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.CmdCancelar)
        Me.PnlButtons.Controls.Add(Me.CmdAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 215)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(314, 48)
        Me.PnlButtons.TabIndex = 12
        '
        'CmdCancelar
        '
        Me.CmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdCancelar.Location = New System.Drawing.Point(162, 8)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(102, 33)
        Me.CmdCancelar.TabIndex = 13
        Me.CmdCancelar.Text = "Cancelar"
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(50, 8)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(102, 33)
        Me.CmdAceptar.TabIndex = 12
        Me.CmdAceptar.Text = "Aceptar"
        '
        'PnlGrid
        '
        Me.PnlGrid.Controls.Add(Me.GridLineas)
        Me.PnlGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlGrid.Location = New System.Drawing.Point(0, 64)
        Me.PnlGrid.Name = "PnlGrid"
        Me.PnlGrid.Size = New System.Drawing.Size(314, 151)
        Me.PnlGrid.TabIndex = 13
        '
        'frmCriterioValoracionLinea
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(314, 263)
        Me.Controls.Add(Me.PnlGrid)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.PnlCabecera)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCriterioValoracionLinea"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Desglose de criterios"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        CType(Me.GridLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlButtons.ResumeLayout(False)
        Me.PnlGrid.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
