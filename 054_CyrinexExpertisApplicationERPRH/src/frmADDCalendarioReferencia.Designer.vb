Partial Class frmADDCalendarioReferencia
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblIDCalendario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescCalendario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FraOptions As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents optNocopiar As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optCalendarioOficial As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents AdvCopiaDesdeCalendario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDescripcion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents optCopiaOtroCalendario As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents txtHorasOficiales As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblHorasOficiales As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cbxAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtIDCalendario As Cyrinex.Expertis.Engine.UI.TextBox

#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    'Se puede modificar utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim cbxAñoDesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblIDCalendario = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescCalendario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FraOptions = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvCopiaDesdeCalendario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.optCopiaOtroCalendario = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optCalendarioOficial = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optNocopiar = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.lblDescripcion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtHorasOficiales = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblHorasOficiales = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtIDCalendario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlBottom.suspendlayout()
        Me.FraOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmbCancelar)
        Me.pnlBottom.Controls.Add(Me.CmbAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 196)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(416, 42)
        Me.pnlBottom.TabIndex = 7
        '
        'cmbCancelar
        '
        CType(Me.cmbCancelar, Janus.Windows.EditControls.UIButton).DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(217, 7)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 11
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(105, 7)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 10
        Me.CmbAceptar.Text = "Aceptar"
        '
        'lblIDCalendario
        '
        Me.lblIDCalendario.Location = New System.Drawing.Point(8, 11)
        Me.lblIDCalendario.Name = "lblIDCalendario"
        Me.lblIDCalendario.Size = New System.Drawing.Size(65, 17)
        Me.lblIDCalendario.TabIndex = 6
        Me.lblIDCalendario.Text = "Calendario"
        '
        'txtDescCalendario
        '
        Me.txtDescCalendario.Location = New System.Drawing.Point(84, 35)
        Me.txtDescCalendario.Name = "txtDescCalendario"
        Me.txtDescCalendario.Size = New System.Drawing.Size(324, 21)
        Me.txtDescCalendario.TabIndex = 1
        '
        'FraOptions
        '
        Me.FraOptions.Controls.Add(Me.AdvCopiaDesdeCalendario)
        Me.FraOptions.Controls.Add(Me.optCopiaOtroCalendario)
        Me.FraOptions.Controls.Add(Me.optCalendarioOficial)
        Me.FraOptions.Controls.Add(Me.optNocopiar)
        Me.FraOptions.Location = New System.Drawing.Point(13, 88)
        Me.FraOptions.Name = "FraOptions"
        Me.FraOptions.Size = New System.Drawing.Size(395, 104)
        Me.FraOptions.TabIndex = 4
        Me.FraOptions.TabStop = False
        Me.FraOptions.Text = "Opciones alta calendario"
        '
        'AdvCopiaDesdeCalendario
        '
        Me.AdvCopiaDesdeCalendario.Enabled = False
        Me.AdvCopiaDesdeCalendario.EntityName = "CalendarioReferencia"
        Me.AdvCopiaDesdeCalendario.Location = New System.Drawing.Point(224, 72)
        Me.AdvCopiaDesdeCalendario.Name = "AdvCopiaDesdeCalendario"
        Me.AdvCopiaDesdeCalendario.SecondaryDataFields = "IDCalendario"
        Me.AdvCopiaDesdeCalendario.Size = New System.Drawing.Size(121, 23)
        Me.AdvCopiaDesdeCalendario.TabIndex = 2
        '
        'optCopiaOtroCalendario
        '
        Me.optCopiaOtroCalendario.Location = New System.Drawing.Point(32, 72)
        Me.optCopiaOtroCalendario.Name = "optCopiaOtroCalendario"
        Me.optCopiaOtroCalendario.Size = New System.Drawing.Size(176, 23)
        Me.optCopiaOtroCalendario.TabIndex = 5
        Me.optCopiaOtroCalendario.Text = "Copiar de otro calendario"
        '
        'optCalendarioOficial
        '
        Me.optCalendarioOficial.Location = New System.Drawing.Point(32, 48)
        Me.optCalendarioOficial.Name = "optCalendarioOficial"
        Me.optCalendarioOficial.Size = New System.Drawing.Size(176, 23)
        Me.optCalendarioOficial.TabIndex = 1
        Me.optCalendarioOficial.Text = "Copiar calendario oficial"
        '
        'optNocopiar
        '
        Me.optNocopiar.Checked = True
        Me.optNocopiar.Location = New System.Drawing.Point(32, 24)
        Me.optNocopiar.Name = "optNocopiar"
        Me.optNocopiar.Size = New System.Drawing.Size(176, 23)
        Me.optNocopiar.TabIndex = 0
        Me.optNocopiar.TabStop = True
        Me.optNocopiar.Text = "No copiar calendario"
        '
        'lblDescripcion
        '
        Me.lblDescripcion.Location = New System.Drawing.Point(8, 35)
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Size = New System.Drawing.Size(70, 17)
        Me.lblDescripcion.TabIndex = 9
        Me.lblDescripcion.Text = "Descripción"
        '
        'txtHorasOficiales
        '
        CType(Me.txtHorasOficiales, Janus.Windows.GridEX.EditControls.NumericEditBox).DecimalDigits = 2
        Me.txtHorasOficiales.Enabled = False
        Me.txtHorasOficiales.Location = New System.Drawing.Point(328, 60)
        Me.txtHorasOficiales.Name = "txtHorasOficiales"
        CType(Me.txtHorasOficiales, Janus.Windows.GridEX.EditControls.NumericEditBox).NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtHorasOficiales.Size = New System.Drawing.Size(80, 21)
        Me.txtHorasOficiales.TabIndex = 3
        '
        'lblHorasOficiales
        '
        Me.lblHorasOficiales.Location = New System.Drawing.Point(232, 60)
        Me.lblHorasOficiales.Name = "lblHorasOficiales"
        Me.lblHorasOficiales.Size = New System.Drawing.Size(89, 17)
        Me.lblHorasOficiales.TabIndex = 104
        Me.lblHorasOficiales.Text = "Horas Oficiales"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(8, 64)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(26, 17)
        Me.lblAño.TabIndex = 105
        Me.lblAño.Text = "Año"
        '
        'cbxAño
        '
        CType(Me.cbxAño, Janus.Windows.GridEX.EditControls.ComboBase).ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxAñoDesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Año""><Ca" & _
        "ption>Año</Caption><DataMember>Año</DataMember><Key>Año</Key><Position>0</Posit" & _
        "ion></Column0></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsForm" & _
        "atStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErro" & _
        "rsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle" & _
        "></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSty" & _
        "le</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedS" & _
        "tyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxI" & _
        "nfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></Gro" & _
        "upByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle" & _
        "</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>Head" & _
        "erFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><Prede" & _
        "finedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFo" & _
        "rmatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><Sel" & _
        "ectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></Selecte" & _
        "dFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveForma" & _
        "tStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderS" & _
        "tyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlS" & _
        "tyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standa" & _
        "rd</VisualStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoRe" & _
        "size><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupBy" & _
        "BoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Año</DisplayMe" & _
        "mber><ValueMember>Año</ValueMember></GridEXLayoutData>"
        Me.cbxAño.DesignTimeLayout = cbxAñoDesignTimeLayout
        CType(Me.cbxAño, Janus.Windows.GridEX.EditControls.MultiColumnCombo).DisplayMember = "Año"
        Me.cbxAño.Location = New System.Drawing.Point(84, 60)
        CType(Me.cbxAño, Janus.Windows.GridEX.EditControls.ComboBase).MaxLength = 4
        Me.cbxAño.Name = "cbxAño"
        CType(Me.cbxAño, Janus.Windows.GridEX.EditControls.MultiColumnCombo).SelectedIndex = -1
        CType(Me.cbxAño, Janus.Windows.GridEX.EditControls.MultiColumnCombo).SelectedItem = Nothing
        Me.cbxAño.Size = New System.Drawing.Size(97, 21)
        Me.cbxAño.TabIndex = 2
        Me.cbxAño.Value = Nothing
        CType(Me.cbxAño, Janus.Windows.GridEX.EditControls.MultiColumnCombo).ValueMember = "Año"
        '
        'txtIDCalendario
        '
        Me.txtIDCalendario.Location = New System.Drawing.Point(84, 10)
        Me.txtIDCalendario.Name = "txtIDCalendario"
        Me.txtIDCalendario.Size = New System.Drawing.Size(100, 21)
        Me.txtIDCalendario.TabIndex = 0
        '
        'frmADDCalendarioReferencia
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(416, 238)
        Me.Controls.Add(Me.txtIDCalendario)
        Me.Controls.Add(Me.cbxAño)
        Me.Controls.Add(Me.lblAño)
        Me.Controls.Add(Me.txtHorasOficiales)
        Me.Controls.Add(Me.lblHorasOficiales)
        Me.Controls.Add(Me.lblDescripcion)
        Me.Controls.Add(Me.FraOptions)
        Me.Controls.Add(Me.txtDescCalendario)
        Me.Controls.Add(Me.lblIDCalendario)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "frmADDCalendarioReferencia"
        Me.Text = "Nuevo Calendario de Referencia"
        pnlBottom.ResumeLayout(False)
        FraOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
