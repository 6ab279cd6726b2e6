<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImprimirInformes
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents fwiNDeclaracion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiNDeclaracion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAñoDeclaracion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiAñoDeclaracion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.fwiNDeclaracion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiNDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAñoDeclaracion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiAñoDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.SuspendLayout()
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(75, 96)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(91, 30)
        Me.cmbAceptar.TabIndex = 2
        Me.cmbAceptar.Text = "Aceptar"
        '
        'fwiNDeclaracion
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithError" & _
            "sFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWit" & _
            "hErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</Predefined" & _
            "Style></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionForm" & _
            "atStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Pr" & _
            "edefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatS" & _
            "tyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle>" & _
            "</GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Pre" & _
            "definedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>Preview" & _
            "RowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><Predefi" & _
            "nedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><" & _
            "PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><Sele" & _
            "ctedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</Predefined" & _
            "Style></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderS" & _
            "tyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppear" & _
            "ance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><A" & _
            "llowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxV" & _
            "isible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEX" & _
            "LayoutData>"
        Me.fwiNDeclaracion.DesignTimeLayout = GridEXLayout1
        Me.fwiNDeclaracion.Location = New System.Drawing.Point(128, 56)
        Me.fwiNDeclaracion.Name = "fwiNDeclaracion"
        Me.fwiNDeclaracion.SelectedIndex = -1
        Me.fwiNDeclaracion.SelectedItem = Nothing
        Me.fwiNDeclaracion.Size = New System.Drawing.Size(69, 21)
        Me.fwiNDeclaracion.TabIndex = 1
        Me.fwiNDeclaracion.Value = Nothing
        '
        'lblfwiNDeclaracion
        '
        Me.lblfwiNDeclaracion.Location = New System.Drawing.Point(18, 56)
        Me.lblfwiNDeclaracion.Name = "lblfwiNDeclaracion"
        Me.lblfwiNDeclaracion.Size = New System.Drawing.Size(94, 17)
        Me.lblfwiNDeclaracion.TabIndex = 3
        Me.lblfwiNDeclaracion.Text = "Nº Declaración:"
        '
        'fwiAñoDeclaracion
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithError" & _
            "sFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWit" & _
            "hErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</Predefined" & _
            "Style></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionForm" & _
            "atStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Pr" & _
            "edefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatS" & _
            "tyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle>" & _
            "</GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Pre" & _
            "definedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>Preview" & _
            "RowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><Predefi" & _
            "nedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><" & _
            "PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><Sele" & _
            "ctedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</Predefined" & _
            "Style></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderS" & _
            "tyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppear" & _
            "ance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><A" & _
            "llowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxV" & _
            "isible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEX" & _
            "LayoutData>"
        Me.fwiAñoDeclaracion.DesignTimeLayout = GridEXLayout2
        Me.fwiAñoDeclaracion.Location = New System.Drawing.Point(128, 24)
        Me.fwiAñoDeclaracion.Name = "fwiAñoDeclaracion"
        Me.fwiAñoDeclaracion.SelectedIndex = -1
        Me.fwiAñoDeclaracion.SelectedItem = Nothing
        Me.fwiAñoDeclaracion.Size = New System.Drawing.Size(69, 21)
        Me.fwiAñoDeclaracion.TabIndex = 0
        Me.fwiAñoDeclaracion.Value = Nothing
        '
        'lblfwiAñoDeclaracion
        '
        Me.lblfwiAñoDeclaracion.Location = New System.Drawing.Point(18, 24)
        Me.lblfwiAñoDeclaracion.Name = "lblfwiAñoDeclaracion"
        Me.lblfwiAñoDeclaracion.Size = New System.Drawing.Size(101, 17)
        Me.lblfwiAñoDeclaracion.TabIndex = 4
        Me.lblfwiAñoDeclaracion.Text = "Año Declaración:"
        '
        'WLFrame1
        '
        Me.WLFrame1.Location = New System.Drawing.Point(5, 8)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(230, 128)
        Me.WLFrame1.TabIndex = 3
        Me.WLFrame1.TabStop = False
        '
        'frmImprimirInformes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(240, 157)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.lblfwiNDeclaracion)
        Me.Controls.Add(Me.lblfwiAñoDeclaracion)
        Me.Controls.Add(Me.fwiNDeclaracion)
        Me.Controls.Add(Me.fwiAñoDeclaracion)
        Me.Controls.Add(Me.WLFrame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmImprimirInformes"
        Me.Text = "Campos Declaración"
        Me.ResumeLayout(False)

    End Sub

End Class
