<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfiguracion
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfiguracion))
        Me.ImgList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlConfigTPV = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmMovCaja = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnAltaMovCaja = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatosTicket = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtTipoDocumento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDAlbaran = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.lblTicket = New Cyrinex.Expertis.Engine.UI.Label
        Me.chbTicket = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FrmDatosTienda = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblDescTienda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.TxtCaja = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDCentroGestion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTienda = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmConfig = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ChkButtons = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.cbVisor = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.cbCaja = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.PnlButtons.suspendlayout()
        Me.PnlConfigTPV.suspendlayout()
        Me.FrmMovCaja.SuspendLayout()
        Me.FrmDatosTicket.SuspendLayout()
        Me.FrmDatosTienda.SuspendLayout()
        Me.FrmConfig.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImgList1
        '
        Me.ImgList1.ImageStream = CType(resources.GetObject("ImgList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList1.Images.SetKeyName(0, "check2.ico")
        Me.ImgList1.Images.SetKeyName(1, "delete2.ico")
        Me.ImgList1.Images.SetKeyName(2, "xTPVCaja.ico")
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 251)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(546, 70)
        Me.PnlButtons.TabIndex = 14
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageHorizontalAlignment = CType(1, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList1
        Me.BtnAceptar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnAceptar.ImageVerticalAlignment = CType(4, Janus.Windows.EditControls.ImageVerticalAlignment)
        Me.BtnAceptar.Location = New System.Drawing.Point(375, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(75, 56)
        Me.BtnAceptar.TabIndex = 15
        Me.BtnAceptar.Text = "&Aceptar (F11)"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageHorizontalAlignment = CType(1, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList1
        Me.BtnCancelar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnCancelar.ImageVerticalAlignment = CType(4, Janus.Windows.EditControls.ImageVerticalAlignment)
        Me.BtnCancelar.Location = New System.Drawing.Point(463, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(75, 56)
        Me.BtnCancelar.TabIndex = 16
        Me.BtnCancelar.Text = "&Cancelar (F12)"
        '
        'PnlConfigTPV
        '
        Me.PnlConfigTPV.Controls.Add(Me.FrmMovCaja)
        Me.PnlConfigTPV.Controls.Add(Me.FrmDatosTicket)
        Me.PnlConfigTPV.Controls.Add(Me.FrmDatosTienda)
        Me.PnlConfigTPV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlConfigTPV.Location = New System.Drawing.Point(0, 48)
        Me.PnlConfigTPV.Name = "PnlConfigTPV"
        Me.PnlConfigTPV.Size = New System.Drawing.Size(546, 203)
        Me.PnlConfigTPV.TabIndex = 3
        '
        'FrmMovCaja
        '
        Me.FrmMovCaja.Controls.Add(Me.BtnAltaMovCaja)
        Me.FrmMovCaja.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmMovCaja.Location = New System.Drawing.Point(0, 118)
        Me.FrmMovCaja.Name = "FrmMovCaja"
        Me.FrmMovCaja.Size = New System.Drawing.Size(546, 83)
        Me.FrmMovCaja.TabIndex = 12
        Me.FrmMovCaja.TabStop = False
        Me.FrmMovCaja.Text = "Movimientos de Caja"
        '
        'BtnAltaMovCaja
        '
        Me.BtnAltaMovCaja.ImageHorizontalAlignment = CType(1, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.BtnAltaMovCaja.ImageIndex = 2
        Me.BtnAltaMovCaja.ImageList = Me.ImgList1
        Me.BtnAltaMovCaja.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnAltaMovCaja.ImageVerticalAlignment = CType(4, Janus.Windows.EditControls.ImageVerticalAlignment)
        Me.BtnAltaMovCaja.Location = New System.Drawing.Point(8, 20)
        Me.BtnAltaMovCaja.Name = "BtnAltaMovCaja"
        Me.BtnAltaMovCaja.Size = New System.Drawing.Size(146, 56)
        Me.BtnAltaMovCaja.TabIndex = 13
        Me.BtnAltaMovCaja.Text = "Generar &Movimiento Caja"
        '
        'FrmDatosTicket
        '
        Me.FrmDatosTicket.Controls.Add(Me.txtTipoDocumento)
        Me.FrmDatosTicket.Controls.Add(Me.lblDocumento)
        Me.FrmDatosTicket.Controls.Add(Me.txtIDAlbaran)
        Me.FrmDatosTicket.Controls.Add(Me.lblTicket)
        Me.FrmDatosTicket.Controls.Add(Me.chbTicket)
        Me.FrmDatosTicket.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatosTicket.Location = New System.Drawing.Point(0, 67)
        Me.FrmDatosTicket.Name = "FrmDatosTicket"
        Me.FrmDatosTicket.Size = New System.Drawing.Size(546, 51)
        Me.FrmDatosTicket.TabIndex = 8
        Me.FrmDatosTicket.TabStop = False
        Me.FrmDatosTicket.Text = "Datos Ticket/Albarán"
        '
        'txtTipoDocumento
        '
        Me.txtTipoDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.txtTipoDocumento.Enabled = False
        Me.txtTipoDocumento.Location = New System.Drawing.Point(330, 20)
        Me.txtTipoDocumento.Name = "txtTipoDocumento"
        Me.txtTipoDocumento.Size = New System.Drawing.Size(120, 21)
        Me.txtTipoDocumento.TabIndex = 10
        '
        'lblDocumento
        '
        Me.lblDocumento.Location = New System.Drawing.Point(248, 24)
        Me.lblDocumento.Name = "lblDocumento"
        Me.lblDocumento.Size = New System.Drawing.Size(72, 13)
        Me.lblDocumento.TabIndex = 19
        Me.lblDocumento.Text = "Documento"
        '
        'txtIDAlbaran
        '
        Me.txtIDAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDAlbaran.Enabled = False
        Me.txtIDAlbaran.Location = New System.Drawing.Point(79, 20)
        Me.txtIDAlbaran.Name = "txtIDAlbaran"
        Me.txtIDAlbaran.Size = New System.Drawing.Size(151, 23)
        Me.txtIDAlbaran.TabIndex = 9
        '
        'lblTicket
        '
        Me.lblTicket.Location = New System.Drawing.Point(5, 24)
        Me.lblTicket.Name = "lblTicket"
        Me.lblTicket.Size = New System.Drawing.Size(59, 13)
        Me.lblTicket.TabIndex = 16
        Me.lblTicket.Text = "Nº Ticket"
        '
        'chbTicket
        '
        Me.chbTicket.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chbTicket.Location = New System.Drawing.Point(465, 18)
        Me.chbTicket.Name = "chbTicket"
        Me.chbTicket.Size = New System.Drawing.Size(73, 23)
        Me.chbTicket.TabIndex = 11
        Me.chbTicket.Text = "Ticket"
        '
        'FrmDatosTienda
        '
        Me.FrmDatosTienda.Controls.Add(Me.ULblDescTienda)
        Me.FrmDatosTienda.Controls.Add(Me.TxtCaja)
        Me.FrmDatosTienda.Controls.Add(Me.LblCaja)
        Me.FrmDatosTienda.Controls.Add(Me.txtIDCentroGestion)
        Me.FrmDatosTienda.Controls.Add(Me.lblTienda)
        Me.FrmDatosTienda.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatosTienda.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosTienda.Name = "FrmDatosTienda"
        Me.FrmDatosTienda.Size = New System.Drawing.Size(546, 67)
        Me.FrmDatosTienda.TabIndex = 5
        Me.FrmDatosTienda.TabStop = False
        Me.FrmDatosTienda.Text = "Datos Tienda"
        '
        'ULblDescTienda
        '
        Me.ULblDescTienda.Location = New System.Drawing.Point(303, 11)
        Me.ULblDescTienda.Name = "ULblDescTienda"
        Me.ULblDescTienda.Size = New System.Drawing.Size(235, 23)
        Me.ULblDescTienda.TabIndex = 52
        '
        'TxtCaja
        '
        Me.TxtCaja.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCaja.Enabled = False
        Me.TxtCaja.Location = New System.Drawing.Point(135, 38)
        Me.TxtCaja.Name = "TxtCaja"
        Me.TxtCaja.Size = New System.Drawing.Size(151, 21)
        Me.TxtCaja.TabIndex = 7
        '
        'LblCaja
        '
        Me.LblCaja.Location = New System.Drawing.Point(6, 42)
        Me.LblCaja.Name = "LblCaja"
        Me.LblCaja.Size = New System.Drawing.Size(124, 13)
        Me.LblCaja.TabIndex = 47
        Me.LblCaja.Text = "Caja (Terminal TPV)"
        '
        'txtIDCentroGestion
        '
        Me.txtIDCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDCentroGestion.Enabled = False
        Me.txtIDCentroGestion.Location = New System.Drawing.Point(135, 13)
        Me.txtIDCentroGestion.Name = "txtIDCentroGestion"
        Me.txtIDCentroGestion.Size = New System.Drawing.Size(151, 21)
        Me.txtIDCentroGestion.TabIndex = 6
        '
        'lblTienda
        '
        Me.lblTienda.Location = New System.Drawing.Point(6, 17)
        Me.lblTienda.Name = "lblTienda"
        Me.lblTienda.Size = New System.Drawing.Size(45, 13)
        Me.lblTienda.TabIndex = 2
        Me.lblTienda.Text = "Tienda"
        '
        'FrmConfig
        '
        Me.FrmConfig.Controls.Add(Me.ChkButtons)
        Me.FrmConfig.Controls.Add(Me.cbVisor)
        Me.FrmConfig.Controls.Add(Me.cbCaja)
        Me.FrmConfig.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmConfig.Location = New System.Drawing.Point(0, 0)
        Me.FrmConfig.Name = "FrmConfig"
        Me.FrmConfig.Size = New System.Drawing.Size(546, 48)
        Me.FrmConfig.TabIndex = 1
        Me.FrmConfig.TabStop = False
        Me.FrmConfig.Text = "Configuración"
        '
        'ChkButtons
        '
        Me.ChkButtons.Location = New System.Drawing.Point(330, 20)
        Me.ChkButtons.Name = "ChkButtons"
        Me.ChkButtons.Size = New System.Drawing.Size(93, 23)
        Me.ChkButtons.TabIndex = 4
        Me.ChkButtons.Text = "Botones"
        '
        'cbVisor
        '
        Me.cbVisor.Location = New System.Drawing.Point(12, 20)
        Me.cbVisor.Name = "cbVisor"
        Me.cbVisor.Size = New System.Drawing.Size(94, 23)
        Me.cbVisor.TabIndex = 2
        Me.cbVisor.Text = "Visor Activo"
        '
        'cbCaja
        '
        Me.cbCaja.Location = New System.Drawing.Point(165, 20)
        Me.cbCaja.Name = "cbCaja"
        Me.cbCaja.Size = New System.Drawing.Size(93, 23)
        Me.cbCaja.TabIndex = 3
        Me.cbCaja.Text = "Caja Activa"
        '
        'frmConfiguracion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(546, 321)
        Me.Controls.Add(Me.PnlConfigTPV)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.FrmConfig)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfiguracion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración TPV"
        Me.PnlButtons.ResumeLayout(False)
        Me.PnlConfigTPV.ResumeLayout(False)
        Me.FrmMovCaja.ResumeLayout(False)
        Me.FrmDatosTicket.ResumeLayout(False)
        Me.FrmDatosTicket.PerformLayout()
        Me.FrmDatosTienda.ResumeLayout(False)
        Me.FrmDatosTienda.PerformLayout()
        Me.FrmConfig.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImgList1 As System.Windows.Forms.ImageList
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlConfigTPV As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmConfig As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ChkButtons As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents cbVisor As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents cbCaja As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FrmDatosTienda As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ULblDescTienda As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents TxtCaja As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDCentroGestion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTienda As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmDatosTicket As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtTipoDocumento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDAlbaran As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents lblTicket As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents chbTicket As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FrmMovCaja As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnAltaMovCaja As Cyrinex.Expertis.Engine.UI.Button
End Class
