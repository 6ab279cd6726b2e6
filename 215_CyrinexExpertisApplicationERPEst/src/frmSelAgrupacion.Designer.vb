<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelAgrupacion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cboAgrupacion2 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboAgrupacion1 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAgrupacion2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAgrupacion1 As Cyrinex.Expertis.Engine.UI.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cboAgrupacion2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboAgrupacion1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cboAgrupacion2 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboAgrupacion1 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAgrupacion2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAgrupacion1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.SuspendLayout()
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(144, 160)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(32, 160)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(81, 25)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        '
        'cboAgrupacion2
        '
        Me.cboAgrupacion2.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboAgrupacion2_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Tipo""><Caption>Agrupación 2</Caption><DataMember>Tipo</DataMember><Key>Tipo</Key><Position>0</Position></Column0></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Tipo</DisplayMember><ValueMember>Tipo</ValueMember></GridEXLayoutData>"
        Me.cboAgrupacion2.DesignTimeLayout = cboAgrupacion2_DesignTimeLayout
        Me.cboAgrupacion2.DisplayMember = "Tipo"
        Me.cboAgrupacion2.Location = New System.Drawing.Point(80, 112)
        Me.cboAgrupacion2.Name = "cboAgrupacion2"
        Me.cboAgrupacion2.SelectedIndex = -1
        Me.cboAgrupacion2.SelectedItem = Nothing
        Me.cboAgrupacion2.Size = New System.Drawing.Size(111, 21)
        Me.cboAgrupacion2.TabIndex = 5
        Me.cboAgrupacion2.Value = Nothing
        Me.cboAgrupacion2.ValueMember = "Tipo"
        '
        'cboAgrupacion1
        '
        Me.cboAgrupacion1.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboAgrupacion1_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Tipo""><Caption>Agrupación 1</Caption><DataMember>Tipo</DataMember><Key>Tipo</Key><Position>0</Position></Column0></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Tipo</DisplayMember><ValueMember>Tipo</ValueMember></GridEXLayoutData>"
        Me.cboAgrupacion1.DesignTimeLayout = cboAgrupacion1_DesignTimeLayout
        Me.cboAgrupacion1.DisplayMember = "Tipo"
        Me.cboAgrupacion1.Location = New System.Drawing.Point(80, 40)
        Me.cboAgrupacion1.Name = "cboAgrupacion1"
        Me.cboAgrupacion1.SelectedIndex = -1
        Me.cboAgrupacion1.SelectedItem = Nothing
        Me.cboAgrupacion1.Size = New System.Drawing.Size(111, 21)
        Me.cboAgrupacion1.TabIndex = 4
        Me.cboAgrupacion1.Value = Nothing
        Me.cboAgrupacion1.ValueMember = "Tipo"
        '
        'lblAgrupacion2
        '
        Me.lblAgrupacion2.Location = New System.Drawing.Point(39, 84)
        Me.lblAgrupacion2.Name = "lblAgrupacion2"
        Me.lblAgrupacion2.Size = New System.Drawing.Size(95, 14)
        Me.lblAgrupacion2.TabIndex = 6
        Me.lblAgrupacion2.Text = "Agrupacion nº2 :"
        '
        'lblAgrupacion1
        '
        Me.lblAgrupacion1.Location = New System.Drawing.Point(40, 19)
        Me.lblAgrupacion1.Name = "lblAgrupacion1"
        Me.lblAgrupacion1.Size = New System.Drawing.Size(95, 16)
        Me.lblAgrupacion1.TabIndex = 7
        Me.lblAgrupacion1.Text = "Agrupación nº1 :"
        '
        'frmSelAgrupacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(242, 197)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.cboAgrupacion2)
        Me.Controls.Add(Me.cboAgrupacion1)
        Me.Controls.Add(Me.lblAgrupacion2)
        Me.Controls.Add(Me.lblAgrupacion1)
        Me.Name = "frmSelAgrupacion"
        Me.Text = "Selección de la Agrupación ..."
        Me.ResumeLayout(False)

    End Sub

End Class
