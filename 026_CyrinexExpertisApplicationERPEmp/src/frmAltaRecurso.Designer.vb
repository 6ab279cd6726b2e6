<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAltaRecurso
     Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cmbIDTipoActividad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbIDSituacionActividad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAltaRecurso))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FrmDatosCita = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.TxtCuentaPublica = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblDescEmpresaPublica = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblDescPublica = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ChkPublicar = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.LblRecurso = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvRecurso = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ULblDescRecurso = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.NtbDuracion = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblDuracion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtDescripcion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblDescripción = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxHora = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblHora = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ulbIDEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.advIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ulbIDOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulbDescSituacionActividad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulbDescTipoActividad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblIDTipoActividad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cmbIDTipoActividad = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblIDSituacionActividad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cmbIDSituacionActividad = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblIDOperario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtDescripcionPublica = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ntxNumPersonas = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblNumPersonas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.PnlButtons.suspendlayout()
        Me.FrmDatosCita.SuspendLayout()
        CType(Me.cmbIDTipoActividad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDSituacionActividad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 320)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(647, 47)
        Me.PnlButtons.TabIndex = 0
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(326, 5)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(89, 37)
        Me.BtnCancelar.TabIndex = 1
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(231, 5)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(89, 37)
        Me.BtnAceptar.TabIndex = 0
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmDatosCita
        '
        Me.FrmDatosCita.Controls.Add(Me.ntxNumPersonas)
        Me.FrmDatosCita.Controls.Add(Me.lblNumPersonas)
        Me.FrmDatosCita.Controls.Add(Me.TxtCuentaPublica)
        Me.FrmDatosCita.Controls.Add(Me.LblDescEmpresaPublica)
        Me.FrmDatosCita.Controls.Add(Me.LblDescPublica)
        Me.FrmDatosCita.Controls.Add(Me.ChkPublicar)
        Me.FrmDatosCita.Controls.Add(Me.LblRecurso)
        Me.FrmDatosCita.Controls.Add(Me.AdvRecurso)
        Me.FrmDatosCita.Controls.Add(Me.ULblDescRecurso)
        Me.FrmDatosCita.Controls.Add(Me.NtbDuracion)
        Me.FrmDatosCita.Controls.Add(Me.LblDuracion)
        Me.FrmDatosCita.Controls.Add(Me.TxtDescripcion)
        Me.FrmDatosCita.Controls.Add(Me.LblDescripción)
        Me.FrmDatosCita.Controls.Add(Me.cbxHora)
        Me.FrmDatosCita.Controls.Add(Me.lblHora)
        Me.FrmDatosCita.Controls.Add(Me.lblIDEmpresa)
        Me.FrmDatosCita.Controls.Add(Me.lblFecha)
        Me.FrmDatosCita.Controls.Add(Me.advIDEmpresa)
        Me.FrmDatosCita.Controls.Add(Me.cbxFecha)
        Me.FrmDatosCita.Controls.Add(Me.advIDOperario)
        Me.FrmDatosCita.Controls.Add(Me.ulbIDEmpresa)
        Me.FrmDatosCita.Controls.Add(Me.ulbIDOperario)
        Me.FrmDatosCita.Controls.Add(Me.ulbDescSituacionActividad)
        Me.FrmDatosCita.Controls.Add(Me.ulbDescTipoActividad)
        Me.FrmDatosCita.Controls.Add(Me.lblIDTipoActividad)
        Me.FrmDatosCita.Controls.Add(Me.cmbIDTipoActividad)
        Me.FrmDatosCita.Controls.Add(Me.lblIDSituacionActividad)
        Me.FrmDatosCita.Controls.Add(Me.cmbIDSituacionActividad)
        Me.FrmDatosCita.Controls.Add(Me.lblIDOperario)
        Me.FrmDatosCita.Controls.Add(Me.TxtDescripcionPublica)
        Me.FrmDatosCita.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosCita.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosCita.Name = "FrmDatosCita"
        Me.FrmDatosCita.Size = New System.Drawing.Size(647, 320)
        Me.FrmDatosCita.TabIndex = 0
        Me.FrmDatosCita.TabStop = False
        Me.FrmDatosCita.Text = "Datos Nueva Solicitud"
        '
        'TxtCuentaPublica
        '
        Me.TxtCuentaPublica.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCuentaPublica.Location = New System.Drawing.Point(447, 158)
        Me.TxtCuentaPublica.Name = "TxtCuentaPublica"
        Me.TxtCuentaPublica.Size = New System.Drawing.Size(191, 21)
        Me.TxtCuentaPublica.TabIndex = 10
        Me.TxtCuentaPublica.Visible = False
        '
        'LblDescEmpresaPublica
        '
        Me.LblDescEmpresaPublica.Location = New System.Drawing.Point(330, 162)
        Me.LblDescEmpresaPublica.Name = "LblDescEmpresaPublica"
        Me.LblDescEmpresaPublica.Size = New System.Drawing.Size(92, 13)
        Me.LblDescEmpresaPublica.TabIndex = 107
        Me.LblDescEmpresaPublica.Text = "Cuenta Pública"
        Me.LblDescEmpresaPublica.Visible = False
        '
        'LblDescPublica
        '
        Me.LblDescPublica.Location = New System.Drawing.Point(330, 186)
        Me.LblDescPublica.Name = "LblDescPublica"
        Me.LblDescPublica.Size = New System.Drawing.Size(117, 13)
        Me.LblDescPublica.TabIndex = 106
        Me.LblDescPublica.Text = "Descripción Pública"
        Me.LblDescPublica.Visible = False
        '
        'ChkPublicar
        '
        Me.ChkPublicar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPublicar.Location = New System.Drawing.Point(185, 155)
        Me.ChkPublicar.Name = "ChkPublicar"
        Me.ChkPublicar.Size = New System.Drawing.Size(75, 23)
        Me.ChkPublicar.TabIndex = 9
        Me.ChkPublicar.Text = "Publicar"
        '
        'LblRecurso
        '
        Me.LblRecurso.Location = New System.Drawing.Point(9, 54)
        Me.LblRecurso.Name = "LblRecurso"
        Me.LblRecurso.Size = New System.Drawing.Size(53, 13)
        Me.LblRecurso.TabIndex = 104
        Me.LblRecurso.Text = "Recurso"
        '
        'AdvRecurso
        '
        Me.AdvRecurso.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescRecurso", Me.ULblDescRecurso)})
        Me.AdvRecurso.DisabledBackColor = System.Drawing.Color.White
        Me.AdvRecurso.Enabled = False
        Me.AdvRecurso.EntityName = "Recurso"
        Me.AdvRecurso.Location = New System.Drawing.Point(84, 49)
        Me.AdvRecurso.Name = "AdvRecurso"
        Me.AdvRecurso.SecondaryDataFields = "IDRecurso"
        Me.AdvRecurso.Size = New System.Drawing.Size(90, 23)
        Me.AdvRecurso.TabIndex = 1
        '
        'ULblDescRecurso
        '
        Me.ULblDescRecurso.Location = New System.Drawing.Point(179, 49)
        Me.ULblDescRecurso.Name = "ULblDescRecurso"
        Me.ULblDescRecurso.Size = New System.Drawing.Size(460, 23)
        Me.ULblDescRecurso.TabIndex = 103
        '
        'NtbDuracion
        '
        Me.NtbDuracion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDuracion.Location = New System.Drawing.Point(84, 129)
        Me.NtbDuracion.Name = "NtbDuracion"
        Me.NtbDuracion.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.BlanksControlValueAndHasErrorSetToNothing
        Me.NtbDuracion.Size = New System.Drawing.Size(90, 21)
        Me.NtbDuracion.TabIndex = 4
        '
        'LblDuracion
        '
        Me.LblDuracion.Location = New System.Drawing.Point(9, 133)
        Me.LblDuracion.Name = "LblDuracion"
        Me.LblDuracion.Size = New System.Drawing.Size(58, 13)
        Me.LblDuracion.TabIndex = 101
        Me.LblDuracion.Text = "Duración"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescripcion.Location = New System.Drawing.Point(15, 202)
        Me.TxtDescripcion.Multiline = True
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(623, 110)
        Me.TxtDescripcion.TabIndex = 11
        '
        'LblDescripción
        '
        Me.LblDescripción.Location = New System.Drawing.Point(12, 186)
        Me.LblDescripción.Name = "LblDescripción"
        Me.LblDescripción.Size = New System.Drawing.Size(73, 13)
        Me.LblDescripción.TabIndex = 98
        Me.LblDescripción.Text = "Descripción"
        '
        'cbxHora
        '
        Me.cbxHora.CustomFormat = "#:00"
        Me.cbxHora.DateFormat = Janus.Windows.CalendarCombo.DateFormat.TimeOnly
        Me.cbxHora.DisabledBackColor = System.Drawing.Color.White
        Me.cbxHora.EditStyle = Janus.Windows.CalendarCombo.EditStyle.Standard
        Me.cbxHora.Location = New System.Drawing.Point(84, 104)
        Me.cbxHora.Name = "cbxHora"
        Me.cbxHora.ShowDropDown = False
        Me.cbxHora.Size = New System.Drawing.Size(90, 21)
        Me.cbxHora.TabIndex = 3
        '
        'lblHora
        '
        Me.lblHora.Location = New System.Drawing.Point(9, 109)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(34, 13)
        Me.lblHora.TabIndex = 30
        Me.lblHora.Text = "Hora"
        '
        'lblIDEmpresa
        '
        Me.lblIDEmpresa.Location = New System.Drawing.Point(182, 133)
        Me.lblIDEmpresa.Name = "lblIDEmpresa"
        Me.lblIDEmpresa.Size = New System.Drawing.Size(48, 13)
        Me.lblIDEmpresa.TabIndex = 93
        Me.lblIDEmpresa.Text = "Cuenta"
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(9, 82)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 29
        Me.lblFecha.Text = "Fecha"
        '
        'advIDEmpresa
        '
        Me.advIDEmpresa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEmpresa", Me.ulbIDEmpresa)})
        Me.advIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEmpresa.EntityName = "Empresa"
        Me.advIDEmpresa.Location = New System.Drawing.Point(241, 126)
        Me.advIDEmpresa.Name = "advIDEmpresa"
        Me.advIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.Size = New System.Drawing.Size(127, 23)
        Me.advIDEmpresa.TabIndex = 8
        '
        'ulbIDEmpresa
        '
        Me.ulbIDEmpresa.Location = New System.Drawing.Point(374, 126)
        Me.ulbIDEmpresa.Name = "ulbIDEmpresa"
        Me.ulbIDEmpresa.Size = New System.Drawing.Size(264, 23)
        Me.ulbIDEmpresa.TabIndex = 89
        '
        'cbxFecha
        '
        Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFecha.Location = New System.Drawing.Point(84, 78)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(90, 21)
        Me.cbxFecha.TabIndex = 2
        '
        'advIDOperario
        '
        Me.advIDOperario.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.ulbIDOperario)})
        Me.advIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperario.EntityName = "Operario"
        Me.advIDOperario.Location = New System.Drawing.Point(84, 22)
        Me.advIDOperario.Name = "advIDOperario"
        Me.advIDOperario.SecondaryDataFields = "IDOperario"
        Me.advIDOperario.Size = New System.Drawing.Size(90, 23)
        Me.advIDOperario.TabIndex = 0
        '
        'ulbIDOperario
        '
        Me.ulbIDOperario.Location = New System.Drawing.Point(179, 22)
        Me.ulbIDOperario.Name = "ulbIDOperario"
        Me.ulbIDOperario.Size = New System.Drawing.Size(460, 23)
        Me.ulbIDOperario.TabIndex = 92
        '
        'ulbDescSituacionActividad
        '
        TryDataBinding(Me.ulbDescSituacionActividad, New System.Windows.Forms.Binding("Text", Me.cmbIDSituacionActividad, "DescSituacionActividad", True))
        Me.ulbDescSituacionActividad.Location = New System.Drawing.Point(372, 102)
        Me.ulbDescSituacionActividad.Name = "ulbDescSituacionActividad"
        Me.ulbDescSituacionActividad.Size = New System.Drawing.Size(266, 21)
        Me.ulbDescSituacionActividad.TabIndex = 73
        '
        'ulbDescTipoActividad
        '
        TryDataBinding(Me.ulbDescTipoActividad, New System.Windows.Forms.Binding("Text", Me.cmbIDTipoActividad, "DescTipoActividad", True))
        Me.ulbDescTipoActividad.Location = New System.Drawing.Point(372, 78)
        Me.ulbDescTipoActividad.Name = "ulbDescTipoActividad"
        Me.ulbDescTipoActividad.Size = New System.Drawing.Size(266, 21)
        Me.ulbDescTipoActividad.TabIndex = 72
        '
        'lblIDTipoActividad
        '
        Me.lblIDTipoActividad.Location = New System.Drawing.Point(182, 82)
        Me.lblIDTipoActividad.Name = "lblIDTipoActividad"
        Me.lblIDTipoActividad.Size = New System.Drawing.Size(31, 13)
        Me.lblIDTipoActividad.TabIndex = 74
        Me.lblIDTipoActividad.Text = "Tipo"
        '
        'cmbIDTipoActividad
        '
        Me.cmbIDTipoActividad.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cmbIDTipoActividad_DesignTimeLayout.LayoutString = resources.GetString("cmbIDTipoActividad_DesignTimeLayout.LayoutString")
        Me.cmbIDTipoActividad.DesignTimeLayout = cmbIDTipoActividad_DesignTimeLayout
        Me.cmbIDTipoActividad.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDTipoActividad.DisplayMember = "IDTipoActividad"
        Me.cmbIDTipoActividad.EntityName = "TipoActividad"
        Me.cmbIDTipoActividad.Location = New System.Drawing.Point(241, 78)
        Me.cmbIDTipoActividad.Name = "cmbIDTipoActividad"
        Me.cmbIDTipoActividad.SelectedIndex = -1
        Me.cmbIDTipoActividad.SelectedItem = Nothing
        Me.cmbIDTipoActividad.Size = New System.Drawing.Size(125, 21)
        Me.cmbIDTipoActividad.TabIndex = 6
        Me.cmbIDTipoActividad.ValueMember = "IDTipoActividad"
        '
        'lblIDSituacionActividad
        '
        Me.lblIDSituacionActividad.Location = New System.Drawing.Point(182, 106)
        Me.lblIDSituacionActividad.Name = "lblIDSituacionActividad"
        Me.lblIDSituacionActividad.Size = New System.Drawing.Size(59, 13)
        Me.lblIDSituacionActividad.TabIndex = 75
        Me.lblIDSituacionActividad.Text = "Situación"
        '
        'cmbIDSituacionActividad
        '
        Me.cmbIDSituacionActividad.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cmbIDSituacionActividad_DesignTimeLayout.LayoutString = resources.GetString("cmbIDSituacionActividad_DesignTimeLayout.LayoutString")
        Me.cmbIDSituacionActividad.DesignTimeLayout = cmbIDSituacionActividad_DesignTimeLayout
        Me.cmbIDSituacionActividad.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDSituacionActividad.DisplayMember = "IDSituacionActividad"
        Me.cmbIDSituacionActividad.EntityName = "SituacionActividad"
        Me.cmbIDSituacionActividad.Location = New System.Drawing.Point(241, 102)
        Me.cmbIDSituacionActividad.Name = "cmbIDSituacionActividad"
        Me.cmbIDSituacionActividad.SelectedIndex = -1
        Me.cmbIDSituacionActividad.SelectedItem = Nothing
        Me.cmbIDSituacionActividad.Size = New System.Drawing.Size(125, 21)
        Me.cmbIDSituacionActividad.TabIndex = 7
        Me.cmbIDSituacionActividad.ValueMember = "IDSituacionActividad"
        '
        'lblIDOperario
        '
        Me.lblIDOperario.Location = New System.Drawing.Point(9, 27)
        Me.lblIDOperario.Name = "lblIDOperario"
        Me.lblIDOperario.Size = New System.Drawing.Size(66, 13)
        Me.lblIDOperario.TabIndex = 96
        Me.lblIDOperario.Text = "Solicitante"
        '
        'TxtDescripcionPublica
        '
        Me.TxtDescripcionPublica.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescripcionPublica.Location = New System.Drawing.Point(333, 202)
        Me.TxtDescripcionPublica.Multiline = True
        Me.TxtDescripcionPublica.Name = "TxtDescripcionPublica"
        Me.TxtDescripcionPublica.Size = New System.Drawing.Size(305, 110)
        Me.TxtDescripcionPublica.TabIndex = 12
        Me.TxtDescripcionPublica.Visible = False
        '
        'ntxNumPersonas
        '
        Me.ntxNumPersonas.DisabledBackColor = System.Drawing.Color.White
        Me.ntxNumPersonas.Location = New System.Drawing.Point(84, 154)
        Me.ntxNumPersonas.Name = "ntxNumPersonas"
        Me.ntxNumPersonas.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.BlanksControlValueAndHasErrorSetToNothing
        Me.ntxNumPersonas.Size = New System.Drawing.Size(90, 21)
        Me.ntxNumPersonas.TabIndex = 5
        '
        'lblNumPersonas
        '
        Me.lblNumPersonas.Location = New System.Drawing.Point(9, 158)
        Me.lblNumPersonas.Name = "lblNumPersonas"
        Me.lblNumPersonas.Size = New System.Drawing.Size(77, 13)
        Me.lblNumPersonas.TabIndex = 110
        Me.lblNumPersonas.Text = "Nº Personas"
        '
        'frmAltaRecurso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(647, 367)
        Me.Controls.Add(Me.FrmDatosCita)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAltaRecurso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alta Nueva Solicitud Recurso"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmDatosCita.ResumeLayout(False)
        Me.FrmDatosCita.PerformLayout()
        CType(Me.cmbIDTipoActividad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDSituacionActividad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmDatosCita As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ulbDescSituacionActividad As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescTipoActividad As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIDTipoActividad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbIDTipoActividad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblIDSituacionActividad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbIDSituacionActividad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblIDEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbIDEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbIDOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents cbxHora As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblHora As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents TxtDescripcion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDescripción As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbDuracion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblDuracion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblRecurso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvRecurso As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblDescRecurso As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ChkPublicar As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents LblDescPublica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDescripcionPublica As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtCuentaPublica As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDescEmpresaPublica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxNumPersonas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblNumPersonas As Cyrinex.Expertis.Engine.UI.Label
End Class
