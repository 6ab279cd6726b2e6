Imports Cyrinex.Expertis.Engine.UI
Partial Class frmExportarACentros
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents FrmAñoCalendario As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblCalendarioEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtAñoCalendario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FrmCentros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmSeccion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents AdvCentroDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvCentroHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCentroDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCentroHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbSeccion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FrmAñoCalendario = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtAñoCalendario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCalendarioEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmCentros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblCentroHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCentroDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCentroHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvCentroDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FrmSeccion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbSeccion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmAñoCalendario.SuspendLayout()
        Me.FrmCentros.SuspendLayout()
        Me.FrmSeccion.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrmAñoCalendario
        '
        Me.FrmAñoCalendario.Controls.Add(Me.TxtAñoCalendario)
        Me.FrmAñoCalendario.Controls.Add(Me.LblCalendarioEmpresa)
        Me.FrmAñoCalendario.Location = New System.Drawing.Point(8, 8)
        Me.FrmAñoCalendario.Name = "FrmAñoCalendario"
        Me.FrmAñoCalendario.Size = New System.Drawing.Size(304, 56)
        Me.FrmAñoCalendario.TabIndex = 0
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
        'FrmCentros
        '
        Me.FrmCentros.Controls.Add(Me.LblCentroHasta)
        Me.FrmCentros.Controls.Add(Me.LblCentroDesde)
        Me.FrmCentros.Controls.Add(Me.AdvCentroHasta)
        Me.FrmCentros.Controls.Add(Me.AdvCentroDesde)
        Me.FrmCentros.Location = New System.Drawing.Point(8, 64)
        Me.FrmCentros.Name = "FrmCentros"
        Me.FrmCentros.Size = New System.Drawing.Size(304, 88)
        Me.FrmCentros.TabIndex = 1
        Me.FrmCentros.TabStop = False
        Me.FrmCentros.Text = "Centros"
        '
        'LblCentroHasta
        '
        Me.LblCentroHasta.Location = New System.Drawing.Point(8, 56)
        Me.LblCentroHasta.Name = "LblCentroHasta"
        Me.LblCentroHasta.Size = New System.Drawing.Size(79, 17)
        Me.LblCentroHasta.TabIndex = 3
        Me.LblCentroHasta.Text = "Centro Hasta"
        '
        'LblCentroDesde
        '
        Me.LblCentroDesde.Location = New System.Drawing.Point(8, 24)
        Me.LblCentroDesde.Name = "LblCentroDesde"
        Me.LblCentroDesde.Size = New System.Drawing.Size(81, 17)
        Me.LblCentroDesde.TabIndex = 2
        Me.LblCentroDesde.Text = "Centro Desde"
        '
        'AdvCentroHasta
        '
        Me.AdvCentroHasta.DisplayField = "IDCentro"
        Me.AdvCentroHasta.EntityName = "Centro"
        Me.AdvCentroHasta.Location = New System.Drawing.Point(144, 56)
        Me.AdvCentroHasta.Name = "AdvCentroHasta"
        Me.AdvCentroHasta.SecondaryDataFields = "IDCentro"
        Me.AdvCentroHasta.Size = New System.Drawing.Size(120, 21)
        Me.AdvCentroHasta.TabIndex = 1
        Me.AdvCentroHasta.ViewName = "tbMaestroCentro"
        '
        'AdvCentroDesde
        '
        Me.AdvCentroDesde.DisplayField = "IDCentro"
        Me.AdvCentroDesde.EntityName = "Centro"
        Me.AdvCentroDesde.Location = New System.Drawing.Point(144, 24)
        Me.AdvCentroDesde.Name = "AdvCentroDesde"
        Me.AdvCentroDesde.SecondaryDataFields = "IDCentro"
        Me.AdvCentroDesde.Size = New System.Drawing.Size(120, 21)
        Me.AdvCentroDesde.TabIndex = 0
        Me.AdvCentroDesde.ViewName = "tbMaestroCentro"
        '
        'FrmSeccion
        '
        Me.FrmSeccion.Controls.Add(Me.CmbSeccion)
        Me.FrmSeccion.Controls.Add(Me.LblSeccion)
        Me.FrmSeccion.Location = New System.Drawing.Point(8, 152)
        Me.FrmSeccion.Name = "FrmSeccion"
        Me.FrmSeccion.Size = New System.Drawing.Size(304, 56)
        Me.FrmSeccion.TabIndex = 2
        Me.FrmSeccion.TabStop = False
        Me.FrmSeccion.Text = "Sección"
        '
        'CmbSeccion
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDSeccion""><Caption>ID Sección</Caption><DataMember>IDSeccion</DataMember><Key>IDSeccion</Key><Position>0</Position></Column0><Column1 ID=""DescSeccion""><Caption>Descripción</Caption><DataMember>DescSeccion</DataMember><Key>DescSeccion</Key><Position>1</Position><Width>150</Width></Column1></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>IDSeccion</DisplayMember><ValueMember>IDSeccion</ValueMember></GridEXLayoutData>"
        Me.CmbSeccion.DesignTimeLayout = GridEXLayout1
        Me.CmbSeccion.DisplayMember = "IDSeccion"
        Me.CmbSeccion.Location = New System.Drawing.Point(144, 24)
        Me.CmbSeccion.Name = "CmbSeccion"
        Me.CmbSeccion.SelectedIndex = -1
        Me.CmbSeccion.SelectedItem = Nothing
        Me.CmbSeccion.Size = New System.Drawing.Size(120, 21)
        Me.CmbSeccion.TabIndex = 2
        Me.CmbSeccion.Value = Nothing
        Me.CmbSeccion.ValueMember = "IDSeccion"
        '
        'LblSeccion
        '
        Me.LblSeccion.Location = New System.Drawing.Point(8, 24)
        Me.LblSeccion.Name = "LblSeccion"
        Me.LblSeccion.Size = New System.Drawing.Size(48, 17)
        Me.LblSeccion.TabIndex = 0
        Me.LblSeccion.Text = "Sección"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(128, 216)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(80, 32)
        Me.BtnAceptar.TabIndex = 3
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(224, 216)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(80, 32)
        Me.BtnCancelar.TabIndex = 4
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'frmExportarACentros
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(322, 255)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.FrmSeccion)
        Me.Controls.Add(Me.FrmCentros)
        Me.Controls.Add(Me.FrmAñoCalendario)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExportarACentros"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exportar Calendarios a Centros"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.FrmAñoCalendario.ResumeLayout(False)
        Me.FrmCentros.ResumeLayout(False)
        Me.FrmSeccion.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
