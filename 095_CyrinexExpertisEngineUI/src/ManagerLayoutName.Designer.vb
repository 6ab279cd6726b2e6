Partial Class ManagerLayoutName
  Inherits System.Windows.Forms.Form

  'Requerido por el Diseñador de Windows Forms
  Private components As System.ComponentModel.IContainer

  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
  'Puede modificarse utilizando el Diseñador de Windows Forms. 
  'No lo modifique con el editor de código.
  Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
  Public WithEvents mccLayout As Janus.Windows.GridEX.EditControls.MultiColumnCombo
  Friend WithEvents bttCancel As Button
  Friend WithEvents bttOk As Button
  Friend WithEvents Label1 As System.Windows.Forms.Label
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
    Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
    Me.mccLayout = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
    Me.bttCancel = New Button()
    Me.bttOk = New Button()
    Me.Label1 = New System.Windows.Forms.Label()
    CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.UiGroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'UiGroupBox1
    '
    Me.UiGroupBox1.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel
    Me.UiGroupBox1.Controls.Add(Me.mccLayout)
    Me.UiGroupBox1.Controls.Add(Me.bttCancel)
    Me.UiGroupBox1.Controls.Add(Me.bttOk)
    Me.UiGroupBox1.Controls.Add(Me.Label1)
    Me.UiGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.UiGroupBox1.Location = New System.Drawing.Point(0, 0)
    Me.UiGroupBox1.Name = "UiGroupBox1"
    Me.UiGroupBox1.Size = New System.Drawing.Size(400, 134)
    Me.UiGroupBox1.TabIndex = 4
    Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
    '
    'mccLayout
    '
    Me.mccLayout.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.mccLayout.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.mccLayout.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Button
    GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDLayout""" & _
        "><Caption>IDLayout</Caption><DataMember>IDLayout</DataMember><Key>IDLayout</Key>" & _
        "<Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""Traduccio" & _
        "n""><Caption>Traduccion</Caption><DataMember>Traduccion</DataMember><Key>Traducc" & _
        "ion</Key><Position>1</Position></Column1></Columns><GroupCondition ID="""" /></Ro" & _
        "otTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</Pre" & _
        "definedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFo" & _
        "rmatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><Predefined" & _
        "Style>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByB" & _
        "oxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByB" & _
        "oxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatSt" & _
        "yle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><Predefine" & _
        "dStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatS" & _
        "tyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><Pr" & _
        "eviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></Pr" & _
        "eviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedS" & _
        "tyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</" & _
        "PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedSt" & _
        "yle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><W" & _
        "atermarkImage /><VisualStyle>Office2003</VisualStyle><AllowEdit>False</AllowEdit>" & _
        "<ColumnAutoResize>True</ColumnAutoResize><ColumnHeaders>False</ColumnHeaders><Ex" & _
        "pandableGroups>False</ExpandableGroups><GridLines>None</GridLines><GroupByBoxVis" & _
        "ible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMe" & _
        "mber>CompanyName</DisplayMember><ValueMember>SupplierID</ValueMember></GridEXLay" & _
        "outData>"
    Me.mccLayout.DesignTimeLayout = GridEXLayout1
    Me.mccLayout.DisplayMember = "CompanyName"
    Me.mccLayout.Location = New System.Drawing.Point(26, 48)
    Me.mccLayout.Name = "mccLayout"
    Me.mccLayout.SelectedIndex = -1
    Me.mccLayout.SelectedItem = Nothing
    Me.mccLayout.Size = New System.Drawing.Size(344, 20)
    Me.mccLayout.TabIndex = 4
    Me.mccLayout.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.mccLayout.Value = Nothing
    Me.mccLayout.ValueMember = "SupplierID"
    Me.mccLayout.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'bttCancel
    '
    Me.bttCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.bttCancel.Location = New System.Drawing.Point(222, 85)
    Me.bttCancel.Name = "bttCancel"
    Me.bttCancel.Size = New System.Drawing.Size(112, 32)
    Me.bttCancel.TabIndex = 6
    Me.bttCancel.Text = "Cancelar"
    Me.bttCancel.UseThemes = True
    '
    'bttOk
    '
    Me.bttOk.Location = New System.Drawing.Point(70, 85)
    Me.bttOk.Name = "bttOk"
    Me.bttOk.Size = New System.Drawing.Size(112, 32)
    Me.bttOk.TabIndex = 5
    Me.bttOk.Text = "Aceptar"
    Me.bttOk.UseThemes = True
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.Maroon
    Me.Label1.Location = New System.Drawing.Point(23, 20)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(384, 56)
    Me.Label1.TabIndex = 7
    Me.Label1.Text = "Introduzca una descripción para identificar el diseño."
    '
    'ManagerLayoutName
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(400, 134)
    Me.Controls.Add(Me.UiGroupBox1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Name = "ManagerLayoutName"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Guardar Diseño General"
    CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.UiGroupBox1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
