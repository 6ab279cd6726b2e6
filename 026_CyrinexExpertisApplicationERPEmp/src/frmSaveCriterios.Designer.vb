<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaveCriterios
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

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents Label As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ComboBox As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ComboBox = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCancelar)
        Me.Panel1.Controls.Add(Me.btnAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(664, 34)
        Me.Panel1.TabIndex = 0
        '
        'btnCancelar
        '
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Location = New System.Drawing.Point(335, 5)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(90, 25)
        Me.btnCancelar.TabIndex = 7
        Me.btnCancelar.Text = "Cancelar"
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(239, 5)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(90, 25)
        Me.btnAceptar.TabIndex = 6
        Me.btnAceptar.Text = "Aceptar"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ComboBox)
        Me.Panel2.Controls.Add(Me.Label)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(664, 57)
        Me.Panel2.TabIndex = 1
        '
        'ComboBox
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""DescFiltr" & _
            "o""><Caption>Nombre</Caption><DataMember>DescFiltro</DataMember><Key>DescFiltro<" & _
            "/Key><Position>0</Position></Column0><Column1 ID=""IDFiltro""><Caption>IDFiltro<" & _
            "/Caption><DataMember>IDFiltro</DataMember><Key>IDFiltro</Key><Position>1</Posit" & _
            "ion><Visible>False</Visible></Column1></Columns><GroupCondition ID="""" /></Root" & _
            "Table><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</Pred" & _
            "efinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFo" & _
            "rmatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><Predefine" & _
            "dStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupB" & _
            "yBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupB" & _
            "yBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoForma" & _
            "tStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><Prede" & _
            "finedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFo" & _
            "rmatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyl" & _
            "e><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle" & _
            "></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</Predef" & _
            "inedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormat" & _
            "Style</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><Prede" & _
            "finedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormat" & _
            "Style><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159" & _
            ", 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance><" & _
            "/ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><C" & _
            "olumnAutoResize>True</ColumnAutoResize><ColumnHeaders>False</ColumnHeaders><Exp" & _
            "andableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisibl" & _
            "e><HideSelection>Highlight</HideSelection><DisplayMember>DescFiltro</DisplayMemb" & _
            "er><ValueMember>IDFiltro</ValueMember></GridEXLayoutData>"
        Me.ComboBox.DesignTimeLayout = GridEXLayout1
        Me.ComboBox.DisplayMember = "DescFiltro"
        Me.ComboBox.Location = New System.Drawing.Point(8, 32)
        Me.ComboBox.Name = "ComboBox"
        Me.ComboBox.PrimaryDataFields = "IDFiltro"
        Me.ComboBox.SecondaryDataFields = "IDFiltro"
        Me.ComboBox.SelectedItem = Nothing
        Me.ComboBox.Size = New System.Drawing.Size(648, 21)
        Me.ComboBox.TabIndex = 2
        Me.ComboBox.Value = Nothing
        Me.ComboBox.ValueMember = "IDFiltro"
        '
        'Label
        '
        Me.Label.Location = New System.Drawing.Point(16, 9)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(270, 17)
        Me.Label.TabIndex = 1
        Me.Label.Text = "Introduzca el nombre que desea poner al filtro"
        '
        'frmSaveCriterios
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(664, 91)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmSaveCriterios"
        Me.Text = "Introduce Nombre"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
