<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportarCalendario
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents FraOptions As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents AdvCopiaDesdeCalendario As Cyrinex.Expertis.Engine.UI.AdvSearch
	Friend WithEvents optCopiaOtroCalendario As Cyrinex.Expertis.Engine.UI.RadioButton
	Friend WithEvents optCalendarioOficial As Cyrinex.Expertis.Engine.UI.RadioButton
	Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
	Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
	Protected WithEvents cbxAño As Cyrinex.Expertis.Engine.UI.ComboBox
	Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
		Me.FraOptions = New Cyrinex.Expertis.Engine.UI.Frame
		Me.AdvCopiaDesdeCalendario = New Cyrinex.Expertis.Engine.UI.AdvSearch
		Me.optCopiaOtroCalendario = New Cyrinex.Expertis.Engine.UI.RadioButton
		Me.optCalendarioOficial = New Cyrinex.Expertis.Engine.UI.RadioButton
		Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
		Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
		Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
		Me.cbxAño = New Cyrinex.Expertis.Engine.UI.ComboBox
		Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
		Me.FraOptions.SuspendLayout()
		Me.pnlBottom.suspendlayout()
		Me.SuspendLayout()
		'
		'FraOptions
		'
		Me.FraOptions.Controls.Add(Me.cbxAño)
		Me.FraOptions.Controls.Add(Me.lblAño)
		Me.FraOptions.Controls.Add(Me.AdvCopiaDesdeCalendario)
		Me.FraOptions.Controls.Add(Me.optCopiaOtroCalendario)
		Me.FraOptions.Controls.Add(Me.optCalendarioOficial)
		Me.FraOptions.Dock = System.Windows.Forms.DockStyle.Fill
		Me.FraOptions.Location = New System.Drawing.Point(3, 0)
		Me.FraOptions.Name = "FraOptions"
		Me.FraOptions.Size = New System.Drawing.Size(362, 102)
		Me.FraOptions.TabIndex = 0
		Me.FraOptions.TabStop = False
		Me.FraOptions.Text = "Opciones de la importación"
		'
		'AdvCopiaDesdeCalendario
		'
		Me.AdvCopiaDesdeCalendario.Enabled = False
		Me.AdvCopiaDesdeCalendario.EntityName = "CalendarioReferencia"
		Me.AdvCopiaDesdeCalendario.Location = New System.Drawing.Point(224, 75)
		Me.AdvCopiaDesdeCalendario.Name = "AdvCopiaDesdeCalendario"
		Me.AdvCopiaDesdeCalendario.SecondaryDataFields = "IDCalendario"
		Me.AdvCopiaDesdeCalendario.Size = New System.Drawing.Size(121, 23)
		Me.AdvCopiaDesdeCalendario.TabIndex = 4
		'
		'optCopiaOtroCalendario
		'
		Me.optCopiaOtroCalendario.Location = New System.Drawing.Point(32, 75)
		Me.optCopiaOtroCalendario.Name = "optCopiaOtroCalendario"
		Me.optCopiaOtroCalendario.Size = New System.Drawing.Size(176, 23)
		Me.optCopiaOtroCalendario.TabIndex = 3
		Me.optCopiaOtroCalendario.Text = "Copiar de otro calendario"
		'
		'optCalendarioOficial
		'
		Me.optCalendarioOficial.Checked = True
		Me.optCalendarioOficial.Location = New System.Drawing.Point(32, 51)
		Me.optCalendarioOficial.Name = "optCalendarioOficial"
		Me.optCalendarioOficial.Size = New System.Drawing.Size(176, 23)
		Me.optCalendarioOficial.TabIndex = 2
		Me.optCalendarioOficial.TabStop = True
		Me.optCalendarioOficial.Text = "Copiar calendario oficial"
		'
		'pnlBottom
		'
		Me.pnlBottom.Controls.Add(Me.cmbCancelar)
		Me.pnlBottom.Controls.Add(Me.CmbAceptar)
		Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.pnlBottom.Location = New System.Drawing.Point(3, 102)
		Me.pnlBottom.Name = "pnlBottom"
		Me.pnlBottom.Size = New System.Drawing.Size(362, 40)
		Me.pnlBottom.TabIndex = 5
		'
		'cmbCancelar
		'
		Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmbCancelar.Location = New System.Drawing.Point(193, 7)
		Me.cmbCancelar.Name = "cmbCancelar"
		Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
		Me.cmbCancelar.TabIndex = 13
		Me.cmbCancelar.Text = "Cancelar"
		'
		'CmbAceptar
		'
		Me.CmbAceptar.Location = New System.Drawing.Point(81, 7)
		Me.CmbAceptar.Name = "CmbAceptar"
		Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
		Me.CmbAceptar.TabIndex = 12
		Me.CmbAceptar.Text = "Aceptar"
		'
		'cbxAño
		'
		Me.cbxAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
		GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Año""><Cap" & _
		"tion>Año</Caption><DataMember>Año</DataMember><Key>Año</Key><Position>0</Positio" & _
		"n></Column0></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormat" & _
		"Style><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrors" & _
		"FormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle><" & _
		"/LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle" & _
		"</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedSty" & _
		"le>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInf" & _
		"oFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></Group" & _
		"ByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle<" & _
		"/PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>Heade" & _
		"rFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><Predef" & _
		"inedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFor" & _
		"matStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><Sele" & _
		"ctedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></Selected" & _
		"FormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormat" & _
		"Style</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderSt" & _
		"yle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlS" & _
		"tyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Stand" & _
		"ard</VisualStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoR" & _
		"esize><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupB" & _
		"yBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Año</DisplayM" & _
		"ember><ValueMember>Año</ValueMember></GridEXLayoutData>"
		Me.cbxAño.DesignTimeLayout = GridEXLayout1
		Me.cbxAño.DisplayMember = "Año"
		Me.cbxAño.Location = New System.Drawing.Point(67, 24)
		Me.cbxAño.MaxLength = 4
		Me.cbxAño.Name = "cbxAño"
		Me.cbxAño.SelectedIndex = -1
		Me.cbxAño.SelectedItem = Nothing
		Me.cbxAño.Size = New System.Drawing.Size(97, 21)
		Me.cbxAño.TabIndex = 1
		Me.cbxAño.Value = Nothing
		Me.cbxAño.ValueMember = "Año"
		'
		'lblAño
		'
		Me.lblAño.Location = New System.Drawing.Point(32, 24)
		Me.lblAño.Name = "lblAño"
		Me.lblAño.Size = New System.Drawing.Size(26, 17)
		Me.lblAño.TabIndex = 107
		Me.lblAño.Text = "Año"
		'
		'frmImportarCalendario
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(368, 142)
		Me.Controls.Add(Me.FraOptions)
		Me.Controls.Add(Me.pnlBottom)
		Me.DockPadding.Left = 3
		Me.DockPadding.Right = 3
		Me.Name = "frmImportarCalendario"
		Me.Text = "Importar Calendario"
		Me.FraOptions.ResumeLayout(False)
		Me.pnlBottom.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
