<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatosDirecInmuebles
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
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatosDirec = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblTipoVia = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtTipoVia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNombreVia = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNombreVia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblTipoEnumeracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtTipoEnumeracion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNumeroCasa = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNumeroCasa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCalificadorNumero = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCalificadorNumero = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblBloque = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtBloque = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblPortal = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtPortal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblEscalera = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtEscalera = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblPlantaPiso = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtPlantaPiso = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblPuerta = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtPuerta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblComplemento = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtComplemento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblLocalidadPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtLocalidadPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblMunicipio = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtMunicipio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCodigoMunicipio = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCodigoMunicipio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCodigoProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCodigoProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCodigoPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCodigoPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.PnlButtons.suspendlayout()
        Me.FrmDatosDirec.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 447)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(485, 40)
        Me.PnlButtons.TabIndex = 16
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(245, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(99, 29)
        Me.BtnCancelar.TabIndex = 18
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(140, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(99, 29)
        Me.BtnAceptar.TabIndex = 17
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmDatosDirec
        '
        Me.FrmDatosDirec.Controls.Add(Me.LblCodigoPostal)
        Me.FrmDatosDirec.Controls.Add(Me.TxtCodigoPostal)
        Me.FrmDatosDirec.Controls.Add(Me.LblCodigoProvincia)
        Me.FrmDatosDirec.Controls.Add(Me.TxtCodigoProvincia)
        Me.FrmDatosDirec.Controls.Add(Me.LblCodigoMunicipio)
        Me.FrmDatosDirec.Controls.Add(Me.TxtCodigoMunicipio)
        Me.FrmDatosDirec.Controls.Add(Me.LblMunicipio)
        Me.FrmDatosDirec.Controls.Add(Me.TxtMunicipio)
        Me.FrmDatosDirec.Controls.Add(Me.LblLocalidadPoblacion)
        Me.FrmDatosDirec.Controls.Add(Me.TxtLocalidadPoblacion)
        Me.FrmDatosDirec.Controls.Add(Me.LblComplemento)
        Me.FrmDatosDirec.Controls.Add(Me.TxtComplemento)
        Me.FrmDatosDirec.Controls.Add(Me.LblPuerta)
        Me.FrmDatosDirec.Controls.Add(Me.TxtPuerta)
        Me.FrmDatosDirec.Controls.Add(Me.LblPlantaPiso)
        Me.FrmDatosDirec.Controls.Add(Me.TxtPlantaPiso)
        Me.FrmDatosDirec.Controls.Add(Me.LblEscalera)
        Me.FrmDatosDirec.Controls.Add(Me.TxtEscalera)
        Me.FrmDatosDirec.Controls.Add(Me.LblPortal)
        Me.FrmDatosDirec.Controls.Add(Me.TxtPortal)
        Me.FrmDatosDirec.Controls.Add(Me.LblBloque)
        Me.FrmDatosDirec.Controls.Add(Me.TxtBloque)
        Me.FrmDatosDirec.Controls.Add(Me.LblCalificadorNumero)
        Me.FrmDatosDirec.Controls.Add(Me.TxtCalificadorNumero)
        Me.FrmDatosDirec.Controls.Add(Me.LblNumeroCasa)
        Me.FrmDatosDirec.Controls.Add(Me.TxtNumeroCasa)
        Me.FrmDatosDirec.Controls.Add(Me.LblTipoEnumeracion)
        Me.FrmDatosDirec.Controls.Add(Me.TxtTipoEnumeracion)
        Me.FrmDatosDirec.Controls.Add(Me.LblNombreVia)
        Me.FrmDatosDirec.Controls.Add(Me.TxtNombreVia)
        Me.FrmDatosDirec.Controls.Add(Me.LblTipoVia)
        Me.FrmDatosDirec.Controls.Add(Me.TxtTipoVia)
        Me.FrmDatosDirec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosDirec.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosDirec.Name = "FrmDatosDirec"
        Me.FrmDatosDirec.Size = New System.Drawing.Size(485, 447)
        Me.FrmDatosDirec.TabIndex = 0
        Me.FrmDatosDirec.TabStop = False
        Me.FrmDatosDirec.Text = "Datos Dirección Inmueble"
        '
        'LblTipoVia
        '
        Me.LblTipoVia.Location = New System.Drawing.Point(12, 29)
        Me.LblTipoVia.Name = "LblTipoVia"
        Me.LblTipoVia.Size = New System.Drawing.Size(53, 13)
        Me.LblTipoVia.TabIndex = 1
        Me.LblTipoVia.Text = "Tipo Vía"
        '
        'TxtTipoVia
        '
        Me.TxtTipoVia.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTipoVia.Location = New System.Drawing.Point(137, 25)
        Me.TxtTipoVia.Name = "TxtTipoVia"
        Me.TxtTipoVia.Size = New System.Drawing.Size(337, 21)
        Me.TxtTipoVia.TabIndex = 0
        '
        'LblNombreVia
        '
        Me.LblNombreVia.Location = New System.Drawing.Point(12, 56)
        Me.LblNombreVia.Name = "LblNombreVia"
        Me.LblNombreVia.Size = New System.Drawing.Size(74, 13)
        Me.LblNombreVia.TabIndex = 3
        Me.LblNombreVia.Text = "Nombre Vía"
        '
        'TxtNombreVia
        '
        Me.TxtNombreVia.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNombreVia.Location = New System.Drawing.Point(137, 52)
        Me.TxtNombreVia.Name = "TxtNombreVia"
        Me.TxtNombreVia.Size = New System.Drawing.Size(337, 21)
        Me.TxtNombreVia.TabIndex = 1
        '
        'LblTipoEnumeracion
        '
        Me.LblTipoEnumeracion.Location = New System.Drawing.Point(12, 82)
        Me.LblTipoEnumeracion.Name = "LblTipoEnumeracion"
        Me.LblTipoEnumeracion.Size = New System.Drawing.Size(109, 13)
        Me.LblTipoEnumeracion.TabIndex = 5
        Me.LblTipoEnumeracion.Text = "Tipo Enumeración"
        '
        'TxtTipoEnumeracion
        '
        Me.TxtTipoEnumeracion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTipoEnumeracion.Location = New System.Drawing.Point(137, 78)
        Me.TxtTipoEnumeracion.Name = "TxtTipoEnumeracion"
        Me.TxtTipoEnumeracion.Size = New System.Drawing.Size(337, 21)
        Me.TxtTipoEnumeracion.TabIndex = 2
        '
        'LblNumeroCasa
        '
        Me.LblNumeroCasa.Location = New System.Drawing.Point(12, 109)
        Me.LblNumeroCasa.Name = "LblNumeroCasa"
        Me.LblNumeroCasa.Size = New System.Drawing.Size(85, 13)
        Me.LblNumeroCasa.TabIndex = 7
        Me.LblNumeroCasa.Text = "Número Casa"
        '
        'TxtNumeroCasa
        '
        Me.TxtNumeroCasa.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNumeroCasa.Location = New System.Drawing.Point(137, 105)
        Me.TxtNumeroCasa.Name = "TxtNumeroCasa"
        Me.TxtNumeroCasa.Size = New System.Drawing.Size(337, 21)
        Me.TxtNumeroCasa.TabIndex = 3
        '
        'LblCalificadorNumero
        '
        Me.LblCalificadorNumero.Location = New System.Drawing.Point(12, 135)
        Me.LblCalificadorNumero.Name = "LblCalificadorNumero"
        Me.LblCalificadorNumero.Size = New System.Drawing.Size(117, 13)
        Me.LblCalificadorNumero.TabIndex = 9
        Me.LblCalificadorNumero.Text = "Calificador Número"
        '
        'TxtCalificadorNumero
        '
        Me.TxtCalificadorNumero.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCalificadorNumero.Location = New System.Drawing.Point(137, 131)
        Me.TxtCalificadorNumero.Name = "TxtCalificadorNumero"
        Me.TxtCalificadorNumero.Size = New System.Drawing.Size(337, 21)
        Me.TxtCalificadorNumero.TabIndex = 4
        '
        'LblBloque
        '
        Me.LblBloque.Location = New System.Drawing.Point(12, 162)
        Me.LblBloque.Name = "LblBloque"
        Me.LblBloque.Size = New System.Drawing.Size(46, 13)
        Me.LblBloque.TabIndex = 11
        Me.LblBloque.Text = "Bloque"
        '
        'TxtBloque
        '
        Me.TxtBloque.DisabledBackColor = System.Drawing.Color.White
        Me.TxtBloque.Location = New System.Drawing.Point(137, 158)
        Me.TxtBloque.Name = "TxtBloque"
        Me.TxtBloque.Size = New System.Drawing.Size(337, 21)
        Me.TxtBloque.TabIndex = 5
        '
        'LblPortal
        '
        Me.LblPortal.Location = New System.Drawing.Point(12, 188)
        Me.LblPortal.Name = "LblPortal"
        Me.LblPortal.Size = New System.Drawing.Size(40, 13)
        Me.LblPortal.TabIndex = 13
        Me.LblPortal.Text = "Portal"
        '
        'TxtPortal
        '
        Me.TxtPortal.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPortal.Location = New System.Drawing.Point(137, 184)
        Me.TxtPortal.Name = "TxtPortal"
        Me.TxtPortal.Size = New System.Drawing.Size(337, 21)
        Me.TxtPortal.TabIndex = 6
        '
        'LblEscalera
        '
        Me.LblEscalera.Location = New System.Drawing.Point(12, 217)
        Me.LblEscalera.Name = "LblEscalera"
        Me.LblEscalera.Size = New System.Drawing.Size(55, 13)
        Me.LblEscalera.TabIndex = 15
        Me.LblEscalera.Text = "Escalera"
        '
        'TxtEscalera
        '
        Me.TxtEscalera.DisabledBackColor = System.Drawing.Color.White
        Me.TxtEscalera.Location = New System.Drawing.Point(137, 213)
        Me.TxtEscalera.Name = "TxtEscalera"
        Me.TxtEscalera.Size = New System.Drawing.Size(337, 21)
        Me.TxtEscalera.TabIndex = 7
        '
        'LblPlantaPiso
        '
        Me.LblPlantaPiso.Location = New System.Drawing.Point(12, 244)
        Me.LblPlantaPiso.Name = "LblPlantaPiso"
        Me.LblPlantaPiso.Size = New System.Drawing.Size(69, 13)
        Me.LblPlantaPiso.TabIndex = 17
        Me.LblPlantaPiso.Text = "Planta Piso"
        '
        'TxtPlantaPiso
        '
        Me.TxtPlantaPiso.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPlantaPiso.Location = New System.Drawing.Point(137, 240)
        Me.TxtPlantaPiso.Name = "TxtPlantaPiso"
        Me.TxtPlantaPiso.Size = New System.Drawing.Size(337, 21)
        Me.TxtPlantaPiso.TabIndex = 8
        '
        'LblPuerta
        '
        Me.LblPuerta.Location = New System.Drawing.Point(12, 271)
        Me.LblPuerta.Name = "LblPuerta"
        Me.LblPuerta.Size = New System.Drawing.Size(44, 13)
        Me.LblPuerta.TabIndex = 19
        Me.LblPuerta.Text = "Puerta"
        '
        'TxtPuerta
        '
        Me.TxtPuerta.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPuerta.Location = New System.Drawing.Point(137, 267)
        Me.TxtPuerta.Name = "TxtPuerta"
        Me.TxtPuerta.Size = New System.Drawing.Size(337, 21)
        Me.TxtPuerta.TabIndex = 9
        '
        'LblComplemento
        '
        Me.LblComplemento.Location = New System.Drawing.Point(12, 296)
        Me.LblComplemento.Name = "LblComplemento"
        Me.LblComplemento.Size = New System.Drawing.Size(87, 13)
        Me.LblComplemento.TabIndex = 21
        Me.LblComplemento.Text = "Complemento"
        '
        'TxtComplemento
        '
        Me.TxtComplemento.DisabledBackColor = System.Drawing.Color.White
        Me.TxtComplemento.Location = New System.Drawing.Point(137, 292)
        Me.TxtComplemento.Name = "TxtComplemento"
        Me.TxtComplemento.Size = New System.Drawing.Size(337, 21)
        Me.TxtComplemento.TabIndex = 10
        '
        'LblLocalidadPoblacion
        '
        Me.LblLocalidadPoblacion.Location = New System.Drawing.Point(12, 321)
        Me.LblLocalidadPoblacion.Name = "LblLocalidadPoblacion"
        Me.LblLocalidadPoblacion.Size = New System.Drawing.Size(118, 13)
        Me.LblLocalidadPoblacion.TabIndex = 23
        Me.LblLocalidadPoblacion.Text = "Localidad Población"
        '
        'TxtLocalidadPoblacion
        '
        Me.TxtLocalidadPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtLocalidadPoblacion.Location = New System.Drawing.Point(137, 317)
        Me.TxtLocalidadPoblacion.Name = "TxtLocalidadPoblacion"
        Me.TxtLocalidadPoblacion.Size = New System.Drawing.Size(337, 21)
        Me.TxtLocalidadPoblacion.TabIndex = 11
        '
        'LblMunicipio
        '
        Me.LblMunicipio.Location = New System.Drawing.Point(12, 347)
        Me.LblMunicipio.Name = "LblMunicipio"
        Me.LblMunicipio.Size = New System.Drawing.Size(59, 13)
        Me.LblMunicipio.TabIndex = 25
        Me.LblMunicipio.Text = "Municipio"
        '
        'TxtMunicipio
        '
        Me.TxtMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.TxtMunicipio.Location = New System.Drawing.Point(137, 343)
        Me.TxtMunicipio.Name = "TxtMunicipio"
        Me.TxtMunicipio.Size = New System.Drawing.Size(337, 21)
        Me.TxtMunicipio.TabIndex = 12
        '
        'LblCodigoMunicipio
        '
        Me.LblCodigoMunicipio.Location = New System.Drawing.Point(12, 372)
        Me.LblCodigoMunicipio.Name = "LblCodigoMunicipio"
        Me.LblCodigoMunicipio.Size = New System.Drawing.Size(103, 13)
        Me.LblCodigoMunicipio.TabIndex = 27
        Me.LblCodigoMunicipio.Text = "Código Municipio"
        '
        'TxtCodigoMunicipio
        '
        Me.TxtCodigoMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodigoMunicipio.Location = New System.Drawing.Point(137, 368)
        Me.TxtCodigoMunicipio.Name = "TxtCodigoMunicipio"
        Me.TxtCodigoMunicipio.Size = New System.Drawing.Size(337, 21)
        Me.TxtCodigoMunicipio.TabIndex = 13
        '
        'LblCodigoProvincia
        '
        Me.LblCodigoProvincia.Location = New System.Drawing.Point(12, 397)
        Me.LblCodigoProvincia.Name = "LblCodigoProvincia"
        Me.LblCodigoProvincia.Size = New System.Drawing.Size(103, 13)
        Me.LblCodigoProvincia.TabIndex = 29
        Me.LblCodigoProvincia.Text = "Código Provincia"
        '
        'TxtCodigoProvincia
        '
        Me.TxtCodigoProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodigoProvincia.Location = New System.Drawing.Point(137, 393)
        Me.TxtCodigoProvincia.Name = "TxtCodigoProvincia"
        Me.TxtCodigoProvincia.Size = New System.Drawing.Size(337, 21)
        Me.TxtCodigoProvincia.TabIndex = 14
        '
        'LblCodigoPostal
        '
        Me.LblCodigoPostal.Location = New System.Drawing.Point(12, 422)
        Me.LblCodigoPostal.Name = "LblCodigoPostal"
        Me.LblCodigoPostal.Size = New System.Drawing.Size(85, 13)
        Me.LblCodigoPostal.TabIndex = 31
        Me.LblCodigoPostal.Text = "Código Postal"
        '
        'TxtCodigoPostal
        '
        Me.TxtCodigoPostal.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodigoPostal.Location = New System.Drawing.Point(137, 418)
        Me.TxtCodigoPostal.Name = "TxtCodigoPostal"
        Me.TxtCodigoPostal.Size = New System.Drawing.Size(337, 21)
        Me.TxtCodigoPostal.TabIndex = 15
        '
        'frmDatosDirecInmuebles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(485, 487)
        Me.Controls.Add(Me.FrmDatosDirec)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDatosDirecInmuebles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datos Dirección Inmueble"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmDatosDirec.ResumeLayout(False)
        Me.FrmDatosDirec.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmDatosDirec As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblTipoVia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtTipoVia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCodigoPostal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtCodigoPostal As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCodigoProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtCodigoProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCodigoMunicipio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtCodigoMunicipio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblMunicipio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtMunicipio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblLocalidadPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtLocalidadPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblComplemento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtComplemento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblPuerta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtPuerta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblPlantaPiso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtPlantaPiso As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblEscalera As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtEscalera As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblPortal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtPortal As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblBloque As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtBloque As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCalificadorNumero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtCalificadorNumero As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblNumeroCasa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtNumeroCasa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblTipoEnumeracion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtTipoEnumeracion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblNombreVia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtNombreVia As Cyrinex.Expertis.Engine.UI.TextBox
End Class
