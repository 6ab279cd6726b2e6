Partial Class frmExportarAOperarios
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
    'Se puede modificar utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents FrmAñoCalendario As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtAñoCalendario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCalendarioEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmOperarios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmCategoria As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmOficio As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblOperarioDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOperarioHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOperarioDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvOperarioHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbCategoria As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbOficio As Cyrinex.Expertis.Engine.UI.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.FrmAñoCalendario = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.TxtAñoCalendario = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblCalendarioEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FrmOperarios = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.AdvOperarioDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblOperarioHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblOperarioDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvOperarioHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FrmCategoria = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.CmbCategoria = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblCategoria = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FrmOficio = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.CmbOficio = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FrmAñoCalendario.SuspendLayout()
        Me.FrmOperarios.SuspendLayout()
        Me.FrmCategoria.SuspendLayout()
        Me.FrmOficio.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrmAñoCalendario
        '
        Me.FrmAñoCalendario.Controls.Add(Me.TxtAñoCalendario)
        Me.FrmAñoCalendario.Controls.Add(Me.LblCalendarioEmpresa)
        Me.FrmAñoCalendario.Location = New System.Drawing.Point(8, 8)
        Me.FrmAñoCalendario.Name = "FrmAñoCalendario"
        Me.FrmAñoCalendario.Size = New System.Drawing.Size(304, 56)
        Me.FrmAñoCalendario.TabIndex = 1
        Me.FrmAñoCalendario.TabStop = False
        Me.FrmAñoCalendario.Text = "Año Calendario"
        '
        'TxtAñoCalendario
        '
        Me.TxtAñoCalendario.Enabled = False
        Me.TxtAñoCalendario.Location = New System.Drawing.Point(191, 24)
        Me.TxtAñoCalendario.Name = "TxtAñoCalendario"
        Me.TxtAñoCalendario.Size = New System.Drawing.Size(75, 21)
        Me.TxtAñoCalendario.TabIndex = 1
        '
        'LblCalendarioEmpresa
        '
        Me.LblCalendarioEmpresa.Location = New System.Drawing.Point(39, 24)
        Me.LblCalendarioEmpresa.Name = "LblCalendarioEmpresa"
        Me.LblCalendarioEmpresa.Size = New System.Drawing.Size(136, 17)
        Me.LblCalendarioEmpresa.TabIndex = 0
        Me.LblCalendarioEmpresa.Text = "Calendario de Empresa"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(224, 272)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(80, 32)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(128, 272)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(80, 32)
        Me.BtnAceptar.TabIndex = 4
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmOperarios
        '
        Me.FrmOperarios.Controls.Add(Me.AdvOperarioDesde)
        Me.FrmOperarios.Controls.Add(Me.LblOperarioHasta)
        Me.FrmOperarios.Controls.Add(Me.LblOperarioDesde)
        Me.FrmOperarios.Controls.Add(Me.AdvOperarioHasta)
        Me.FrmOperarios.Location = New System.Drawing.Point(8, 64)
        Me.FrmOperarios.Name = "FrmOperarios"
        Me.FrmOperarios.Size = New System.Drawing.Size(304, 88)
        Me.FrmOperarios.TabIndex = 7
        Me.FrmOperarios.TabStop = False
        Me.FrmOperarios.Text = "Operarios"
        '
        'AdvOperarioDesde
        '
        Me.AdvOperarioDesde.DisplayField = "IDOperario"
        Me.AdvOperarioDesde.EntityName = "Operario"
        Me.AdvOperarioDesde.Location = New System.Drawing.Point(128, 24)
        Me.AdvOperarioDesde.Name = "AdvOperarioDesde"
        Me.AdvOperarioDesde.SecondaryDataFields = "IDoperario"
        Me.AdvOperarioDesde.Size = New System.Drawing.Size(128, 21)
        Me.AdvOperarioDesde.TabIndex = 0
        Me.AdvOperarioDesde.ViewName = "tbMaestroOperario"
        '
        'LblOperarioHasta
        '
        Me.LblOperarioHasta.Location = New System.Drawing.Point(8, 56)
        Me.LblOperarioHasta.Name = "LblOperarioHasta"
        Me.LblOperarioHasta.Size = New System.Drawing.Size(90, 17)
        Me.LblOperarioHasta.TabIndex = 1
        Me.LblOperarioHasta.Text = "Operario Hasta"
        '
        'LblOperarioDesde
        '
        Me.LblOperarioDesde.Location = New System.Drawing.Point(8, 24)
        Me.LblOperarioDesde.Name = "LblOperarioDesde"
        Me.LblOperarioDesde.Size = New System.Drawing.Size(93, 17)
        Me.LblOperarioDesde.TabIndex = 0
        Me.LblOperarioDesde.Text = "Operario Desde"
        '
        'AdvOperarioHasta
        '
        Me.AdvOperarioHasta.DisplayField = "IDOperario"
        Me.AdvOperarioHasta.EntityName = "Operario"
        Me.AdvOperarioHasta.Location = New System.Drawing.Point(128, 56)
        Me.AdvOperarioHasta.Name = "AdvOperarioHasta"
        Me.AdvOperarioHasta.SecondaryDataFields = "IDOperario"
        Me.AdvOperarioHasta.Size = New System.Drawing.Size(128, 21)
        Me.AdvOperarioHasta.TabIndex = 1
        Me.AdvOperarioHasta.ViewName = "tbMaestroOperario"
        '
        'FrmCategoria
        '
        Me.FrmCategoria.Controls.Add(Me.CmbCategoria)
        Me.FrmCategoria.Controls.Add(Me.LblCategoria)
        Me.FrmCategoria.Location = New System.Drawing.Point(8, 152)
        Me.FrmCategoria.Name = "FrmCategoria"
        Me.FrmCategoria.Size = New System.Drawing.Size(304, 56)
        Me.FrmCategoria.TabIndex = 8
        Me.FrmCategoria.TabStop = False
        Me.FrmCategoria.Text = "Categoría"
        '
        'CmbCategoria
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDCategoria""" & _
        "><Caption>Categoría</Caption><DataMember>IDCategoria</DataMember><Key>IDCategoria" & _
        "</Key><Position>0</Position></Column0><Column1 ID=""DescCategoria""><Caption>Desc" & _
        "ripción</Caption><DataMember>DescCategoria</DataMember><Key>DescCategoria</Key><P" & _
        "osition>1</Position><Width>150</Width></Column1></Columns><GroupCondition ID="""" " & _
        "/></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle" & _
        "</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>Li" & _
        "nkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><Predefi" & _
        "nedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupB" & _
        "yBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle><" & _
        "/GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatSt" & _
        "yle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>He" & _
        "aderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><Pred" & _
        "efinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFo" & _
        "rmatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><Sele" & _
        "ctedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></Selected" & _
        "FormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatS" & _
        "tyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyl" & _
        "e>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle" & _
        "><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</V" & _
        "isualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups>" & _
        "<GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelectio" & _
        "n><DisplayMember>IDCategoria</DisplayMember><ValueMember>IDCategoria</ValueMember>" & _
        "</GridEXLayoutData>"
        Me.CmbCategoria.DesignTimeLayout = GridEXLayout1
        Me.CmbCategoria.DisplayMember = "IDCategoria"
        Me.CmbCategoria.Location = New System.Drawing.Point(128, 24)
        Me.CmbCategoria.Name = "CmbCategoria"
        Me.CmbCategoria.SelectedIndex = -1
        Me.CmbCategoria.SelectedItem = Nothing
        Me.CmbCategoria.Size = New System.Drawing.Size(128, 21)
        Me.CmbCategoria.TabIndex = 2
        Me.CmbCategoria.Value = Nothing
        Me.CmbCategoria.ValueMember = "IDCategoria"
        '
        'LblCategoria
        '
        Me.LblCategoria.Location = New System.Drawing.Point(8, 24)
        Me.LblCategoria.Name = "LblCategoria"
        Me.LblCategoria.Size = New System.Drawing.Size(59, 17)
        Me.LblCategoria.TabIndex = 2
        Me.LblCategoria.Text = "Categoría"
        '
        'FrmOficio
        '
        Me.FrmOficio.Controls.Add(Me.CmbOficio)
        Me.FrmOficio.Controls.Add(Me.Label4)
        Me.FrmOficio.Location = New System.Drawing.Point(8, 208)
        Me.FrmOficio.Name = "FrmOficio"
        Me.FrmOficio.Size = New System.Drawing.Size(304, 56)
        Me.FrmOficio.TabIndex = 9
        Me.FrmOficio.TabStop = False
        Me.FrmOficio.Text = "Oficio"
        '
        'CmbOficio
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsFo" & _
        "rmatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErr" & _
        "orsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle" & _
        "></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyl" & _
        "e</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Predefine" & _
        "dStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><Gr" & _
        "oupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRo" & _
        "wFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedSty" & _
        "le></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatSt" & _
        "yle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>Row" & _
        "FormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyl" & _
        "e>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><Selected" & _
        "InactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle" & _
        "></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><" & _
        "FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Fl" & _
        "at</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit" & _
        ">False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>Fa" & _
        "lse</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.CmbOficio.DesignTimeLayout = GridEXLayout2
        Me.CmbOficio.Location = New System.Drawing.Point(128, 24)
        Me.CmbOficio.Name = "CmbOficio"
        Me.CmbOficio.SelectedIndex = -1
        Me.CmbOficio.SelectedItem = Nothing
        Me.CmbOficio.Size = New System.Drawing.Size(128, 21)
        Me.CmbOficio.TabIndex = 3
        Me.CmbOficio.Value = Nothing
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 17)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Oficio"
        '
        'frmExportarAOperarios
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(322, 311)
        Me.Controls.Add(Me.FrmOficio)
        Me.Controls.Add(Me.FrmCategoria)
        Me.Controls.Add(Me.FrmOperarios)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.FrmAñoCalendario)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExportarAOperarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exportar Calendarios a Operarios"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.FrmAñoCalendario.ResumeLayout(False)
        Me.FrmOperarios.ResumeLayout(False)
        Me.FrmCategoria.ResumeLayout(False)
        Me.FrmOficio.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
