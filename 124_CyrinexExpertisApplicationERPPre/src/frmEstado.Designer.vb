Partial Class frmEstado
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents FwiEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFwiEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FwiEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwiEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FwiEstado
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrors" & _
        "FormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWith" & _
        "ErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedS" & _
        "tyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionForma" & _
        "tStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Pre" & _
        "definedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatSt" & _
        "yle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle><" & _
        "/GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Pred" & _
        "efinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewR" & _
        "owFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><Predefin" & _
        "edStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><P" & _
        "redefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><Selec" & _
        "tedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedS" & _
        "tyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderSt" & _
        "yle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppeara" & _
        "nce>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><Al" & _
        "lowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVi" & _
        "sible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXL" & _
        "ayoutData>"
        Me.FwiEstado.DesignTimeLayout = GridEXLayout1
        Me.FwiEstado.Location = New System.Drawing.Point(88, 11)
        Me.FwiEstado.Name = "FwiEstado"
        Me.FwiEstado.Size = New System.Drawing.Size(128, 21)
        Me.FwiEstado.TabIndex = 0
        '
        'lblFwiEstado
        '
        Me.lblFwiEstado.Location = New System.Drawing.Point(32, 13)
        Me.lblFwiEstado.Name = "lblFwiEstado"
        Me.lblFwiEstado.Size = New System.Drawing.Size(42, 17)
        Me.lblFwiEstado.TabIndex = 2
        Me.lblFwiEstado.Text = "Estado"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 45)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(256, 48)
        Me.Panel1.TabIndex = 8
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(128, 11)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 26)
        Me.cmdCancelar.TabIndex = 9
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(24, 11)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(100, 26)
        Me.cmdAceptar.TabIndex = 8
        Me.cmdAceptar.Text = "Aceptar"
        '
        'frmEstado
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(256, 93)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblFwiEstado)
        Me.Controls.Add(Me.FwiEstado)
        Me.Name = "frmEstado"
        Me.Text = "Seleccionar Estado"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
