Partial Class frmSelAgrupacion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cboAgrupacion2 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboAgrupacion1 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAgrupacion2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAgrupacion1 As Cyrinex.Expertis.Engine.UI.Label

    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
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
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Tipo""><Cap" & _
        "tion>Tipo</Caption><DataMember>Tipo</DataMember><Key>Tipo</Key><Position>0</Pos" & _
        "ition></Column0></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFor" & _
        "matStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErr" & _
        "orsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyl" & _
        "e></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSt" & _
        "yle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Predef" & _
        "inedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle" & _
        "><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></Gr" & _
        "oupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Predefi" & _
        "nedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowF" & _
        "ormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedS" & _
        "tyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Prede" & _
        "finedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedI" & _
        "nactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle" & _
        "></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle>" & _
        "<FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>" & _
        "Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowE" & _
        "dit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisibl" & _
        "e>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember" & _
        ">Tipo</DisplayMember><ValueMember>Tipo</ValueMember></GridEXLayoutData>"
        Me.cboAgrupacion2.DesignTimeLayout = GridEXLayout1
        Me.cboAgrupacion2.DisplayMember = "Tipo"
        Me.cboAgrupacion2.Location = New System.Drawing.Point(80, 105)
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
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Tipo""><Cap" & _
        "tion>Tipo</Caption><DataMember>Tipo</DataMember><Key>Tipo</Key><Position>0</Pos" & _
        "ition></Column0></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFor" & _
        "matStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErr" & _
        "orsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyl" & _
        "e></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSt" & _
        "yle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Predef" & _
        "inedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle" & _
        "><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></Gr" & _
        "oupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Predefi" & _
        "nedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowF" & _
        "ormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedS" & _
        "tyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Prede" & _
        "finedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedI" & _
        "nactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle" & _
        "></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle>" & _
        "<FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>" & _
        "Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowE" & _
        "dit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisibl" & _
        "e>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember" & _
        ">Tipo</DisplayMember><ValueMember>Tipo</ValueMember></GridEXLayoutData>"
        Me.cboAgrupacion1.DesignTimeLayout = GridEXLayout2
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
        Me.lblAgrupacion2.Text = "Agrupación nº2 :"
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
        Me.ClientSize = New System.Drawing.Size(264, 205)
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

#End Region

End Class
