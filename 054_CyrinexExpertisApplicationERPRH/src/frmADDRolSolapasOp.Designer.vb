Partial Class frmADDRolSolapasOp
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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblRol As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDGrupo As Cyrinex.Expertis.Engine.UI.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim _GridEXLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.lblRol = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxIDGrupo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.pnlBottom.suspendlayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmbCancelar)
        Me.pnlBottom.Controls.Add(Me.CmbAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 46)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(272, 48)
        Me.pnlBottom.TabIndex = 25
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(145, 10)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 35
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(33, 10)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 34
        Me.CmbAceptar.Text = "Aceptar"
        '
        'lblRol
        '
        Me.lblRol.Location = New System.Drawing.Point(32, 22)
        Me.lblRol.Name = "lblRol"
        Me.lblRol.Size = New System.Drawing.Size(22, 17)
        Me.lblRol.TabIndex = 109
        Me.lblRol.Tag = ""
        Me.lblRol.Text = "Rol"
        '
        'cbxIDGrupo
        '
        _GridEXLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDGrupo"">" & _
            "<Caption>IDGrupo</Caption><DataMember>IDGrupo</DataMember><Key>IDGrupo</Key><Pos" & _
            "ition>0</Position><Visible>False</Visible></Column0><Column1 ID=""DescGrupo""><Ca" & _
            "ption>Rol</Caption><DataMember>DescGrupo</DataMember><Key>DescGrupo</Key><Positi" & _
            "on>1</Position><Width>175</Width></Column1></Columns><GroupCondition ID="""" /></" & _
            "RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</P" & _
            "redefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>Link" & _
            "FormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><Predefin" & _
            "edStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupB" & _
            "yBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupB" & _
            "yBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormat" & _
            "Style</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><Predefi" & _
            "nedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderForma" & _
            "tStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><" & _
            "PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></" & _
            "PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</Predefine" & _
            "dStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyl" & _
            "e</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><Predefined" & _
            "Style>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle" & _
            "><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190" & _
            "</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></Cont" & _
            "rolStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnA" & _
            "utoResize>True</ColumnAutoResize><ColumnHeaders>False</ColumnHeaders><Expandable" & _
            "Groups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><Hid" & _
            "eSelection>Highlight</HideSelection><DisplayMember>DescGrupo</DisplayMember><Val" & _
            "ueMember>IDGrupo</ValueMember></GridEXLayoutData>"
        Me.cbxIDGrupo.DesignTimeLayout = _GridEXLayout
        Me.cbxIDGrupo.DisplayMember = "DescGrupo"
        Me.cbxIDGrupo.Location = New System.Drawing.Point(80, 22)
        Me.cbxIDGrupo.Name = "cbxIDGrupo"
        Me.cbxIDGrupo.SelectedIndex = -1
        Me.cbxIDGrupo.SelectedItem = Nothing
        Me.cbxIDGrupo.Size = New System.Drawing.Size(148, 21)
        Me.cbxIDGrupo.TabIndex = 108
        Me.cbxIDGrupo.Value = Nothing
        Me.cbxIDGrupo.ValueMember = "IDGrupo"
        '
        'frmADDRolSolapasOp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(272, 94)
        Me.Controls.Add(Me.lblRol)
        Me.Controls.Add(Me.cbxIDGrupo)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "frmADDRolSolapasOp"
        Me.Text = "Nuevo Rol a configurar"
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
