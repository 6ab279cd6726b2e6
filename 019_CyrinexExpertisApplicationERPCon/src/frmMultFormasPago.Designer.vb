Partial Class frmMultFormasPago
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents FrmDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmImportes As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlImportes As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GrdFormasPago As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents LblTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCambio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbCambio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbEntrega As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblEntrega As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnGenerarVale As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnPedirVale As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlOpciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlAceptar As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents LblValeGenerado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtValeGenerado As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtValePedido As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblValePedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnBorrarValePed As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnBorrarValeGen As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmSepImp As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblVendedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtIDVendedor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtDescVendedor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents BtnCantidades As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmSepBorrar As Cyrinex.Expertis.Engine.UI.Frame
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdFormasPago_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMultFormasPago))
        Me.FrmDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtDescVendedor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtIDVendedor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblVendedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmImportes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdFormasPago = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlImportes = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCantidades = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.FrmSepImp = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtValePedido = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblValePedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtValeGenerado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCambio = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbCambio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbEntrega = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblEntrega = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblValeGenerado = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PnlAceptar = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlOpciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmSepBorrar = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnBorrarValeGen = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnBorrarValePed = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnPedirVale = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnGenerarVale = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatos.SuspendLayout()
        Me.FrmImportes.SuspendLayout()
        CType(Me.GrdFormasPago, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlImportes.suspendlayout()
        Me.PnlButtons.suspendlayout()
        Me.PnlAceptar.suspendlayout()
        Me.PnlOpciones.suspendlayout()
        Me.SuspendLayout()
        '
        'FrmDatos
        '
        Me.FrmDatos.controls.add(Me.TxtDescVendedor)
        Me.FrmDatos.controls.add(Me.TxtIDVendedor)
        Me.FrmDatos.controls.add(Me.LblVendedor)
        Me.FrmDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatos.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatos.Name = "FrmDatos"
        Me.FrmDatos.Size = New System.Drawing.Size(643, 56)
        Me.FrmDatos.TabIndex = 0
        Me.FrmDatos.TabStop = False
        Me.FrmDatos.Text = "Datos Generales"
        '
        'TxtDescVendedor
        '
        Me.TxtDescVendedor.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescVendedor.Location = New System.Drawing.Point(160, 24)
        Me.TxtDescVendedor.Name = "TxtDescVendedor"
        Me.TxtDescVendedor.ReadOnly = True
        Me.TxtDescVendedor.Size = New System.Drawing.Size(432, 21)
        Me.TxtDescVendedor.TabIndex = 3
        Me.TxtDescVendedor.TabStop = False
        '
        'TxtIDVendedor
        '
        Me.TxtIDVendedor.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDVendedor.Location = New System.Drawing.Point(72, 24)
        Me.TxtIDVendedor.Name = "TxtIDVendedor"
        Me.TxtIDVendedor.ReadOnly = True
        Me.TxtIDVendedor.Size = New System.Drawing.Size(80, 21)
        Me.TxtIDVendedor.TabIndex = 2
        Me.TxtIDVendedor.TabStop = False
        '
        'LblVendedor
        '
        Me.LblVendedor.Location = New System.Drawing.Point(8, 24)
        Me.LblVendedor.Name = "LblVendedor"
        Me.LblVendedor.Size = New System.Drawing.Size(62, 13)
        Me.LblVendedor.TabIndex = 0
        Me.LblVendedor.Text = "Vendedor"
        Me.LblVendedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmImportes
        '
        Me.FrmImportes.controls.add(Me.GrdFormasPago)
        Me.FrmImportes.controls.add(Me.PnlImportes)
        Me.FrmImportes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmImportes.Location = New System.Drawing.Point(0, 56)
        Me.FrmImportes.Name = "FrmImportes"
        Me.FrmImportes.Size = New System.Drawing.Size(643, 400)
        Me.FrmImportes.TabIndex = 2
        Me.FrmImportes.TabStop = False
        Me.FrmImportes.Text = "Importes / Formas de Pago"
        '
        'GrdFormasPago
        '
        Me.GrdFormasPago.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdFormasPago.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdFormasPago.AlternatingColors = True
        GrdFormasPago_DesignTimeLayout.LayoutString = resources.GetString("GrdFormasPago_DesignTimeLayout.LayoutString")
        Me.GrdFormasPago.DesignTimeLayout = GrdFormasPago_DesignTimeLayout
        Me.GrdFormasPago.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdFormasPago.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdFormasPago.EntityName = "CentroGestionFormaPago"
        Me.GrdFormasPago.KeyField = "IDCentroGestionFP"
        Me.GrdFormasPago.Location = New System.Drawing.Point(3, 152)
        Me.GrdFormasPago.Name = "GrdFormasPago"
        Me.GrdFormasPago.PrimaryDataFields = Nothing
        Me.GrdFormasPago.SecondaryDataFields = Nothing
        Me.GrdFormasPago.Size = New System.Drawing.Size(637, 245)
        Me.GrdFormasPago.TabIndex = 7
        Me.GrdFormasPago.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdFormasPago.ViewName = "vFrmCentroGestFP"
        '
        'PnlImportes
        '
        Me.PnlImportes.controls.add(Me.BtnCantidades)
        Me.PnlImportes.controls.add(Me.FrmSepImp)
        Me.PnlImportes.controls.add(Me.TxtValePedido)
        Me.PnlImportes.controls.add(Me.LblValePedido)
        Me.PnlImportes.controls.add(Me.TxtValeGenerado)
        Me.PnlImportes.controls.add(Me.LblCambio)
        Me.PnlImportes.controls.add(Me.NtbCambio)
        Me.PnlImportes.controls.add(Me.NtbEntrega)
        Me.PnlImportes.controls.add(Me.NtbTotal)
        Me.PnlImportes.controls.add(Me.LblEntrega)
        Me.PnlImportes.controls.add(Me.LblTotal)
        Me.PnlImportes.controls.add(Me.LblValeGenerado)
        Me.PnlImportes.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlImportes.Location = New System.Drawing.Point(3, 17)
        Me.PnlImportes.Name = "PnlImportes"
        Me.PnlImportes.Size = New System.Drawing.Size(637, 135)
        Me.PnlImportes.TabIndex = 3
        '
        'BtnCantidades
        '
        Me.BtnCantidades.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.BtnCantidades.ImageIndex = 5
        Me.BtnCantidades.ImageList = Me.ImgList
        Me.BtnCantidades.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnCantidades.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Near
        Me.BtnCantidades.Location = New System.Drawing.Point(382, 48)
        Me.BtnCantidades.Name = "BtnCantidades"
        Me.BtnCantidades.Size = New System.Drawing.Size(60, 40)
        Me.BtnCantidades.TabIndex = 6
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
        'FrmSepImp
        '
        Me.FrmSepImp.Location = New System.Drawing.Point(450, 8)
        Me.FrmSepImp.Name = "FrmSepImp"
        Me.FrmSepImp.Size = New System.Drawing.Size(3, 112)
        Me.FrmSepImp.TabIndex = 45
        Me.FrmSepImp.TabStop = False
        '
        'TxtValePedido
        '
        Me.TxtValePedido.DisabledBackColor = System.Drawing.Color.White
        Me.TxtValePedido.Location = New System.Drawing.Point(462, 32)
        Me.TxtValePedido.Name = "TxtValePedido"
        Me.TxtValePedido.ReadOnly = True
        Me.TxtValePedido.Size = New System.Drawing.Size(168, 21)
        Me.TxtValePedido.TabIndex = 10
        Me.TxtValePedido.TabStop = False
        Me.TxtValePedido.Visible = False
        '
        'LblValePedido
        '
        Me.LblValePedido.AutoSize = False
        Me.LblValePedido.Location = New System.Drawing.Point(462, 8)
        Me.LblValePedido.Name = "LblValePedido"
        Me.LblValePedido.Size = New System.Drawing.Size(128, 24)
        Me.LblValePedido.TabIndex = 9
        Me.LblValePedido.Text = "Vale Ped."
        Me.LblValePedido.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblValePedido.Visible = False
        '
        'TxtValeGenerado
        '
        Me.TxtValeGenerado.DisabledBackColor = System.Drawing.Color.White
        Me.TxtValeGenerado.Location = New System.Drawing.Point(462, 96)
        Me.TxtValeGenerado.Name = "TxtValeGenerado"
        Me.TxtValeGenerado.ReadOnly = True
        Me.TxtValeGenerado.Size = New System.Drawing.Size(168, 21)
        Me.TxtValeGenerado.TabIndex = 8
        Me.TxtValeGenerado.TabStop = False
        Me.TxtValeGenerado.Visible = False
        '
        'LblCambio
        '
        Me.LblCambio.AutoSize = False
        Me.LblCambio.Location = New System.Drawing.Point(8, 88)
        Me.LblCambio.Name = "LblCambio"
        Me.LblCambio.Size = New System.Drawing.Size(192, 40)
        Me.LblCambio.TabIndex = 6
        Me.LblCambio.Text = "CAMBIO:"
        Me.LblCambio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NtbCambio
        '
        Me.NtbCambio.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCambio.Location = New System.Drawing.Point(216, 88)
        Me.NtbCambio.Name = "NtbCambio"
        Me.NtbCambio.ReadOnly = True
        Me.NtbCambio.Size = New System.Drawing.Size(160, 21)
        Me.NtbCambio.TabIndex = 7
        Me.NtbCambio.TabStop = False
        '
        'NtbEntrega
        '
        Me.NtbEntrega.DisabledBackColor = System.Drawing.Color.White
        Me.NtbEntrega.Location = New System.Drawing.Point(216, 48)
        Me.NtbEntrega.Name = "NtbEntrega"
        Me.NtbEntrega.Size = New System.Drawing.Size(160, 21)
        Me.NtbEntrega.TabIndex = 5
        '
        'NtbTotal
        '
        Me.NtbTotal.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotal.Location = New System.Drawing.Point(216, 8)
        Me.NtbTotal.Name = "NtbTotal"
        Me.NtbTotal.ReadOnly = True
        Me.NtbTotal.Size = New System.Drawing.Size(160, 21)
        Me.NtbTotal.TabIndex = 4
        Me.NtbTotal.TabStop = False
        '
        'LblEntrega
        '
        Me.LblEntrega.AutoSize = False
        Me.LblEntrega.Location = New System.Drawing.Point(8, 48)
        Me.LblEntrega.Name = "LblEntrega"
        Me.LblEntrega.Size = New System.Drawing.Size(192, 40)
        Me.LblEntrega.TabIndex = 1
        Me.LblEntrega.Text = "&ENTREGA:"
        Me.LblEntrega.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTotal
        '
        Me.LblTotal.AutoSize = False
        Me.LblTotal.Location = New System.Drawing.Point(8, 8)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(192, 40)
        Me.LblTotal.TabIndex = 0
        Me.LblTotal.Text = "TOTAL:"
        Me.LblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblValeGenerado
        '
        Me.LblValeGenerado.AutoSize = False
        Me.LblValeGenerado.Location = New System.Drawing.Point(462, 72)
        Me.LblValeGenerado.Name = "LblValeGenerado"
        Me.LblValeGenerado.Size = New System.Drawing.Size(128, 24)
        Me.LblValeGenerado.TabIndex = 7
        Me.LblValeGenerado.Text = "Vale Gen."
        Me.LblValeGenerado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblValeGenerado.Visible = False
        '
        'PnlButtons
        '
        Me.PnlButtons.controls.add(Me.PnlAceptar)
        Me.PnlButtons.controls.add(Me.PnlOpciones)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 456)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(643, 72)
        Me.PnlButtons.TabIndex = 2
        '
        'PnlAceptar
        '
        Me.PnlAceptar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAceptar.controls.add(Me.BtnAceptar)
        Me.PnlAceptar.controls.add(Me.BtnCancelar)
        Me.PnlAceptar.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlAceptar.Location = New System.Drawing.Point(459, 0)
        Me.PnlAceptar.Name = "PnlAceptar"
        Me.PnlAceptar.Size = New System.Drawing.Size(184, 72)
        Me.PnlAceptar.TabIndex = 6
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnAceptar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Near
        Me.BtnAceptar.Location = New System.Drawing.Point(8, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(75, 56)
        Me.BtnAceptar.TabIndex = 11
        Me.BtnAceptar.Text = "&Aceptar (F11)"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnCancelar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Near
        Me.BtnCancelar.Location = New System.Drawing.Point(96, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(75, 56)
        Me.BtnCancelar.TabIndex = 12
        Me.BtnCancelar.Text = "&Cancelar (F12)"
        '
        'PnlOpciones
        '
        Me.PnlOpciones.controls.add(Me.FrmSepBorrar)
        Me.PnlOpciones.controls.add(Me.BtnBorrarValeGen)
        Me.PnlOpciones.controls.add(Me.BtnBorrarValePed)
        Me.PnlOpciones.controls.add(Me.BtnPedirVale)
        Me.PnlOpciones.controls.add(Me.BtnGenerarVale)
        Me.PnlOpciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlOpciones.Location = New System.Drawing.Point(0, 0)
        Me.PnlOpciones.Name = "PnlOpciones"
        Me.PnlOpciones.Size = New System.Drawing.Size(643, 72)
        Me.PnlOpciones.TabIndex = 8
        '
        'FrmSepBorrar
        '
        Me.FrmSepBorrar.Location = New System.Drawing.Point(229, 8)
        Me.FrmSepBorrar.Name = "FrmSepBorrar"
        Me.FrmSepBorrar.Size = New System.Drawing.Size(3, 56)
        Me.FrmSepBorrar.TabIndex = 46
        Me.FrmSepBorrar.TabStop = False
        Me.FrmSepBorrar.Visible = False
        '
        'BtnBorrarValeGen
        '
        Me.BtnBorrarValeGen.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.BtnBorrarValeGen.ImageIndex = 4
        Me.BtnBorrarValeGen.ImageList = Me.ImgList
        Me.BtnBorrarValeGen.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnBorrarValeGen.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Near
        Me.BtnBorrarValeGen.Location = New System.Drawing.Point(104, 8)
        Me.BtnBorrarValeGen.Name = "BtnBorrarValeGen"
        Me.BtnBorrarValeGen.Size = New System.Drawing.Size(88, 56)
        Me.BtnBorrarValeGen.TabIndex = 12
        Me.BtnBorrarValeGen.Text = "B&orrar Vale Gen. (F8)"
        Me.BtnBorrarValeGen.Visible = False
        '
        'BtnBorrarValePed
        '
        Me.BtnBorrarValePed.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.BtnBorrarValePed.ImageIndex = 4
        Me.BtnBorrarValePed.ImageList = Me.ImgList
        Me.BtnBorrarValePed.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnBorrarValePed.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Near
        Me.BtnBorrarValePed.Location = New System.Drawing.Point(8, 8)
        Me.BtnBorrarValePed.Name = "BtnBorrarValePed"
        Me.BtnBorrarValePed.Size = New System.Drawing.Size(88, 56)
        Me.BtnBorrarValePed.TabIndex = 11
        Me.BtnBorrarValePed.Text = "&Borrar Vale Ped. (F7)"
        Me.BtnBorrarValePed.Visible = False
        '
        'BtnPedirVale
        '
        Me.BtnPedirVale.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.BtnPedirVale.ImageIndex = 3
        Me.BtnPedirVale.ImageList = Me.ImgList
        Me.BtnPedirVale.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnPedirVale.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Near
        Me.BtnPedirVale.Location = New System.Drawing.Point(252, 8)
        Me.BtnPedirVale.Name = "BtnPedirVale"
        Me.BtnPedirVale.Size = New System.Drawing.Size(88, 56)
        Me.BtnPedirVale.TabIndex = 9
        Me.BtnPedirVale.Text = "&Pedir Vale (F9)"
        '
        'BtnGenerarVale
        '
        Me.BtnGenerarVale.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.BtnGenerarVale.ImageIndex = 2
        Me.BtnGenerarVale.ImageList = Me.ImgList
        Me.BtnGenerarVale.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnGenerarVale.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Near
        Me.BtnGenerarVale.Location = New System.Drawing.Point(346, 8)
        Me.BtnGenerarVale.Name = "BtnGenerarVale"
        Me.BtnGenerarVale.Size = New System.Drawing.Size(88, 56)
        Me.BtnGenerarVale.TabIndex = 10
        Me.BtnGenerarVale.Text = "&Generar Vale (F10)"
        '
        'frmMultFormasPago
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(643, 528)
        Me.Controls.Add(Me.FrmImportes)
        Me.Controls.Add(Me.FrmDatos)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMultFormasPago"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Múltiples Formas de Pago"
        Me.FrmDatos.ResumeLayout(False)
        Me.FrmDatos.PerformLayout()
        Me.FrmImportes.ResumeLayout(False)
        CType(Me.GrdFormasPago, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlImportes.ResumeLayout(False)
        Me.PnlImportes.PerformLayout()
        Me.PnlButtons.ResumeLayout(False)
        Me.PnlAceptar.ResumeLayout(False)
        Me.PnlOpciones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
