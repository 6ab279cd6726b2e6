<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDireccionEnvio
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

    Friend WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdOK As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents fwiDescCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblfwiCodigoPostal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiRazonSocial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiTelefono As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiFax As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiEmail As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiDireccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiEmail As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiCodigoPostal As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiTelefono As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiFax As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiRazonSocial As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiIDCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblInfo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents imgInfo1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOpen As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblfwiIDAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIDAlmacen As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiDescAlmacen As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents imgInfo2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgInfo3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfoAlmacen As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDireccionEnvio))
        Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdOK = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.fwiDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiCodigoPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiRazonSocial = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiEmail = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiIDCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiEmail = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiCodigoPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiTelefono = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiFax = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiIDCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblInfo = New Cyrinex.Expertis.Engine.UI.Label
        Me.imgInfo1 = New System.Windows.Forms.PictureBox
        Me.cmdOpen = New Cyrinex.Expertis.Engine.UI.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblfwiIDAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDAlmacen = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiDescAlmacen = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.imgInfo2 = New System.Windows.Forms.PictureBox
        Me.imgInfo3 = New System.Windows.Forms.PictureBox
        Me.lblInfoAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(352, 260)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(103, 29)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancelar"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(240, 260)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(103, 29)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "Aceptar"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.fwiDescCliente)
        Me.GroupBox1.Controls.Add(Me.lblfwiCodigoPostal)
        Me.GroupBox1.Controls.Add(Me.lblfwiRazonSocial)
        Me.GroupBox1.Controls.Add(Me.lblfwiTelefono)
        Me.GroupBox1.Controls.Add(Me.lblfwiFax)
        Me.GroupBox1.Controls.Add(Me.lblFwiEmail)
        Me.GroupBox1.Controls.Add(Me.fwiDireccion)
        Me.GroupBox1.Controls.Add(Me.lblfwiIDCliente)
        Me.GroupBox1.Controls.Add(Me.lblfwiPoblacion)
        Me.GroupBox1.Controls.Add(Me.lblfwiProvincia)
        Me.GroupBox1.Controls.Add(Me.lblfwiDireccion)
        Me.GroupBox1.Controls.Add(Me.FwiEmail)
        Me.GroupBox1.Controls.Add(Me.fwiCodigoPostal)
        Me.GroupBox1.Controls.Add(Me.fwiTelefono)
        Me.GroupBox1.Controls.Add(Me.fwiFax)
        Me.GroupBox1.Controls.Add(Me.fwiRazonSocial)
        Me.GroupBox1.Controls.Add(Me.fwiIDCliente)
        Me.GroupBox1.Controls.Add(Me.fwiPoblacion)
        Me.GroupBox1.Controls.Add(Me.fwiProvincia)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(696, 136)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        '
        'fwiDescCliente
        '
        Me.fwiDescCliente.Location = New System.Drawing.Point(263, 8)
        Me.fwiDescCliente.Name = "fwiDescCliente"
        Me.fwiDescCliente.Size = New System.Drawing.Size(425, 21)
        Me.fwiDescCliente.TabIndex = 158
        '
        'lblfwiCodigoPostal
        '
        Me.lblfwiCodigoPostal.Location = New System.Drawing.Point(556, 80)
        Me.lblfwiCodigoPostal.Name = "lblfwiCodigoPostal"
        Me.lblfwiCodigoPostal.Size = New System.Drawing.Size(27, 17)
        Me.lblfwiCodigoPostal.TabIndex = 150
        Me.lblfwiCodigoPostal.Tag = "IdRec=4414;"
        Me.lblfwiCodigoPostal.Text = "C.P."
        '
        'lblfwiRazonSocial
        '
        Me.lblfwiRazonSocial.Location = New System.Drawing.Point(12, 32)
        Me.lblfwiRazonSocial.Name = "lblfwiRazonSocial"
        Me.lblfwiRazonSocial.Size = New System.Drawing.Size(76, 17)
        Me.lblfwiRazonSocial.TabIndex = 153
        Me.lblfwiRazonSocial.Tag = "IdRec=4426;"
        Me.lblfwiRazonSocial.Text = "Razón Social"
        '
        'lblfwiTelefono
        '
        Me.lblfwiTelefono.Location = New System.Drawing.Point(12, 104)
        Me.lblfwiTelefono.Name = "lblfwiTelefono"
        Me.lblfwiTelefono.Size = New System.Drawing.Size(53, 17)
        Me.lblfwiTelefono.TabIndex = 151
        Me.lblfwiTelefono.Tag = "IdRec=4411;"
        Me.lblfwiTelefono.Text = "Teléfono"
        '
        'lblfwiFax
        '
        Me.lblfwiFax.Location = New System.Drawing.Point(196, 104)
        Me.lblfwiFax.Name = "lblfwiFax"
        Me.lblfwiFax.Size = New System.Drawing.Size(24, 17)
        Me.lblfwiFax.TabIndex = 152
        Me.lblfwiFax.Tag = "IdRec=4415;"
        Me.lblfwiFax.Text = "Fax"
        '
        'lblFwiEmail
        '
        Me.lblFwiEmail.Location = New System.Drawing.Point(340, 104)
        Me.lblFwiEmail.Name = "lblFwiEmail"
        Me.lblFwiEmail.Size = New System.Drawing.Size(41, 17)
        Me.lblFwiEmail.TabIndex = 149
        Me.lblFwiEmail.Tag = "IdRec=4416;"
        Me.lblFwiEmail.Text = "E-mail"
        '
        'fwiDireccion
        '
        Me.fwiDireccion.Enabled = False
        Me.fwiDireccion.Location = New System.Drawing.Point(92, 56)
        Me.fwiDireccion.Name = "fwiDireccion"
        Me.fwiDireccion.Size = New System.Drawing.Size(600, 21)
        Me.fwiDireccion.TabIndex = 140
        '
        'lblfwiIDCliente
        '
        Me.lblfwiIDCliente.Location = New System.Drawing.Point(12, 8)
        Me.lblfwiIDCliente.Name = "lblfwiIDCliente"
        Me.lblfwiIDCliente.Size = New System.Drawing.Size(43, 17)
        Me.lblfwiIDCliente.TabIndex = 154
        Me.lblfwiIDCliente.Tag = "IdRec=4365;"
        Me.lblfwiIDCliente.Text = "Cliente"
        '
        'lblfwiPoblacion
        '
        Me.lblfwiPoblacion.Location = New System.Drawing.Point(12, 80)
        Me.lblfwiPoblacion.Name = "lblfwiPoblacion"
        Me.lblfwiPoblacion.Size = New System.Drawing.Size(58, 17)
        Me.lblfwiPoblacion.TabIndex = 155
        Me.lblfwiPoblacion.Tag = "IdRec=4413;"
        Me.lblfwiPoblacion.Text = "Población"
        '
        'lblfwiProvincia
        '
        Me.lblfwiProvincia.Location = New System.Drawing.Point(300, 80)
        Me.lblfwiProvincia.Name = "lblfwiProvincia"
        Me.lblfwiProvincia.Size = New System.Drawing.Size(56, 17)
        Me.lblfwiProvincia.TabIndex = 156
        Me.lblfwiProvincia.Tag = "IdRec=4412;"
        Me.lblfwiProvincia.Text = "Provincia"
        '
        'lblfwiDireccion
        '
        Me.lblfwiDireccion.Location = New System.Drawing.Point(12, 56)
        Me.lblfwiDireccion.Name = "lblfwiDireccion"
        Me.lblfwiDireccion.Size = New System.Drawing.Size(57, 17)
        Me.lblfwiDireccion.TabIndex = 157
        Me.lblfwiDireccion.Tag = "IdRec=4410;"
        Me.lblfwiDireccion.Text = "Dirección"
        '
        'FwiEmail
        '
        Me.FwiEmail.Enabled = False
        Me.FwiEmail.Location = New System.Drawing.Point(396, 104)
        Me.FwiEmail.Name = "FwiEmail"
        Me.FwiEmail.Size = New System.Drawing.Size(296, 21)
        Me.FwiEmail.TabIndex = 148
        '
        'fwiCodigoPostal
        '
        Me.fwiCodigoPostal.Enabled = False
        Me.fwiCodigoPostal.Location = New System.Drawing.Point(588, 80)
        Me.fwiCodigoPostal.Name = "fwiCodigoPostal"
        Me.fwiCodigoPostal.Size = New System.Drawing.Size(104, 21)
        Me.fwiCodigoPostal.TabIndex = 147
        '
        'fwiTelefono
        '
        Me.fwiTelefono.Enabled = False
        Me.fwiTelefono.Location = New System.Drawing.Point(92, 104)
        Me.fwiTelefono.Name = "fwiTelefono"
        Me.fwiTelefono.Size = New System.Drawing.Size(93, 21)
        Me.fwiTelefono.TabIndex = 146
        '
        'fwiFax
        '
        Me.fwiFax.Enabled = False
        Me.fwiFax.Location = New System.Drawing.Point(228, 104)
        Me.fwiFax.Name = "fwiFax"
        Me.fwiFax.Size = New System.Drawing.Size(93, 21)
        Me.fwiFax.TabIndex = 145
        '
        'fwiRazonSocial
        '
        Me.fwiRazonSocial.Enabled = False
        Me.fwiRazonSocial.Location = New System.Drawing.Point(92, 32)
        Me.fwiRazonSocial.Name = "fwiRazonSocial"
        Me.fwiRazonSocial.Size = New System.Drawing.Size(600, 21)
        Me.fwiRazonSocial.TabIndex = 144
        '
        'fwiIDCliente
        '
        Me.fwiIDCliente.Enabled = False
        Me.fwiIDCliente.Location = New System.Drawing.Point(92, 8)
        Me.fwiIDCliente.Name = "fwiIDCliente"
        Me.fwiIDCliente.Size = New System.Drawing.Size(167, 21)
        Me.fwiIDCliente.TabIndex = 143
        '
        'fwiPoblacion
        '
        Me.fwiPoblacion.Enabled = False
        Me.fwiPoblacion.Location = New System.Drawing.Point(92, 80)
        Me.fwiPoblacion.Name = "fwiPoblacion"
        Me.fwiPoblacion.Size = New System.Drawing.Size(206, 21)
        Me.fwiPoblacion.TabIndex = 142
        '
        'fwiProvincia
        '
        Me.fwiProvincia.Enabled = False
        Me.fwiProvincia.Location = New System.Drawing.Point(364, 80)
        Me.fwiProvincia.Name = "fwiProvincia"
        Me.fwiProvincia.Size = New System.Drawing.Size(183, 21)
        Me.fwiProvincia.TabIndex = 141
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblInfo)
        Me.GroupBox2.Controls.Add(Me.imgInfo1)
        Me.GroupBox2.Controls.Add(Me.cmdOpen)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 137)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(696, 46)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.lblInfo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(48, 15)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(488, 16)
        Me.lblInfo.TabIndex = 20
        Me.lblInfo.Text = "Informacion ..."
        '
        'imgInfo1
        '
        Me.imgInfo1.BackColor = System.Drawing.Color.Transparent
        Me.imgInfo1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgInfo1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.imgInfo1.Image = CType(resources.GetObject("imgInfo1.Image"), System.Drawing.Image)
        Me.imgInfo1.Location = New System.Drawing.Point(12, 9)
        Me.imgInfo1.Name = "imgInfo1"
        Me.imgInfo1.Size = New System.Drawing.Size(32, 32)
        Me.imgInfo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgInfo1.TabIndex = 19
        Me.imgInfo1.TabStop = False
        '
        'cmdOpen
        '
        Me.cmdOpen.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdOpen.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOpen.Location = New System.Drawing.Point(559, 10)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(129, 32)
        Me.cmdOpen.TabIndex = 18
        Me.cmdOpen.Text = "Cambiar Dirección"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.imgInfo3)
        Me.GroupBox3.Controls.Add(Me.lblfwiIDAlmacen)
        Me.GroupBox3.Controls.Add(Me.fwiIDAlmacen)
        Me.GroupBox3.Controls.Add(Me.fwiDescAlmacen)
        Me.GroupBox3.Controls.Add(Me.imgInfo2)
        Me.GroupBox3.Controls.Add(Me.lblInfoAlmacen)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 185)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(696, 71)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.TabStop = False
        '
        'lblfwiIDAlmacen
        '
        Me.lblfwiIDAlmacen.Location = New System.Drawing.Point(16, 16)
        Me.lblfwiIDAlmacen.Name = "lblfwiIDAlmacen"
        Me.lblfwiIDAlmacen.Size = New System.Drawing.Size(105, 17)
        Me.lblfwiIDAlmacen.TabIndex = 142
        Me.lblfwiIDAlmacen.Tag = "IdRec=4365;"
        Me.lblfwiIDAlmacen.Text = "Almacén de Envío"
        '
        'fwiIDAlmacen
        '
        Me.fwiIDAlmacen.Enabled = False
        Me.fwiIDAlmacen.Location = New System.Drawing.Point(128, 16)
        Me.fwiIDAlmacen.Name = "fwiIDAlmacen"
        Me.fwiIDAlmacen.Size = New System.Drawing.Size(67, 21)
        Me.fwiIDAlmacen.TabIndex = 143
        '
        'fwiDescAlmacen
        '
        Me.fwiDescAlmacen.Location = New System.Drawing.Point(199, 16)
        Me.fwiDescAlmacen.Name = "fwiDescAlmacen"
        Me.fwiDescAlmacen.Size = New System.Drawing.Size(488, 21)
        Me.fwiDescAlmacen.TabIndex = 144
        '
        'imgInfo2
        '
        Me.imgInfo2.Image = CType(resources.GetObject("imgInfo2.Image"), System.Drawing.Image)
        Me.imgInfo2.Location = New System.Drawing.Point(12, 37)
        Me.imgInfo2.Name = "imgInfo2"
        Me.imgInfo2.Size = New System.Drawing.Size(32, 32)
        Me.imgInfo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgInfo2.TabIndex = 140
        Me.imgInfo2.TabStop = False
        '
        'imgInfo3
        '
        Me.imgInfo3.Image = CType(resources.GetObject("imgInfo3.Image"), System.Drawing.Image)
        Me.imgInfo3.Location = New System.Drawing.Point(16, 8)
        Me.imgInfo3.Name = "imgInfo3"
        Me.imgInfo3.Size = New System.Drawing.Size(32, 32)
        Me.imgInfo3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgInfo3.TabIndex = 139
        Me.imgInfo3.TabStop = False
        '
        'lblInfoAlmacen
        '
        Me.lblInfoAlmacen.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoAlmacen.Location = New System.Drawing.Point(48, 45)
        Me.lblInfoAlmacen.Name = "lblInfoAlmacen"
        Me.lblInfoAlmacen.Size = New System.Drawing.Size(488, 16)
        Me.lblInfoAlmacen.TabIndex = 141
        Me.lblInfoAlmacen.Text = "Informacion almacen..."
        '
        'frmDireccionEnvio
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(712, 293)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Name = "frmDireccionEnvio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = """Dirección de Envío"""
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
