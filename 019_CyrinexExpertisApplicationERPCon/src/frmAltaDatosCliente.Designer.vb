<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAltaDatosCliente
    Inherits Engine.UI.FormBase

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAltaDatosCliente))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblRazonSocial = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDatosAlta = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblDescPais = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TxtFax = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtTelefono = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCP = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCP = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCif = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblIDPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCifCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons.suspendlayout()
        Me.FrmDatosAlta.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 386)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(484, 69)
        Me.PnlButtons.TabIndex = 9
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnAceptar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnAceptar.Location = New System.Drawing.Point(308, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(75, 56)
        Me.BtnAceptar.TabIndex = 13
        Me.BtnAceptar.Tag = "122"
        Me.BtnAceptar.Text = "Aceptar"
        Me.BtnAceptar.ToolTipText = "F11"
        Me.BtnAceptar.UseThemes = True
        Me.BtnAceptar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        Me.ImgList.Images.SetKeyName(2, "")
        Me.ImgList.Images.SetKeyName(3, "")
        Me.ImgList.Images.SetKeyName(4, "")
        Me.ImgList.Images.SetKeyName(5, "outbox.ico")
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnCancelar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnCancelar.Location = New System.Drawing.Point(396, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(75, 56)
        Me.BtnCancelar.TabIndex = 14
        Me.BtnCancelar.Tag = "123"
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.ToolTipText = "F12"
        Me.BtnCancelar.UseThemes = True
        Me.BtnCancelar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'LblRazonSocial
        '
        Me.LblRazonSocial.Location = New System.Drawing.Point(20, 34)
        Me.LblRazonSocial.Name = "LblRazonSocial"
        Me.LblRazonSocial.Size = New System.Drawing.Size(80, 13)
        Me.LblRazonSocial.TabIndex = 1
        Me.LblRazonSocial.Text = "Razón Social"
        '
        'FrmDatosAlta
        '
        Me.FrmDatosAlta.Controls.Add(Me.ULblDescPais)
        Me.FrmDatosAlta.Controls.Add(Me.AdvIDPais)
        Me.FrmDatosAlta.Controls.Add(Me.TxtFax)
        Me.FrmDatosAlta.Controls.Add(Me.LblFax)
        Me.FrmDatosAlta.Controls.Add(Me.TxtTelefono)
        Me.FrmDatosAlta.Controls.Add(Me.LblTelefono)
        Me.FrmDatosAlta.Controls.Add(Me.TxtPoblacion)
        Me.FrmDatosAlta.Controls.Add(Me.LblPoblacion)
        Me.FrmDatosAlta.Controls.Add(Me.TxtProvincia)
        Me.FrmDatosAlta.Controls.Add(Me.LblProvincia)
        Me.FrmDatosAlta.Controls.Add(Me.TxtCP)
        Me.FrmDatosAlta.Controls.Add(Me.LblCP)
        Me.FrmDatosAlta.Controls.Add(Me.TxtDireccion)
        Me.FrmDatosAlta.Controls.Add(Me.LblDireccion)
        Me.FrmDatosAlta.Controls.Add(Me.TxtCif)
        Me.FrmDatosAlta.Controls.Add(Me.TxtRazonSocial)
        Me.FrmDatosAlta.Controls.Add(Me.LblIDPais)
        Me.FrmDatosAlta.Controls.Add(Me.LblCifCliente)
        Me.FrmDatosAlta.Controls.Add(Me.LblRazonSocial)
        Me.FrmDatosAlta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosAlta.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosAlta.Name = "FrmDatosAlta"
        Me.FrmDatosAlta.Size = New System.Drawing.Size(484, 386)
        Me.FrmDatosAlta.TabIndex = 2
        Me.FrmDatosAlta.TabStop = False
        Me.FrmDatosAlta.Text = "Datos Cliente"
        '
        'ULblDescPais
        '
        Me.ULblDescPais.Location = New System.Drawing.Point(245, 107)
        Me.ULblDescPais.Name = "ULblDescPais"
        Me.ULblDescPais.Size = New System.Drawing.Size(215, 23)
        Me.ULblDescPais.TabIndex = 20
        '
        'AdvIDPais
        '
        Me.AdvIDPais.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescPais", Me.ULblDescPais)})
        Me.AdvIDPais.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDPais.EntityName = "Pais"
        Me.AdvIDPais.Location = New System.Drawing.Point(146, 107)
        Me.AdvIDPais.Name = "AdvIDPais"
        Me.AdvIDPais.SecondaryDataFields = "IDPais"
        Me.AdvIDPais.Size = New System.Drawing.Size(93, 23)
        Me.AdvIDPais.TabIndex = 2
        '
        'TxtFax
        '
        Me.TxtFax.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFax.Location = New System.Drawing.Point(146, 328)
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(314, 21)
        Me.TxtFax.TabIndex = 8
        '
        'LblFax
        '
        Me.LblFax.Location = New System.Drawing.Point(20, 333)
        Me.LblFax.Name = "LblFax"
        Me.LblFax.Size = New System.Drawing.Size(27, 13)
        Me.LblFax.TabIndex = 17
        Me.LblFax.Text = "Fax"
        '
        'TxtTelefono
        '
        Me.TxtTelefono.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTelefono.Location = New System.Drawing.Point(146, 294)
        Me.TxtTelefono.Name = "TxtTelefono"
        Me.TxtTelefono.Size = New System.Drawing.Size(314, 21)
        Me.TxtTelefono.TabIndex = 7
        '
        'LblTelefono
        '
        Me.LblTelefono.Location = New System.Drawing.Point(20, 298)
        Me.LblTelefono.Name = "LblTelefono"
        Me.LblTelefono.Size = New System.Drawing.Size(56, 13)
        Me.LblTelefono.TabIndex = 15
        Me.LblTelefono.Text = "Teléfono"
        '
        'TxtPoblacion
        '
        Me.TxtPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPoblacion.Location = New System.Drawing.Point(146, 258)
        Me.TxtPoblacion.Name = "TxtPoblacion"
        Me.TxtPoblacion.Size = New System.Drawing.Size(314, 21)
        Me.TxtPoblacion.TabIndex = 6
        '
        'LblPoblacion
        '
        Me.LblPoblacion.Location = New System.Drawing.Point(20, 262)
        Me.LblPoblacion.Name = "LblPoblacion"
        Me.LblPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.LblPoblacion.TabIndex = 13
        Me.LblPoblacion.Text = "Población"
        '
        'TxtProvincia
        '
        Me.TxtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.TxtProvincia.Location = New System.Drawing.Point(146, 220)
        Me.TxtProvincia.Name = "TxtProvincia"
        Me.TxtProvincia.Size = New System.Drawing.Size(314, 21)
        Me.TxtProvincia.TabIndex = 5
        '
        'LblProvincia
        '
        Me.LblProvincia.Location = New System.Drawing.Point(20, 224)
        Me.LblProvincia.Name = "LblProvincia"
        Me.LblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.LblProvincia.TabIndex = 11
        Me.LblProvincia.Text = "Provincia"
        '
        'TxtCP
        '
        Me.TxtCP.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCP.Location = New System.Drawing.Point(146, 183)
        Me.TxtCP.Name = "TxtCP"
        Me.TxtCP.Size = New System.Drawing.Size(314, 21)
        Me.TxtCP.TabIndex = 4
        '
        'LblCP
        '
        Me.LblCP.Location = New System.Drawing.Point(20, 187)
        Me.LblCP.Name = "LblCP"
        Me.LblCP.Size = New System.Drawing.Size(85, 13)
        Me.LblCP.TabIndex = 9
        Me.LblCP.Text = "Código Postal"
        '
        'TxtDireccion
        '
        Me.TxtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDireccion.Location = New System.Drawing.Point(146, 145)
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.Size = New System.Drawing.Size(314, 21)
        Me.TxtDireccion.TabIndex = 3
        '
        'LblDireccion
        '
        Me.LblDireccion.Location = New System.Drawing.Point(20, 149)
        Me.LblDireccion.Name = "LblDireccion"
        Me.LblDireccion.Size = New System.Drawing.Size(60, 13)
        Me.LblDireccion.TabIndex = 7
        Me.LblDireccion.Text = "Dirección"
        '
        'TxtCif
        '
        Me.TxtCif.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCif.Location = New System.Drawing.Point(146, 68)
        Me.TxtCif.Name = "TxtCif"
        Me.TxtCif.Size = New System.Drawing.Size(314, 21)
        Me.TxtCif.TabIndex = 1
        '
        'TxtRazonSocial
        '
        Me.TxtRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRazonSocial.Location = New System.Drawing.Point(146, 30)
        Me.TxtRazonSocial.Name = "TxtRazonSocial"
        Me.TxtRazonSocial.Size = New System.Drawing.Size(314, 21)
        Me.TxtRazonSocial.TabIndex = 0
        '
        'LblIDPais
        '
        Me.LblIDPais.Location = New System.Drawing.Point(20, 114)
        Me.LblIDPais.Name = "LblIDPais"
        Me.LblIDPais.Size = New System.Drawing.Size(30, 13)
        Me.LblIDPais.TabIndex = 3
        Me.LblIDPais.Text = "País"
        '
        'LblCifCliente
        '
        Me.LblCifCliente.Location = New System.Drawing.Point(20, 72)
        Me.LblCifCliente.Name = "LblCifCliente"
        Me.LblCifCliente.Size = New System.Drawing.Size(35, 13)
        Me.LblCifCliente.TabIndex = 2
        Me.LblCifCliente.Text = "C.I.F"
        '
        'frmAltaDatosCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 455)
        Me.Controls.Add(Me.FrmDatosAlta)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAltaDatosCliente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alta de Datos de Cliente"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmDatosAlta.ResumeLayout(False)
        Me.FrmDatosAlta.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents LblRazonSocial As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FrmDatosAlta As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents LblIDPais As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblCifCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtFax As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblFax As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtTelefono As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblTelefono As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtCP As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblCP As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblDireccion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtCif As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents TxtRazonSocial As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents ULblDescPais As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvIDPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ImgList As System.Windows.Forms.ImageList
    Public WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
End Class
