Partial Class FrmAltaDocumento

    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbUrlDestino As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbScan As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbUrlOrigen As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDescTipoDocumento As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents txtEstado As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cbxFechaAlta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents chkSoloLectura As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkDenominar As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblFechaAlta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblURLDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtURLDestino As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblURLOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtURL As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblIDTipoDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDTipoDocumento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDescDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescDocumento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents GridPropiedades As Cyrinex.Expertis.Engine.UI.Grid
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAltaDocumento))
        Dim GridPropiedades_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtEstado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmbUrlDestino = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbScan = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbUrlOrigen = New Cyrinex.Expertis.Engine.UI.Button
        Me.chkSoloLectura = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkDenominar = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaAlta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaAlta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblURLDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtURLDestino = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblURLOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtURL = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIDTipoDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDescTipoDocumento = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDTipoDocumento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtDescDocumento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.GridPropiedades = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlButtons.suspendlayout()
        Me.pnlTop.suspendlayout()
        CType(Me.GridPropiedades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        Me.ImgList.Images.SetKeyName(2, "")
        Me.ImgList.Images.SetKeyName(3, "")
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.cmbCancelar)
        Me.PnlButtons.Controls.Add(Me.CmbAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 325)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(605, 40)
        Me.PnlButtons.TabIndex = 13
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(305, 6)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 14
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(205, 6)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 13
        Me.CmbAceptar.Text = "Aceptar"
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.txtEstado)
        Me.pnlTop.Controls.Add(Me.cmbUrlDestino)
        Me.pnlTop.Controls.Add(Me.CmbScan)
        Me.pnlTop.Controls.Add(Me.cmbUrlOrigen)
        Me.pnlTop.Controls.Add(Me.chkSoloLectura)
        Me.pnlTop.Controls.Add(Me.chkDenominar)
        Me.pnlTop.Controls.Add(Me.LblEstado)
        Me.pnlTop.Controls.Add(Me.lblFechaAlta)
        Me.pnlTop.Controls.Add(Me.cbxFechaAlta)
        Me.pnlTop.Controls.Add(Me.lblURLDestino)
        Me.pnlTop.Controls.Add(Me.txtURLDestino)
        Me.pnlTop.Controls.Add(Me.lblURLOrigen)
        Me.pnlTop.Controls.Add(Me.txtURL)
        Me.pnlTop.Controls.Add(Me.lblIDTipoDocumento)
        Me.pnlTop.Controls.Add(Me.LblDescTipoDocumento)
        Me.pnlTop.Controls.Add(Me.AdvIDTipoDocumento)
        Me.pnlTop.Controls.Add(Me.txtDescDocumento)
        Me.pnlTop.Controls.Add(Me.lblDescDocumento)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(605, 128)
        Me.pnlTop.TabIndex = 14
        '
        'txtEstado
        '
        Me.txtEstado.DisabledBackColor = System.Drawing.Color.White
        Me.txtEstado.Enabled = False
        Me.txtEstado.Location = New System.Drawing.Point(464, 102)
        Me.txtEstado.Name = "txtEstado"
        Me.txtEstado.Size = New System.Drawing.Size(136, 21)
        Me.txtEstado.TabIndex = 11
        '
        'cmbUrlDestino
        '
        Me.cmbUrlDestino.ImageIndex = 0
        Me.cmbUrlDestino.ImageList = Me.ImgList
        Me.cmbUrlDestino.Location = New System.Drawing.Point(412, 78)
        Me.cmbUrlDestino.Name = "cmbUrlDestino"
        Me.cmbUrlDestino.Size = New System.Drawing.Size(21, 21)
        Me.cmbUrlDestino.TabIndex = 7
        '
        'CmbScan
        '
        Me.CmbScan.ImageIndex = 3
        Me.CmbScan.ImageList = Me.ImgList
        Me.CmbScan.Location = New System.Drawing.Point(437, 54)
        Me.CmbScan.Name = "CmbScan"
        Me.CmbScan.Size = New System.Drawing.Size(21, 21)
        Me.CmbScan.TabIndex = 5
        '
        'cmbUrlOrigen
        '
        Me.cmbUrlOrigen.ImageIndex = 0
        Me.cmbUrlOrigen.ImageList = Me.ImgList
        Me.cmbUrlOrigen.Location = New System.Drawing.Point(412, 54)
        Me.cmbUrlOrigen.Name = "cmbUrlOrigen"
        Me.cmbUrlOrigen.Size = New System.Drawing.Size(21, 21)
        Me.cmbUrlOrigen.TabIndex = 4
        '
        'chkSoloLectura
        '
        Me.TryDataBinding(Me.chkSoloLectura, New System.Windows.Forms.Binding("BindableValue", Me.AdvIDTipoDocumento, "SoloLectura", True))
        Me.chkSoloLectura.Enabled = False
        Me.chkSoloLectura.Location = New System.Drawing.Point(437, 30)
        Me.chkSoloLectura.Name = "chkSoloLectura"
        Me.chkSoloLectura.Size = New System.Drawing.Size(163, 19)
        Me.chkSoloLectura.TabIndex = 2
        Me.chkSoloLectura.Text = "Solo Lectura"
        '
        'chkDenominar
        '
        Me.TryDataBinding(Me.chkDenominar, New System.Windows.Forms.Binding("BindableValue", Me.AdvIDTipoDocumento, "NombreComoDesc", True))
        Me.chkDenominar.Location = New System.Drawing.Point(437, 78)
        Me.chkDenominar.Name = "chkDenominar"
        Me.chkDenominar.Size = New System.Drawing.Size(163, 19)
        Me.chkDenominar.TabIndex = 8
        Me.chkDenominar.Text = "Nombrar con descripción"
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(416, 102)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(45, 13)
        Me.LblEstado.TabIndex = 31
        Me.LblEstado.Text = "Estado"
        '
        'lblFechaAlta
        '
        Me.lblFechaAlta.Location = New System.Drawing.Point(5, 102)
        Me.lblFechaAlta.Name = "lblFechaAlta"
        Me.lblFechaAlta.Size = New System.Drawing.Size(66, 13)
        Me.lblFechaAlta.TabIndex = 34
        Me.lblFechaAlta.Text = "Fecha Alta"
        '
        'cbxFechaAlta
        '
        Me.TryDataBinding(Me.cbxFechaAlta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAlta", True))
        Me.cbxFechaAlta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaAlta.Location = New System.Drawing.Point(112, 102)
        Me.cbxFechaAlta.Name = "cbxFechaAlta"
        Me.cbxFechaAlta.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaAlta.TabIndex = 9
        '
        'lblURLDestino
        '
        Me.lblURLDestino.Location = New System.Drawing.Point(5, 78)
        Me.lblURLDestino.Name = "lblURLDestino"
        Me.lblURLDestino.Size = New System.Drawing.Size(100, 13)
        Me.lblURLDestino.TabIndex = 35
        Me.lblURLDestino.Text = "Carpeta Destino"
        '
        'txtURLDestino
        '
        Me.TryDataBinding(Me.txtURLDestino, New System.Windows.Forms.Binding("Text", Me, "URLDestino", True))
        Me.txtURLDestino.DisabledBackColor = System.Drawing.Color.White
        Me.txtURLDestino.Location = New System.Drawing.Point(112, 78)
        Me.txtURLDestino.Name = "txtURLDestino"
        Me.txtURLDestino.Size = New System.Drawing.Size(296, 21)
        Me.txtURLDestino.TabIndex = 6
        '
        'lblURLOrigen
        '
        Me.lblURLOrigen.Location = New System.Drawing.Point(5, 54)
        Me.lblURLOrigen.Name = "lblURLOrigen"
        Me.lblURLOrigen.Size = New System.Drawing.Size(92, 13)
        Me.lblURLOrigen.TabIndex = 36
        Me.lblURLOrigen.Text = "Archivo Origen"
        '
        'txtURL
        '
        Me.TryDataBinding(Me.txtURL, New System.Windows.Forms.Binding("Text", Me, "URL", True))
        Me.txtURL.DisabledBackColor = System.Drawing.Color.White
        Me.txtURL.Location = New System.Drawing.Point(112, 54)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(296, 21)
        Me.txtURL.TabIndex = 3
        '
        'lblIDTipoDocumento
        '
        Me.lblIDTipoDocumento.Location = New System.Drawing.Point(5, 30)
        Me.lblIDTipoDocumento.Name = "lblIDTipoDocumento"
        Me.lblIDTipoDocumento.Size = New System.Drawing.Size(100, 13)
        Me.lblIDTipoDocumento.TabIndex = 37
        Me.lblIDTipoDocumento.Text = "Tipo Documento"
        '
        'LblDescTipoDocumento
        '
        Me.LblDescTipoDocumento.Location = New System.Drawing.Point(192, 30)
        Me.LblDescTipoDocumento.Name = "LblDescTipoDocumento"
        Me.LblDescTipoDocumento.Size = New System.Drawing.Size(216, 21)
        Me.LblDescTipoDocumento.TabIndex = 38
        Me.LblDescTipoDocumento.UseMnemonic = False
        '
        'AdvIDTipoDocumento
        '
        Me.AdvIDTipoDocumento.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipoDocuemnto", Me.LblDescTipoDocumento)})
        Me.TryDataBinding(Me.AdvIDTipoDocumento, New System.Windows.Forms.Binding("Text", Me, "IdTipoDocumento", True))
        Me.AdvIDTipoDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoDocumento.EntityName = "DcmTipoDocumento"
        Me.AdvIDTipoDocumento.Location = New System.Drawing.Point(112, 30)
        Me.AdvIDTipoDocumento.Name = "AdvIDTipoDocumento"
        Me.AdvIDTipoDocumento.PrimaryDataFields = "IdTipoDocumento"
        Me.AdvIDTipoDocumento.SecondaryDataFields = "IdTipoDocumento"
        Me.AdvIDTipoDocumento.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDTipoDocumento.TabIndex = 1
        '
        'txtDescDocumento
        '
        Me.TryDataBinding(Me.txtDescDocumento, New System.Windows.Forms.Binding("Text", Me, "DescDocumento", True))
        Me.txtDescDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescDocumento.Location = New System.Drawing.Point(112, 6)
        Me.txtDescDocumento.Name = "txtDescDocumento"
        Me.txtDescDocumento.Size = New System.Drawing.Size(488, 21)
        Me.txtDescDocumento.TabIndex = 0
        '
        'lblDescDocumento
        '
        Me.lblDescDocumento.Location = New System.Drawing.Point(5, 6)
        Me.lblDescDocumento.Name = "lblDescDocumento"
        Me.lblDescDocumento.Size = New System.Drawing.Size(108, 13)
        Me.lblDescDocumento.TabIndex = 40
        Me.lblDescDocumento.Text = "Desc. Documento"
        '
        'GridPropiedades
        '
        Me.GridPropiedades.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridPropiedades.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridPropiedades_DesignTimeLayout.LayoutString = resources.GetString("GridPropiedades_DesignTimeLayout.LayoutString")
        Me.GridPropiedades.DesignTimeLayout = GridPropiedades_DesignTimeLayout
        Me.GridPropiedades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPropiedades.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridPropiedades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPropiedades.EntityName = "DcmPropiedadValor"
        Me.GridPropiedades.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridPropiedades.Location = New System.Drawing.Point(0, 128)
        Me.GridPropiedades.Name = "GridPropiedades"
        Me.GridPropiedades.PrimaryDataFields = ""
        Me.GridPropiedades.RequeryManually = True
        Me.GridPropiedades.SecondaryDataFields = ""
        Me.GridPropiedades.Size = New System.Drawing.Size(605, 197)
        Me.GridPropiedades.TabIndex = 12
        Me.GridPropiedades.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridPropiedades.ViewName = "vfrmAltaDocPropiedades"
        '
        'FrmAltaDocumento
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(605, 365)
        Me.Controls.Add(Me.GridPropiedades)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.PnlButtons)
        Me.EntityName = "DcmMaestroDocumento"
        Me.MinimizeBox = False
        Me.Name = "FrmAltaDocumento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alta de Documentos"
        Me.ViewName = "frmMntoMaestroDocumentos"
        Me.PnlButtons.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.GridPropiedades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
