<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAltaCita
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cmbIDTipoActividad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDSituacionActividad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAltaCita))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatosCita = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblCampaña = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCampaña = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblCampaña = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.NtbDuracion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblDuracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDescPersona = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDPersona = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TxtDescripcion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDescripción = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxHora = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblHora = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaAlta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaAlta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblIDEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbIDEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblIDProducto = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDProducto = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbIDProducto = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbIDOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDPersona1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDescSituacionActividad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbDescTipoActividad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDTipoActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbIDTipoActividad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblIDSituacionActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbIDSituacionActividad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.PnlButtons.SuspendLayout()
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
        Me.PnlButtons.Location = New System.Drawing.Point(0, 352)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(647, 47)
        Me.PnlButtons.TabIndex = 13
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(326, 5)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(89, 37)
        Me.BtnCancelar.TabIndex = 15
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(231, 5)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(89, 37)
        Me.BtnAceptar.TabIndex = 14
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmDatosCita
        '
        Me.FrmDatosCita.Controls.Add(Me.LblCampaña)
        Me.FrmDatosCita.Controls.Add(Me.AdvCampaña)
        Me.FrmDatosCita.Controls.Add(Me.ULblCampaña)
        Me.FrmDatosCita.Controls.Add(Me.NtbDuracion)
        Me.FrmDatosCita.Controls.Add(Me.LblDuracion)
        Me.FrmDatosCita.Controls.Add(Me.ULblDescPersona)
        Me.FrmDatosCita.Controls.Add(Me.AdvIDPersona)
        Me.FrmDatosCita.Controls.Add(Me.TxtDescripcion)
        Me.FrmDatosCita.Controls.Add(Me.LblDescripción)
        Me.FrmDatosCita.Controls.Add(Me.cbxHora)
        Me.FrmDatosCita.Controls.Add(Me.lblHora)
        Me.FrmDatosCita.Controls.Add(Me.lblFechaAlta)
        Me.FrmDatosCita.Controls.Add(Me.cbxFechaAlta)
        Me.FrmDatosCita.Controls.Add(Me.lblIDEmpresa)
        Me.FrmDatosCita.Controls.Add(Me.lblFecha)
        Me.FrmDatosCita.Controls.Add(Me.advIDEmpresa)
        Me.FrmDatosCita.Controls.Add(Me.cbxFecha)
        Me.FrmDatosCita.Controls.Add(Me.lblIDProducto)
        Me.FrmDatosCita.Controls.Add(Me.advIDProducto)
        Me.FrmDatosCita.Controls.Add(Me.lblIDOperario)
        Me.FrmDatosCita.Controls.Add(Me.advIDOperario)
        Me.FrmDatosCita.Controls.Add(Me.lblIDPersona1)
        Me.FrmDatosCita.Controls.Add(Me.ulbIDEmpresa)
        Me.FrmDatosCita.Controls.Add(Me.ulbIDProducto)
        Me.FrmDatosCita.Controls.Add(Me.ulbIDOperario)
        Me.FrmDatosCita.Controls.Add(Me.ulbDescSituacionActividad)
        Me.FrmDatosCita.Controls.Add(Me.ulbDescTipoActividad)
        Me.FrmDatosCita.Controls.Add(Me.lblIDTipoActividad)
        Me.FrmDatosCita.Controls.Add(Me.cmbIDTipoActividad)
        Me.FrmDatosCita.Controls.Add(Me.lblIDSituacionActividad)
        Me.FrmDatosCita.Controls.Add(Me.cmbIDSituacionActividad)
        Me.FrmDatosCita.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosCita.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosCita.Name = "FrmDatosCita"
        Me.FrmDatosCita.Size = New System.Drawing.Size(647, 352)
        Me.FrmDatosCita.TabIndex = 0
        Me.FrmDatosCita.TabStop = False
        Me.FrmDatosCita.Text = "Datos Nueva Cita"
        '
        'LblCampaña
        '
        Me.LblCampaña.Location = New System.Drawing.Point(12, 125)
        Me.LblCampaña.Name = "LblCampaña"
        Me.LblCampaña.Size = New System.Drawing.Size(62, 13)
        Me.LblCampaña.TabIndex = 104
        Me.LblCampaña.Text = "Campaña"
        '
        'AdvCampaña
        '
        Me.AdvCampaña.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCampaña", Me.ULblCampaña)})
        Me.AdvCampaña.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCampaña.EntityName = "Campana"
        Me.AdvCampaña.Location = New System.Drawing.Point(75, 120)
        Me.AdvCampaña.Name = "AdvCampaña"
        Me.AdvCampaña.SecondaryDataFields = "IDCampaña"
        Me.AdvCampaña.Size = New System.Drawing.Size(96, 23)
        Me.AdvCampaña.TabIndex = 9
        '
        'ULblCampaña
        '
        Me.ULblCampaña.Location = New System.Drawing.Point(175, 120)
        Me.ULblCampaña.Name = "ULblCampaña"
        Me.ULblCampaña.Size = New System.Drawing.Size(463, 23)
        Me.ULblCampaña.TabIndex = 103
        '
        'NtbDuracion
        '
        Me.NtbDuracion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDuracion.Location = New System.Drawing.Point(535, 92)
        Me.NtbDuracion.Name = "NtbDuracion"
        Me.NtbDuracion.Size = New System.Drawing.Size(104, 21)
        Me.NtbDuracion.TabIndex = 8
        Me.NtbDuracion.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        '
        'LblDuracion
        '
        Me.LblDuracion.Location = New System.Drawing.Point(445, 96)
        Me.LblDuracion.Name = "LblDuracion"
        Me.LblDuracion.Size = New System.Drawing.Size(58, 13)
        Me.LblDuracion.TabIndex = 101
        Me.LblDuracion.Text = "Duración"
        '
        'ULblDescPersona
        '
        Me.ULblDescPersona.Location = New System.Drawing.Point(175, 178)
        Me.ULblDescPersona.Name = "ULblDescPersona"
        Me.ULblDescPersona.Size = New System.Drawing.Size(463, 23)
        Me.ULblDescPersona.TabIndex = 100
        '
        'AdvIDPersona
        '
        Me.AdvIDPersona.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("NombreCompleto", Me.ULblDescPersona)})
        Me.AdvIDPersona.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDPersona.EntityName = "EmpresaPersona"
        Me.AdvIDPersona.Location = New System.Drawing.Point(75, 178)
        Me.AdvIDPersona.Name = "AdvIDPersona"
        Me.AdvIDPersona.SecondaryDataFields = "IDPersona"
        Me.AdvIDPersona.Size = New System.Drawing.Size(96, 23)
        Me.AdvIDPersona.TabIndex = 11
        Me.AdvIDPersona.ViewName = "AdvEmpresaPersonaContacto"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescripcion.Location = New System.Drawing.Point(15, 223)
        Me.TxtDescripcion.Multiline = True
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(623, 124)
        Me.TxtDescripcion.TabIndex = 12
        '
        'LblDescripción
        '
        Me.LblDescripción.Location = New System.Drawing.Point(12, 207)
        Me.LblDescripción.Name = "LblDescripción"
        Me.LblDescripción.Size = New System.Drawing.Size(73, 13)
        Me.LblDescripción.TabIndex = 98
        Me.LblDescripción.Text = "Descripción"
        '
        'cbxHora
        '
        Me.cbxHora.CustomFormat = "#:00"
        Me.cbxHora.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Time
        Me.cbxHora.DisabledBackColor = System.Drawing.Color.White
        Me.cbxHora.EditStyle = Janus.Windows.CalendarCombo.EditStyle.Free
        Me.cbxHora.Location = New System.Drawing.Point(535, 65)
        Me.cbxHora.Name = "cbxHora"
        Me.cbxHora.ShowDropDown = False
        Me.cbxHora.Size = New System.Drawing.Size(104, 21)
        Me.cbxHora.TabIndex = 6
        '
        'lblHora
        '
        Me.lblHora.Location = New System.Drawing.Point(445, 70)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(34, 13)
        Me.lblHora.TabIndex = 30
        Me.lblHora.Text = "Hora"
        '
        'lblFechaAlta
        '
        Me.lblFechaAlta.Location = New System.Drawing.Point(445, 21)
        Me.lblFechaAlta.Name = "lblFechaAlta"
        Me.lblFechaAlta.Size = New System.Drawing.Size(84, 13)
        Me.lblFechaAlta.TabIndex = 28
        Me.lblFechaAlta.Text = "Fecha de Alta"
        '
        'cbxFechaAlta
        '
        Me.cbxFechaAlta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaAlta.Location = New System.Drawing.Point(535, 17)
        Me.cbxFechaAlta.Name = "cbxFechaAlta"
        Me.cbxFechaAlta.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaAlta.TabIndex = 2
        '
        'lblIDEmpresa
        '
        Me.lblIDEmpresa.Location = New System.Drawing.Point(12, 70)
        Me.lblIDEmpresa.Name = "lblIDEmpresa"
        Me.lblIDEmpresa.Size = New System.Drawing.Size(48, 13)
        Me.lblIDEmpresa.TabIndex = 93
        Me.lblIDEmpresa.Text = "Cuenta"
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(445, 45)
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
        Me.advIDEmpresa.Location = New System.Drawing.Point(76, 65)
        Me.advIDEmpresa.Name = "advIDEmpresa"
        Me.advIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.Size = New System.Drawing.Size(96, 23)
        Me.advIDEmpresa.TabIndex = 5
        '
        'ulbIDEmpresa
        '
        Me.ulbIDEmpresa.Location = New System.Drawing.Point(178, 65)
        Me.ulbIDEmpresa.Name = "ulbIDEmpresa"
        Me.ulbIDEmpresa.Size = New System.Drawing.Size(238, 23)
        Me.ulbIDEmpresa.TabIndex = 89
        '
        'cbxFecha
        '
        Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFecha.Location = New System.Drawing.Point(535, 41)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(104, 21)
        Me.cbxFecha.TabIndex = 4
        '
        'lblIDProducto
        '
        Me.lblIDProducto.Location = New System.Drawing.Point(13, 96)
        Me.lblIDProducto.Name = "lblIDProducto"
        Me.lblIDProducto.Size = New System.Drawing.Size(57, 13)
        Me.lblIDProducto.TabIndex = 95
        Me.lblIDProducto.Text = "Producto"
        '
        'advIDProducto
        '
        Me.advIDProducto.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescProducto", Me.ulbIDProducto)})
        Me.advIDProducto.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProducto.EntityName = "Producto"
        Me.advIDProducto.Location = New System.Drawing.Point(76, 91)
        Me.advIDProducto.Name = "advIDProducto"
        Me.advIDProducto.SecondaryDataFields = "IDProducto"
        Me.advIDProducto.Size = New System.Drawing.Size(96, 23)
        Me.advIDProducto.TabIndex = 7
        '
        'ulbIDProducto
        '
        Me.ulbIDProducto.Location = New System.Drawing.Point(176, 91)
        Me.ulbIDProducto.Name = "ulbIDProducto"
        Me.ulbIDProducto.Size = New System.Drawing.Size(240, 23)
        Me.ulbIDProducto.TabIndex = 91
        '
        'lblIDOperario
        '
        Me.lblIDOperario.Location = New System.Drawing.Point(12, 155)
        Me.lblIDOperario.Name = "lblIDOperario"
        Me.lblIDOperario.Size = New System.Drawing.Size(62, 13)
        Me.lblIDOperario.TabIndex = 96
        Me.lblIDOperario.Text = "Vendedor"
        '
        'advIDOperario
        '
        Me.advIDOperario.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.ulbIDOperario)})
        Me.advIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperario.EntityName = "Operario"
        Me.advIDOperario.Location = New System.Drawing.Point(75, 150)
        Me.advIDOperario.Name = "advIDOperario"
        Me.advIDOperario.SecondaryDataFields = "IDOperario"
        Me.advIDOperario.Size = New System.Drawing.Size(96, 23)
        Me.advIDOperario.TabIndex = 10
        '
        'ulbIDOperario
        '
        Me.ulbIDOperario.Location = New System.Drawing.Point(175, 150)
        Me.ulbIDOperario.Name = "ulbIDOperario"
        Me.ulbIDOperario.Size = New System.Drawing.Size(463, 23)
        Me.ulbIDOperario.TabIndex = 92
        '
        'lblIDPersona1
        '
        Me.lblIDPersona1.Location = New System.Drawing.Point(11, 183)
        Me.lblIDPersona1.Name = "lblIDPersona1"
        Me.lblIDPersona1.Size = New System.Drawing.Size(58, 13)
        Me.lblIDPersona1.TabIndex = 97
        Me.lblIDPersona1.Text = "Contacto"
        '
        'ulbDescSituacionActividad
        '
        TryDataBinding(Me.ulbDescSituacionActividad, New System.Windows.Forms.Binding("Text", Me.cmbIDSituacionActividad, "DescSituacionActividad", True))
        Me.ulbDescSituacionActividad.Location = New System.Drawing.Point(176, 41)
        Me.ulbDescSituacionActividad.Name = "ulbDescSituacionActividad"
        Me.ulbDescSituacionActividad.Size = New System.Drawing.Size(240, 21)
        Me.ulbDescSituacionActividad.TabIndex = 73
        '
        'ulbDescTipoActividad
        '
        TryDataBinding(Me.ulbDescTipoActividad, New System.Windows.Forms.Binding("Text", Me.cmbIDTipoActividad, "DescTipoActividad", True))
        Me.ulbDescTipoActividad.Location = New System.Drawing.Point(176, 17)
        Me.ulbDescTipoActividad.Name = "ulbDescTipoActividad"
        Me.ulbDescTipoActividad.Size = New System.Drawing.Size(240, 21)
        Me.ulbDescTipoActividad.TabIndex = 72
        '
        'lblIDTipoActividad
        '
        Me.lblIDTipoActividad.Location = New System.Drawing.Point(12, 17)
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
        Me.cmbIDTipoActividad.Location = New System.Drawing.Point(76, 17)
        Me.cmbIDTipoActividad.Name = "cmbIDTipoActividad"
        Me.cmbIDTipoActividad.SelectedIndex = -1
        Me.cmbIDTipoActividad.SelectedItem = Nothing
        Me.cmbIDTipoActividad.Size = New System.Drawing.Size(96, 21)
        Me.cmbIDTipoActividad.TabIndex = 1
        Me.cmbIDTipoActividad.ValueMember = "IDTipoActividad"
        '
        'lblIDSituacionActividad
        '
        Me.lblIDSituacionActividad.Location = New System.Drawing.Point(12, 41)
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
        Me.cmbIDSituacionActividad.Location = New System.Drawing.Point(76, 41)
        Me.cmbIDSituacionActividad.Name = "cmbIDSituacionActividad"
        Me.cmbIDSituacionActividad.SelectedIndex = -1
        Me.cmbIDSituacionActividad.SelectedItem = Nothing
        Me.cmbIDSituacionActividad.Size = New System.Drawing.Size(96, 21)
        Me.cmbIDSituacionActividad.TabIndex = 3
        Me.cmbIDSituacionActividad.ValueMember = "IDSituacionActividad"
        '
        'frmAltaCita
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(647, 399)
        Me.Controls.Add(Me.FrmDatosCita)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAltaCita"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alta Nueva Cita"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmDatosCita.ResumeLayout(False)
        Me.FrmDatosCita.PerformLayout()
        CType(Me.cmbIDTipoActividad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDSituacionActividad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Engine.UI.Panel
    Friend WithEvents BtnCancelar As Engine.UI.Button
    Friend WithEvents BtnAceptar As Engine.UI.Button
    Friend WithEvents FrmDatosCita As Engine.UI.Frame
    Friend WithEvents ulbDescSituacionActividad As Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescTipoActividad As Engine.UI.UnderLineLabel
    Friend WithEvents lblIDTipoActividad As Engine.UI.Label
    Friend WithEvents cmbIDTipoActividad As Engine.UI.ComboBox
    Friend WithEvents lblIDSituacionActividad As Engine.UI.Label
    Friend WithEvents cmbIDSituacionActividad As Engine.UI.ComboBox
    Friend WithEvents lblIDEmpresa As Engine.UI.Label
    Friend WithEvents advIDEmpresa As Engine.UI.AdvSearch
    Friend WithEvents lblIDProducto As Engine.UI.Label
    Friend WithEvents advIDProducto As Engine.UI.AdvSearch
    Friend WithEvents lblIDOperario As Engine.UI.Label
    Friend WithEvents advIDOperario As Engine.UI.AdvSearch
    Friend WithEvents lblIDPersona1 As Engine.UI.Label
    Friend WithEvents ulbIDEmpresa As Engine.UI.UnderLineLabel
    Friend WithEvents ulbIDProducto As Engine.UI.UnderLineLabel
    Friend WithEvents ulbIDOperario As Engine.UI.UnderLineLabel
    Friend WithEvents cbxHora As Engine.UI.CalendarBox
    Friend WithEvents lblHora As Engine.UI.Label
    Friend WithEvents lblFechaAlta As Engine.UI.Label
    Friend WithEvents cbxFechaAlta As Engine.UI.CalendarBox
    Friend WithEvents lblFecha As Engine.UI.Label
    Friend WithEvents cbxFecha As Engine.UI.CalendarBox
    Friend WithEvents TxtDescripcion As Engine.UI.TextBox
    Friend WithEvents LblDescripción As Engine.UI.Label
    Friend WithEvents ULblDescPersona As Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDPersona As Engine.UI.AdvSearch
    Friend WithEvents NtbDuracion As Engine.UI.NumericTextBox
    Friend WithEvents LblDuracion As Engine.UI.Label
    Friend WithEvents LblCampaña As Engine.UI.Label
    Friend WithEvents AdvCampaña As Engine.UI.AdvSearch
    Friend WithEvents ULblCampaña As Engine.UI.UnderLineLabel
End Class
