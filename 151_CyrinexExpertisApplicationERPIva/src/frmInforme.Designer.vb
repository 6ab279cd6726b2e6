<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInforme
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents fwiTipoIva As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents fwiResumen As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents optListTiposIVA As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optLibrosIVA As Cyrinex.Expertis.Engine.UI.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.fwiTipoIva = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.fwiResumen = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.optListTiposIVA = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.optLibrosIVA = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.WLFrame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(133, 124)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(69, 26)
        Me.cmdAceptar.TabIndex = 4
        Me.cmdAceptar.Text = "Aceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(215, 124)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(69, 26)
        Me.cmdCancelar.TabIndex = 5
        Me.cmdCancelar.Text = "Cancelar"
        '
        'fwiTipoIva
        '
        GridEXLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDTipoIVA""><Caption>Tipo IVA</Caption><DataMember>IDTipoIVA</DataMember><Key>IDTipoIVA</Key><Position>0</Position></Column0>" & _
            "<Column1 ID=""DescTipoIVA""><Caption>Descripción</Caption><DataMember>DescTipoIVA</DataMember><Key>DescTipoIVA</Key><Position>1</Position></Column1></Columns><GroupCondition ID="""" /></RootTable>" & _
            "<RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle>" & _
            "<CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle>" & _
            "<GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle>" & _
            "<PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle>" & _
            "<SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle>" & _
            "<WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle>" & _
            "<AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>IDTipoIVA</DisplayMember><ValueMember>IDTipoIVA</ValueMember></GridEXLayoutData>"
        Me.fwiTipoIva.DesignTimeLayout = GridEXLayout
        Me.fwiTipoIva.DisplayMember = "IDTipoIVA"
        Me.fwiTipoIva.EntityName = "TipoIVA"
        Me.fwiTipoIva.Location = New System.Drawing.Point(184, 49)
        Me.fwiTipoIva.Name = "fwiTipoIva"
        Me.fwiTipoIva.PrimaryDataFields = "IDTipoIVA"
        Me.fwiTipoIva.SecondaryDataFields = "IDTipoIVA"
        Me.fwiTipoIva.SelectedIndex = -1
        Me.fwiTipoIva.SelectedItem = Nothing
        Me.fwiTipoIva.Size = New System.Drawing.Size(88, 21)
        Me.fwiTipoIva.TabIndex = 1
        Me.fwiTipoIva.Value = Nothing
        Me.fwiTipoIva.ValueMember = "IDTipoIVA"
        Me.fwiTipoIva.ViewName = "tbMaestroTipoIVA"
        '
        'fwiResumen
        '
        Me.fwiResumen.Location = New System.Drawing.Point(312, 48)
        Me.fwiResumen.Name = "fwiResumen"
        Me.fwiResumen.Size = New System.Drawing.Size(84, 21)
        Me.fwiResumen.TabIndex = 2
        Me.fwiResumen.Text = "Resumen"
        '
        'WLFrame2
        '
        Me.WLFrame2.Location = New System.Drawing.Point(288, 32)
        Me.WLFrame2.Name = "WLFrame2"
        Me.WLFrame2.Size = New System.Drawing.Size(112, 75)
        Me.WLFrame2.TabIndex = 7
        Me.WLFrame2.TabStop = False
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.optListTiposIVA)
        Me.WLFrame1.Controls.Add(Me.optLibrosIVA)
        Me.WLFrame1.Location = New System.Drawing.Point(14, 32)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(282, 75)
        Me.WLFrame1.TabIndex = 6
        Me.WLFrame1.TabStop = False
        '
        'optListTiposIVA
        '
        Me.optListTiposIVA.Location = New System.Drawing.Point(8, 16)
        Me.optListTiposIVA.Name = "optListTiposIVA"
        Me.optListTiposIVA.Size = New System.Drawing.Size(146, 21)
        Me.optListTiposIVA.TabIndex = 4
        Me.optListTiposIVA.Text = "Listado IVA por Tipos"
        '
        'optLibrosIVA
        '
        Me.optLibrosIVA.Location = New System.Drawing.Point(8, 40)
        Me.optLibrosIVA.Name = "optLibrosIVA"
        Me.optLibrosIVA.Size = New System.Drawing.Size(140, 21)
        Me.optLibrosIVA.TabIndex = 5
        Me.optLibrosIVA.Text = "Libros IVA"
        '
        'frmInforme
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(416, 181)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.fwiTipoIva)
        Me.Controls.Add(Me.fwiResumen)
        Me.Controls.Add(Me.WLFrame2)
        Me.Controls.Add(Me.WLFrame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmInforme"
        Me.Text = "Selección de Informe"
        Me.WLFrame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
