Partial Class frmConfigure
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents lblFechaIncio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblOperacionCritica As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents chkAcercar As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents btnCancel As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents clbFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cmbCritico As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents advCentro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblHora As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents clbHoraInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents chkAnimacion As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkAdelantar As Cyrinex.Expertis.Engine.UI.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cmbCritico_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConfigure))
        Me.lblFechaIncio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOperacionCritica = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbCritico = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.chkAcercar = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.advCentro = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chkAdelantar = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkAnimacion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.clbHoraInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblHora = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'lblFechaIncio
        '
        Me.lblFechaIncio.Location = New System.Drawing.Point(16, 24)
        Me.lblFechaIncio.Name = "lblFechaIncio"
        Me.lblFechaIncio.Size = New System.Drawing.Size(106, 17)
        Me.lblFechaIncio.TabIndex = 0
        Me.lblFechaIncio.Text = "Fecha Inicio Prog."
        '
        'lblOperacionCritica
        '
        Me.lblOperacionCritica.Location = New System.Drawing.Point(16, 64)
        Me.lblOperacionCritica.Name = "lblOperacionCritica"
        Me.lblOperacionCritica.Size = New System.Drawing.Size(133, 17)
        Me.lblOperacionCritica.TabIndex = 1
        Me.lblOperacionCritica.Text = "Seleccionar Op. Crítica"
        '
        'clbFechaInicio
        '
        Me.clbFechaInicio.Location = New System.Drawing.Point(160, 20)
        Me.clbFechaInicio.Name = "clbFechaInicio"
        Me.clbFechaInicio.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaInicio.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Centro Crítico"
        '
        'cmbCritico
        '
        cmbCritico_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.cmbCritico.DesignTimeLayout = cmbCritico_DesignTimeLayout
        Me.cmbCritico.Location = New System.Drawing.Point(160, 60)
        Me.cmbCritico.Name = "cmbCritico"
        Me.cmbCritico.SelectedIndex = -1
        Me.cmbCritico.SelectedItem = Nothing
        Me.cmbCritico.Size = New System.Drawing.Size(120, 21)
        Me.cmbCritico.TabIndex = 6
        Me.cmbCritico.Value = Nothing
        '
        'btnAceptar
        '
        Me.btnAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAceptar.Location = New System.Drawing.Point(80, 272)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.TabIndex = 7
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(232, 272)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancelar"
        '
        'chkAcercar
        '
        Me.chkAcercar.Location = New System.Drawing.Point(16, 184)
        Me.chkAcercar.Name = "chkAcercar"
        Me.chkAcercar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAcercar.Size = New System.Drawing.Size(144, 23)
        Me.chkAcercar.TabIndex = 9
        Me.chkAcercar.Text = "Acercar a Última Op"
        Me.chkAcercar.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'advCentro
        '
        Me.advCentro.DisplayField = "IdCentro"
        Me.advCentro.EntityName = "Centro"
        Me.advCentro.Location = New System.Drawing.Point(160, 100)
        Me.advCentro.Name = "advCentro"
        Me.advCentro.Size = New System.Drawing.Size(75, 23)
        Me.advCentro.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkAdelantar)
        Me.Panel1.Controls.Add(Me.chkAnimacion)
        Me.Panel1.Controls.Add(Me.clbHoraInicio)
        Me.Panel1.Controls.Add(Me.lblHora)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnAceptar)
        Me.Panel1.Controls.Add(Me.chkAcercar)
        Me.Panel1.Controls.Add(Me.advCentro)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblOperacionCritica)
        Me.Panel1.Controls.Add(Me.lblFechaIncio)
        Me.Panel1.Controls.Add(Me.clbFechaInicio)
        Me.Panel1.Controls.Add(Me.cmbCritico)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(392, 312)
        Me.Panel1.TabIndex = 12
        '
        'chkAdelantar
        '
        Me.chkAdelantar.Location = New System.Drawing.Point(16, 144)
        Me.chkAdelantar.Name = "chkAdelantar"
        Me.chkAdelantar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAdelantar.Size = New System.Drawing.Size(128, 23)
        Me.chkAdelantar.TabIndex = 14
        Me.chkAdelantar.Text = "Adelantar Inicio Of"
        Me.chkAdelantar.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'chkAnimacion
        '
        Me.chkAnimacion.Location = New System.Drawing.Point(16, 224)
        Me.chkAnimacion.Name = "chkAnimacion"
        Me.chkAnimacion.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAnimacion.Size = New System.Drawing.Size(112, 23)
        Me.chkAnimacion.TabIndex = 13
        Me.chkAnimacion.Text = "Ver Animación"
        Me.chkAnimacion.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'clbHoraInicio
        '
        Me.clbHoraInicio.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Time
        Me.clbHoraInicio.Location = New System.Drawing.Point(310, 20)
        Me.clbHoraInicio.Name = "clbHoraInicio"
        Me.clbHoraInicio.ShowDropDown = False
        Me.clbHoraInicio.ShowUpDown = True
        Me.clbHoraInicio.Size = New System.Drawing.Size(75, 21)
        Me.clbHoraInicio.TabIndex = 12
        '
        'lblHora
        '
        Me.lblHora.Location = New System.Drawing.Point(272, 24)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(31, 17)
        Me.lblHora.TabIndex = 11
        Me.lblHora.Text = "Hora"
        '
        'frmConfigure
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(392, 312)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigure"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurar Programación"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
