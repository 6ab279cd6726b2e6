<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInforme
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso Components IsNot Nothing Then
      Components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Requerido por el Diseñador de Windows Forms
  Private Components As System.ComponentModel.IContainer

  Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents fwiTipoIva As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents lblfwiTipoIva As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents fwiResumen As Cyrinex.Expertis.Engine.UI.CheckBox
  Friend WithEvents optLibrosIVA As Cyrinex.Expertis.Engine.UI.RadioButton
  Friend WithEvents optListTiposIVA As Cyrinex.Expertis.Engine.UI.RadioButton
  Friend WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
  'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
  'Se puede modificar usando el Diseñador de Windows Forms.  
  'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
    Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button()
    Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button()
    Me.fwiTipoIva = New Cyrinex.Expertis.Engine.UI.ComboBox()
    Me.lblfwiTipoIva = New Cyrinex.Expertis.Engine.UI.Label()
    Me.fwiResumen = New Cyrinex.Expertis.Engine.UI.CheckBox()
    Me.optLibrosIVA = New Cyrinex.Expertis.Engine.UI.RadioButton()
    Me.optListTiposIVA = New Cyrinex.Expertis.Engine.UI.RadioButton()
    Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame()
    Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame()
    Me.WLFrame2.SuspendLayout()
    Me.SuspendLayout()
    '
    'cmdAceptar
    '
    Me.cmdAceptar.Location = New System.Drawing.Point(288, 88)
    Me.cmdAceptar.Name = "cmdAceptar"
    Me.cmdAceptar.Size = New System.Drawing.Size(78, 26)
    Me.cmdAceptar.TabIndex = 4
    Me.cmdAceptar.Text = "Aceptar"
    '
    'cmdCancelar
    '
    Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancelar.Location = New System.Drawing.Point(376, 88)
    Me.cmdCancelar.Name = "cmdCancelar"
    Me.cmdCancelar.Size = New System.Drawing.Size(78, 26)
    Me.cmdCancelar.TabIndex = 5
    Me.cmdCancelar.Text = "Cancelar"
    '
    'fwiTipoIva
    '
    GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdTipoIVA""><Caption>Tipo IVA</Caption><DataMember>IdTipoIVA</DataMember><Key>IdTipoIVA</Key><Position>0</Position></Column0><Column1 ID=""DescTipoIVA""><Caption>Descripción</Caption><DataMember>DescTipoIVA</DataMember><Key>DescTipoIVA</Key><Position>1</Position></Column1></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>IDTipoIVA</DisplayMember><ValueMember>IDTipoIVA</ValueMember></GridEXLayoutData>"
    Me.fwiTipoIva.DesignTimeLayout = GridEXLayout1
    Me.fwiTipoIva.DisplayMember = "IDTipoIVA"
    Me.fwiTipoIva.EntityName = "TipoIVA"
    Me.fwiTipoIva.Location = New System.Drawing.Point(248, 24)
    Me.fwiTipoIva.Name = "fwiTipoIva"
    Me.fwiTipoIva.PrimaryDataFields = "IDTipoIVA"
    Me.fwiTipoIva.SecondaryDataFields = "IDTipoIVA"
    Me.fwiTipoIva.SelectedIndex = -1
    Me.fwiTipoIva.SelectedItem = Nothing
    Me.fwiTipoIva.Size = New System.Drawing.Size(64, 21)
    Me.fwiTipoIva.TabIndex = 1
    Me.fwiTipoIva.Value = Nothing
    Me.fwiTipoIva.ValueMember = "IDTipoIVA"
    Me.fwiTipoIva.ViewName = "tbMaestroTipoIVA"
    '
    'lblfwiTipoIva
    '
    Me.lblfwiTipoIva.Location = New System.Drawing.Point(192, 24)
    Me.lblfwiTipoIva.Name = "lblfwiTipoIva"
    Me.lblfwiTipoIva.Size = New System.Drawing.Size(52, 17)
    Me.lblfwiTipoIva.TabIndex = 6
    Me.lblfwiTipoIva.Tag = "IdRec=5434;"
    Me.lblfwiTipoIva.Text = "Tipo IVA"
    '
    'fwiResumen
    '
    Me.fwiResumen.Location = New System.Drawing.Point(16, 16)
    Me.fwiResumen.Name = "fwiResumen"
    Me.fwiResumen.Size = New System.Drawing.Size(83, 21)
    Me.fwiResumen.TabIndex = 2
    Me.fwiResumen.Text = "Resumen"
    '
    'optLibrosIVA
    '
    Me.optLibrosIVA.Location = New System.Drawing.Point(24, 48)
    Me.optLibrosIVA.Name = "optLibrosIVA"
    Me.optLibrosIVA.Size = New System.Drawing.Size(103, 21)
    Me.optLibrosIVA.TabIndex = 3
    Me.optLibrosIVA.Text = "Libros IVA"
    '
    'optListTiposIVA
    '
    Me.optListTiposIVA.Location = New System.Drawing.Point(24, 24)
    Me.optListTiposIVA.Name = "optListTiposIVA"
    Me.optListTiposIVA.Size = New System.Drawing.Size(147, 21)
    Me.optListTiposIVA.TabIndex = 0
    Me.optListTiposIVA.Text = "Listado IVA por Tipos"
    '
    'WLFrame2
    '
    Me.WLFrame2.Controls.Add(Me.fwiResumen)
    Me.WLFrame2.Location = New System.Drawing.Point(336, 8)
    Me.WLFrame2.Name = "WLFrame2"
    Me.WLFrame2.Size = New System.Drawing.Size(120, 71)
    Me.WLFrame2.TabIndex = 7
    Me.WLFrame2.TabStop = False
    Me.WLFrame2.Tag = "IdRec=0;"
    '
    'WLFrame1
    '
    Me.WLFrame1.Location = New System.Drawing.Point(8, 8)
    Me.WLFrame1.Name = "WLFrame1"
    Me.WLFrame1.Size = New System.Drawing.Size(336, 71)
    Me.WLFrame1.TabIndex = 6
    Me.WLFrame1.TabStop = False
    Me.WLFrame1.Tag = "IdRec=0;"
    '
    'frmInforme
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(466, 119)
    Me.Controls.Add(Me.cmdAceptar)
    Me.Controls.Add(Me.cmdCancelar)
    Me.Controls.Add(Me.lblfwiTipoIva)
    Me.Controls.Add(Me.fwiTipoIva)
    Me.Controls.Add(Me.optLibrosIVA)
    Me.Controls.Add(Me.optListTiposIVA)
    Me.Controls.Add(Me.WLFrame2)
    Me.Controls.Add(Me.WLFrame1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Name = "frmInforme"
    Me.Text = "Selección del Informe"
    Me.WLFrame2.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
