<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateParameters
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents fwi347Dec As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwi347Dec As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCodPais As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiCodPais As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDeclaSustitutiva As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiMoneda As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiMoneda As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiNomContacto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiNomContacto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTlfnContacto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiTlfnContacto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTipoSoporte As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiTipoSoporte As Cyrinex.Expertis.Engine.UI.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.fwi347Dec = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwi347Dec = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCodPais = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiCodPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDeclaSustitutiva = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiMoneda = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiNomContacto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiNomContacto = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTlfnContacto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiTlfnContacto = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTipoSoporte = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiTipoSoporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.SuspendLayout()
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(232, 288)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(72, 37)
        Me.cmbCancelar.TabIndex = 7
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(104, 288)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(64, 37)
        Me.cmbAceptar.TabIndex = 6
        Me.cmbAceptar.Text = "Aceptar"
        '
        'fwi347Dec
        '
        Me.fwi347Dec.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Cap" & _
            "tion>Ambito</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>0</Po" & _
            "sition></Column0><Column1 ID=""Value""><Caption>Value</Caption><DataMember>Value<" & _
            "/DataMember><Key>Value</Key><Position>1</Position><Visible>False</Visible></Colu" & _
            "mn1></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><Pr" & _
            "edefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyl" & _
            "e><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormat" & _
            "Style><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</Predefined" & _
            "Style></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupB" & _
            "yBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatS" & _
            "tyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle>" & _
            "<HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFo" & _
            "rmatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</Predefin" & _
            "edStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle<" & _
            "/PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>Selected" & _
            "FormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><" & _
            "PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFo" & _
            "rmatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, " & _
            "159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance>" & _
            "</ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><Ex" & _
            "pandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisibl" & _
            "e><HideSelection>Highlight</HideSelection><DisplayMember>Text</DisplayMember><Val" & _
            "ueMember>Value</ValueMember></GridEXLayoutData>"
        Me.fwi347Dec.DesignTimeLayout = GridEXLayout1
        Me.fwi347Dec.DisplayMember = "Text"
        Me.fwi347Dec.Location = New System.Drawing.Point(192, 184)
        Me.fwi347Dec.Name = "fwi347Dec"
        Me.fwi347Dec.SelectedIndex = -1
        Me.fwi347Dec.SelectedItem = Nothing
        Me.fwi347Dec.Size = New System.Drawing.Size(83, 21)
        Me.fwi347Dec.TabIndex = 5
        Me.fwi347Dec.Value = Nothing
        Me.fwi347Dec.ValueMember = "Value"
        '
        'lblfwi347Dec
        '
        Me.lblfwi347Dec.Location = New System.Drawing.Point(56, 186)
        Me.lblfwi347Dec.Name = "lblfwi347Dec"
        Me.lblfwi347Dec.Size = New System.Drawing.Size(114, 17)
        Me.lblfwi347Dec.TabIndex = 8
        Me.lblfwi347Dec.Tag = "IdRec=6770;"
        Me.lblfwi347Dec.Text = "Ambito Declaracion"
        '
        'fwiCodPais
        '
        Me.fwiCodPais.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDPais""><C" & _
            "aption>IDPais</Caption><DataMember>IDPais</DataMember><Key>IDPais</Key><Position" & _
            ">0</Position><Visible>False</Visible></Column0><Column1 ID=""DescPais""><Caption" & _
            ">País</Caption><DataMember>DescPais</DataMember><Key>DescPais</Key><Position>1</P" & _
            "osition><Width>150</Width></Column1></Columns><GroupCondition ID="""" /></RootTabl" & _
            "e><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</Predefined" & _
            "Style></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyl" & _
            "e</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>Car" & _
            "dCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoForm" & _
            "atStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxI" & _
            "nfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</Predefi" & _
            "nedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatSt" & _
            "yle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>" & _
            "PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><Pr" & _
            "edefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatSty" & _
            "le><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><Se" & _
            "lectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</Predefined" & _
            "Style></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderSt" & _
            "yle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearan" & _
            "ce>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><Allo" & _
            "wEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisib" & _
            "le>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember" & _
            ">DescPais</DisplayMember><ValueMember>IDPais</ValueMember></GridEXLayoutData>"
        Me.fwiCodPais.DesignTimeLayout = GridEXLayout2
        Me.fwiCodPais.DisplayMember = "DescPais"
        Me.fwiCodPais.EntityName = "Pais"
        Me.fwiCodPais.Location = New System.Drawing.Point(192, 152)
        Me.fwiCodPais.Name = "fwiCodPais"
        Me.fwiCodPais.SecondaryDataFields = "IDPais"
        Me.fwiCodPais.SelectedIndex = -1
        Me.fwiCodPais.SelectedItem = Nothing
        Me.fwiCodPais.Size = New System.Drawing.Size(192, 21)
        Me.fwiCodPais.TabIndex = 4
        Me.fwiCodPais.Value = Nothing
        Me.fwiCodPais.ValueMember = "IDPais"
        Me.fwiCodPais.ViewName = "tbMaestroPais"
        '
        'lblfwiCodPais
        '
        Me.lblfwiCodPais.Location = New System.Drawing.Point(56, 154)
        Me.lblfwiCodPais.Name = "lblfwiCodPais"
        Me.lblfwiCodPais.Size = New System.Drawing.Size(27, 17)
        Me.lblfwiCodPais.TabIndex = 9
        Me.lblfwiCodPais.Tag = "IdRec=5117;"
        Me.lblfwiCodPais.Text = "País"
        '
        'fwiDeclaSustitutiva
        '
        Me.fwiDeclaSustitutiva.Location = New System.Drawing.Point(56, 232)
        Me.fwiDeclaSustitutiva.Name = "fwiDeclaSustitutiva"
        Me.fwiDeclaSustitutiva.Size = New System.Drawing.Size(176, 22)
        Me.fwiDeclaSustitutiva.TabIndex = 6
        Me.fwiDeclaSustitutiva.Text = "Declaración Sustitutiva"
        '
        'fwiMoneda
        '
        Me.fwiMoneda.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout6.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDMoneda""" & _
            "><Caption>IDMoneda</Caption><DataMember>IDMoneda</DataMember><Key>IDMoneda</Key><" & _
            "Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""DescMoneda""" & _
            "><Caption>Moneda</Caption><DataMember>DescMoneda</DataMember><Key>DescMoneda</Key" & _
            "><Position>1</Position><Width>150</Width></Column1></Columns><GroupCondition ID=""" & _
            """ /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatSt" & _
            "yle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle" & _
            ">LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><Pred" & _
            "efinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><Gro" & _
            "upByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyl" & _
            "e></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowForma" & _
            "tStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle" & _
            ">HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><P" & _
            "redefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><Ro" & _
            "wFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><S" & _
            "electedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></Selecte" & _
            "dFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormat" & _
            "Style</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderSty" & _
            "le>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyl" & _
            "e><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</" & _
            "VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups" & _
            "><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelecti" & _
            "on><DisplayMember>DescMoneda</DisplayMember><ValueMember>IDMoneda</ValueMember></" & _
            "GridEXLayoutData>"
        Me.fwiMoneda.DesignTimeLayout = GridEXLayout6
        Me.fwiMoneda.DisplayMember = "DescMoneda"
        Me.fwiMoneda.EntityName = "Moneda"
        Me.fwiMoneda.Location = New System.Drawing.Point(192, 120)
        Me.fwiMoneda.Name = "fwiMoneda"
        Me.fwiMoneda.SecondaryDataFields = "IDMoneda"
        Me.fwiMoneda.SelectedIndex = -1
        Me.fwiMoneda.SelectedItem = Nothing
        Me.fwiMoneda.Size = New System.Drawing.Size(192, 21)
        Me.fwiMoneda.TabIndex = 3
        Me.fwiMoneda.Value = Nothing
        Me.fwiMoneda.ValueMember = "IDMoneda"
        Me.fwiMoneda.ViewName = "tbMaestroMoneda"
        '
        'lblfwiMoneda
        '
        Me.lblfwiMoneda.Location = New System.Drawing.Point(56, 122)
        Me.lblfwiMoneda.Name = "lblfwiMoneda"
        Me.lblfwiMoneda.Size = New System.Drawing.Size(48, 17)
        Me.lblfwiMoneda.TabIndex = 11
        Me.lblfwiMoneda.Tag = "IdRec=4398;"
        Me.lblfwiMoneda.Text = "Moneda"
        '
        'fwiNomContacto
        '
        Me.fwiNomContacto.Location = New System.Drawing.Point(192, 24)
        Me.fwiNomContacto.MaxLength = 25
        Me.fwiNomContacto.Name = "fwiNomContacto"
        Me.fwiNomContacto.Size = New System.Drawing.Size(192, 21)
        Me.fwiNomContacto.TabIndex = 0
        '
        'lblfwiNomContacto
        '
        Me.lblfwiNomContacto.Location = New System.Drawing.Point(56, 26)
        Me.lblfwiNomContacto.Name = "lblfwiNomContacto"
        Me.lblfwiNomContacto.Size = New System.Drawing.Size(121, 17)
        Me.lblfwiNomContacto.TabIndex = 13
        Me.lblfwiNomContacto.Tag = "IdRec=5119;"
        Me.lblfwiNomContacto.Text = "Nombre de Contacto"
        '
        'fwiTlfnContacto
        '
        Me.fwiTlfnContacto.Location = New System.Drawing.Point(192, 57)
        Me.fwiTlfnContacto.MaxLength = 25
        Me.fwiTlfnContacto.Name = "fwiTlfnContacto"
        Me.fwiTlfnContacto.Size = New System.Drawing.Size(83, 21)
        Me.fwiTlfnContacto.TabIndex = 1
        '
        'lblfwiTlfnContacto
        '
        Me.lblfwiTlfnContacto.Location = New System.Drawing.Point(56, 59)
        Me.lblfwiTlfnContacto.Name = "lblfwiTlfnContacto"
        Me.lblfwiTlfnContacto.Size = New System.Drawing.Size(105, 17)
        Me.lblfwiTlfnContacto.TabIndex = 14
        Me.lblfwiTlfnContacto.Tag = "IdRec=6771;"
        Me.lblfwiTlfnContacto.Text = "Tlfno de Contacto"
        '
        'fwiTipoSoporte
        '
        Me.fwiTipoSoporte.Location = New System.Drawing.Point(192, 88)
        Me.fwiTipoSoporte.MaxLength = 25
        Me.fwiTipoSoporte.Name = "fwiTipoSoporte"
        Me.fwiTipoSoporte.Size = New System.Drawing.Size(27, 21)
        Me.fwiTipoSoporte.TabIndex = 2
        '
        'lblfwiTipoSoporte
        '
        Me.lblfwiTipoSoporte.Location = New System.Drawing.Point(56, 90)
        Me.lblfwiTipoSoporte.Name = "lblfwiTipoSoporte"
        Me.lblfwiTipoSoporte.Size = New System.Drawing.Size(77, 17)
        Me.lblfwiTipoSoporte.TabIndex = 15
        Me.lblfwiTipoSoporte.Tag = "IdRec=5121;"
        Me.lblfwiTipoSoporte.Text = "Tipo Soporte"
        '
        'frmUpdateParameters
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(408, 349)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.lblfwi347Dec)
        Me.Controls.Add(Me.fwi347Dec)
        Me.Controls.Add(Me.lblfwiCodPais)
        Me.Controls.Add(Me.fwiCodPais)
        Me.Controls.Add(Me.fwiDeclaSustitutiva)
        Me.Controls.Add(Me.lblfwiMoneda)
        Me.Controls.Add(Me.fwiMoneda)
        Me.Controls.Add(Me.lblfwiNomContacto)
        Me.Controls.Add(Me.fwiNomContacto)
        Me.Controls.Add(Me.lblfwiTlfnContacto)
        Me.Controls.Add(Me.fwiTlfnContacto)
        Me.Controls.Add(Me.lblfwiTipoSoporte)
        Me.Controls.Add(Me.fwiTipoSoporte)
        Me.Name = "frmUpdateParameters"
        Me.Text = "Actualizar Campos 347 de Parámetros"
        Me.ResumeLayout(False)

    End Sub


End Class
