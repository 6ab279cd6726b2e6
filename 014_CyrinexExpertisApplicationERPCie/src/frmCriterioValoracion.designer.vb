<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCriterioValoracion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnOK As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCriterio As Cyrinex.Expertis.Engine.UI.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.BtnCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnOK = New Cyrinex.Expertis.Engine.UI.Button
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbCriterio = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(180, 81)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(83, 26)
        Me.BtnCancel.TabIndex = 2
        Me.BtnCancel.Text = "Cancelar"
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(79, 81)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(83, 26)
        Me.BtnOK.TabIndex = 1
        Me.BtnOK.Text = "Aceptar"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(14, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(309, 24)
        Me.Label1.TabIndex = 4
        Me.Label1.Tag = "IdRec=6958;"
        Me.Label1.Text = "Seleccione un nuevo criterio de valoración para los artículos marcados"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbCriterio
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithError" & _
            "sFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWit" & _
            "hErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedS" & _
            "tyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormat" & _
            "Style</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Prede" & _
            "finedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle" & _
            "><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></Gro" & _
            "upRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Predefine" & _
            "dStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowForm" & _
            "atStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle" & _
            ">RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Predefine" & _
            "dStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><Selected" & _
            "InactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle" & _
            "></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><" & _
            "FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>F" & _
            "lat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEd" & _
            "it>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>Fa" & _
            "lse</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>" & _
            "Highlight</HideSelection></GridEXLayoutData>"
        Me.cmbCriterio.DesignTimeLayout = GridEXLayout1
        Me.cmbCriterio.Location = New System.Drawing.Point(19, 49)
        Me.cmbCriterio.Name = "cmbCriterio"
        Me.cmbCriterio.SelectedIndex = -1
        Me.cmbCriterio.SelectedItem = Nothing
        Me.cmbCriterio.Size = New System.Drawing.Size(304, 21)
        Me.cmbCriterio.TabIndex = 0
        Me.cmbCriterio.Value = Nothing
        '
        'frmCriterioValoracion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(336, 119)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbCriterio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCriterioValoracion"
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nuevo Criterio de Valoración"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.ResumeLayout(False)

    End Sub

End Class
