<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCobrar
    Inherits System.Windows.Forms.Form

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

    Public WithEvents FrmImportes As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents PnlImportes As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents GrdFormasPago As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents LblTotal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblCambio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbCambio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbEntrega As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblEntrega As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents ImgList As System.Windows.Forms.ImageList
    Public WithEvents LblValeGenerado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtValeGenerado As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents TxtValePedido As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblValePedido As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FlowFormasPago As System.Windows.Forms.FlowLayoutPanel
    Public WithEvents FrmFormasPago As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents PnlKeyboard As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents TxtInputData As System.Windows.Forms.TextBox
    Public WithEvents BtnClearE As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum1 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnSigno As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum9 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnComa As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum0 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum8 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum7 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum3 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum2 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum6 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum5 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnClear As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents PnlCab As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PnlGrdInput As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PnlAceptar As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents ULblLine As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents BtnRestante As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnCobrarFacturar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents PnlInfo As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents btnImprimirAparcar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum4 As Cyrinex.Expertis.Engine.UI.Button
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCobrar))
        Dim GrdFormasPago_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FrmImportes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlImportes = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ULblLine = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblCambio = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtValePedido = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtValeGenerado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.NtbCambio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbEntrega = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblValePedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblValeGenerado = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblEntrega = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.GrdFormasPago = New Cyrinex.Expertis.Engine.UI.Grid
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FlowFormasPago = New System.Windows.Forms.FlowLayoutPanel
        Me.FrmFormasPago = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlKeyboard = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnRestante = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlAceptar = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCobrarFacturar = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtInputData = New System.Windows.Forms.TextBox
        Me.BtnClearE = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum1 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnSigno = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum9 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnComa = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum0 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum8 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum7 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum3 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum2 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum6 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum5 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnClear = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum4 = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlCab = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PnlGrdInput = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PnlInfo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnImprimirAparcar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmImportes.SuspendLayout()
        Me.PnlImportes.suspendlayout
        CType(Me.GrdFormasPago, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmFormasPago.SuspendLayout()
        Me.PnlKeyboard.suspendlayout
        Me.PnlAceptar.suspendlayout
        Me.PnlCab.suspendlayout
        Me.PnlGrdInput.suspendlayout
        Me.PnlInfo.suspendlayout
        Me.SuspendLayout()
        '
        'FrmImportes
        '
        Me.FrmImportes.Controls.Add(Me.PnlImportes)
        Me.FrmImportes.Dock = System.Windows.Forms.DockStyle.Left
        Me.FrmImportes.Location = New System.Drawing.Point(0, 0)
        Me.FrmImportes.Name = "FrmImportes"
        Me.FrmImportes.Size = New System.Drawing.Size(272, 211)
        Me.FrmImportes.TabIndex = 2
        Me.FrmImportes.TabStop = False
        Me.FrmImportes.Text = "Importes / Formas de Pago"
        '
        'PnlImportes
        '
        Me.PnlImportes.Controls.Add(Me.ULblLine)
        Me.PnlImportes.Controls.Add(Me.LblCambio)
        Me.PnlImportes.Controls.Add(Me.TxtValePedido)
        Me.PnlImportes.Controls.Add(Me.TxtValeGenerado)
        Me.PnlImportes.Controls.Add(Me.NtbCambio)
        Me.PnlImportes.Controls.Add(Me.NtbEntrega)
        Me.PnlImportes.Controls.Add(Me.LblValePedido)
        Me.PnlImportes.Controls.Add(Me.NtbTotal)
        Me.PnlImportes.Controls.Add(Me.LblValeGenerado)
        Me.PnlImportes.Controls.Add(Me.LblEntrega)
        Me.PnlImportes.Controls.Add(Me.LblTotal)
        Me.PnlImportes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlImportes.Location = New System.Drawing.Point(3, 17)
        Me.PnlImportes.Name = "PnlImportes"
        Me.PnlImportes.Size = New System.Drawing.Size(266, 191)
        Me.PnlImportes.TabIndex = 3
        '
        'ULblLine
        '
        Me.ULblLine.Location = New System.Drawing.Point(148, 115)
        Me.ULblLine.Name = "ULblLine"
        Me.ULblLine.Size = New System.Drawing.Size(112, 10)
        Me.ULblLine.TabIndex = 11
        '
        'LblCambio
        '
        Me.LblCambio.AutoSize = False
        Me.LblCambio.Location = New System.Drawing.Point(7, 82)
        Me.LblCambio.Name = "LblCambio"
        Me.LblCambio.Size = New System.Drawing.Size(135, 32)
        Me.LblCambio.TabIndex = 6
        Me.LblCambio.Text = "CAMBIO"
        Me.LblCambio.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtValePedido
        '
        Me.TxtValePedido.DisabledBackColor = System.Drawing.Color.White
        Me.TxtValePedido.Location = New System.Drawing.Point(148, 131)
        Me.TxtValePedido.Name = "TxtValePedido"
        Me.TxtValePedido.ReadOnly = True
        Me.TxtValePedido.Size = New System.Drawing.Size(112, 21)
        Me.TxtValePedido.TabIndex = 10
        Me.TxtValePedido.TabStop = False
        Me.TxtValePedido.Visible = false
        '
        'TxtValeGenerado
        '
        Me.TxtValeGenerado.DisabledBackColor = System.Drawing.Color.White
        Me.TxtValeGenerado.Location = New System.Drawing.Point(148, 159)
        Me.TxtValeGenerado.Name = "TxtValeGenerado"
        Me.TxtValeGenerado.ReadOnly = True
        Me.TxtValeGenerado.Size = New System.Drawing.Size(112, 21)
        Me.TxtValeGenerado.TabIndex = 8
        Me.TxtValeGenerado.TabStop = False
        Me.TxtValeGenerado.Visible = false
        '
        'NtbCambio
        '
        Me.NtbCambio.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCambio.Location = New System.Drawing.Point(148, 82)
        Me.NtbCambio.Name = "NtbCambio"
        Me.NtbCambio.ReadOnly = True
        Me.NtbCambio.Size = New System.Drawing.Size(112, 21)
        Me.NtbCambio.TabIndex = 7
        Me.NtbCambio.TabStop = False
        '
        'NtbEntrega
        '
        Me.NtbEntrega.DisabledBackColor = System.Drawing.Color.White
        Me.NtbEntrega.Location = New System.Drawing.Point(148, 45)
        Me.NtbEntrega.Name = "NtbEntrega"
        Me.NtbEntrega.ReadOnly = True
        Me.NtbEntrega.Size = New System.Drawing.Size(112, 21)
        Me.NtbEntrega.TabIndex = 5
        Me.NtbEntrega.TabStop = False
        '
        'LblValePedido
        '
        Me.LblValePedido.AutoSize = False
        Me.LblValePedido.Location = New System.Drawing.Point(3, 131)
        Me.LblValePedido.Name = "LblValePedido"
        Me.LblValePedido.Size = New System.Drawing.Size(139, 22)
        Me.LblValePedido.TabIndex = 9
        Me.LblValePedido.Text = "VALE PED."
        Me.LblValePedido.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LblValePedido.Visible = false
        '
        'NtbTotal
        '
        Me.NtbTotal.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotal.Location = New System.Drawing.Point(148, 7)
        Me.NtbTotal.Name = "NtbTotal"
        Me.NtbTotal.ReadOnly = True
        Me.NtbTotal.Size = New System.Drawing.Size(112, 21)
        Me.NtbTotal.TabIndex = 4
        Me.NtbTotal.TabStop = False
        '
        'LblValeGenerado
        '
        Me.LblValeGenerado.AutoSize = False
        Me.LblValeGenerado.Location = New System.Drawing.Point(3, 159)
        Me.LblValeGenerado.Name = "LblValeGenerado"
        Me.LblValeGenerado.Size = New System.Drawing.Size(139, 22)
        Me.LblValeGenerado.TabIndex = 7
        Me.LblValeGenerado.Text = "VALE GEN."
        Me.LblValeGenerado.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LblValeGenerado.Visible = false
        '
        'LblEntrega
        '
        Me.LblEntrega.AutoSize = False
        Me.LblEntrega.Location = New System.Drawing.Point(7, 45)
        Me.LblEntrega.Name = "LblEntrega"
        Me.LblEntrega.Size = New System.Drawing.Size(135, 28)
        Me.LblEntrega.TabIndex = 1
        Me.LblEntrega.Text = "ENTREGA"
        Me.LblEntrega.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblTotal
        '
        Me.LblTotal.AutoSize = False
        Me.LblTotal.Location = New System.Drawing.Point(7, 7)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(135, 28)
        Me.LblTotal.TabIndex = 0
        Me.LblTotal.Text = "TOTAL"
        Me.LblTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.ImgList.Images.SetKeyName(6, "money.ICO")
        Me.ImgList.Images.SetKeyName(7, "checks.ico")
        Me.ImgList.Images.SetKeyName(8, "find_again.ico")
        Me.ImgList.Images.SetKeyName(9, "xAutofacturacion.ico")
        '
        'GrdFormasPago
        '
        Me.GrdFormasPago.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdFormasPago.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdFormasPago.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdFormasPago.AlternatingColors = true
        GrdFormasPago_DesignTimeLayout.LayoutString = resources.GetString("GrdFormasPago_DesignTimeLayout.LayoutString")
        Me.GrdFormasPago.DesignTimeLayout = GrdFormasPago_DesignTimeLayout
        Me.GrdFormasPago.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdFormasPago.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdFormasPago.EntityName = "CentroGestionFormaPago"
        Me.GrdFormasPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GrdFormasPago.KeyField = "IDCentroGestionFP"
        Me.GrdFormasPago.Location = New System.Drawing.Point(0, 0)
        Me.GrdFormasPago.Name = "GrdFormasPago"
        Me.GrdFormasPago.PrimaryDataFields = Nothing
        Me.GrdFormasPago.SecondaryDataFields = Nothing
        Me.GrdFormasPago.Size = New System.Drawing.Size(329, 387)
        Me.GrdFormasPago.TabIndex = 7
        Me.GrdFormasPago.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdFormasPago.ViewName = "vFrmCentroGestFP"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnAceptar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Top
        Me.BtnAceptar.Location = New System.Drawing.Point(7, 3)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(67, 56)
        Me.BtnAceptar.TabIndex = 11
        Me.BtnAceptar.Tag = "ACEPTAR"
        Me.BtnAceptar.Text = "Cobrar"
        Me.BtnAceptar.ToolTipText = "F11"
        Me.BtnAceptar.UseThemes = true
        Me.BtnAceptar.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnCancelar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Top
        Me.BtnCancelar.Location = New System.Drawing.Point(147, 3)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(67, 56)
        Me.BtnCancelar.TabIndex = 12
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.ToolTipText = "F12"
        Me.BtnCancelar.UseThemes = true
        Me.BtnCancelar.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'FlowFormasPago
        '
        Me.FlowFormasPago.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowFormasPago.Location = New System.Drawing.Point(3, 17)
        Me.FlowFormasPago.Name = "FlowFormasPago"
        Me.FlowFormasPago.Size = New System.Drawing.Size(268, 191)
        Me.FlowFormasPago.TabIndex = 3
        '
        'FrmFormasPago
        '
        Me.FrmFormasPago.Controls.Add(Me.FlowFormasPago)
        Me.FrmFormasPago.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmFormasPago.Location = New System.Drawing.Point(272, 0)
        Me.FrmFormasPago.Name = "FrmFormasPago"
        Me.FrmFormasPago.Size = New System.Drawing.Size(274, 211)
        Me.FrmFormasPago.TabIndex = 4
        Me.FrmFormasPago.TabStop = False
        Me.FrmFormasPago.Text = "Formas de Pago"
        '
        'PnlKeyboard
        '
        Me.PnlKeyboard.Controls.Add(Me.btnImprimirAparcar)
        Me.PnlKeyboard.Controls.Add(Me.BtnRestante)
        Me.PnlKeyboard.Controls.Add(Me.PnlAceptar)
        Me.PnlKeyboard.Controls.Add(Me.TxtInputData)
        Me.PnlKeyboard.Controls.Add(Me.BtnClearE)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum1)
        Me.PnlKeyboard.Controls.Add(Me.BtnSigno)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum9)
        Me.PnlKeyboard.Controls.Add(Me.BtnComa)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum0)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum8)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum7)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum3)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum2)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum6)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum5)
        Me.PnlKeyboard.Controls.Add(Me.BtnClear)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum4)
        Me.PnlKeyboard.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlKeyboard.Location = New System.Drawing.Point(329, 0)
        Me.PnlKeyboard.Name = "PnlKeyboard"
        Me.PnlKeyboard.Size = New System.Drawing.Size(217, 387)
        Me.PnlKeyboard.TabIndex = 5
        '
        'BtnRestante
        '
        Me.BtnRestante.Font = New System.Drawing.Font("Verdana", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRestante.ImageIndex = 6
        Me.BtnRestante.ImageList = Me.ImgList
        Me.BtnRestante.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnRestante.Location = New System.Drawing.Point(168, 152)
        Me.BtnRestante.Name = "BtnRestante"
        Me.BtnRestante.Size = New System.Drawing.Size(46, 51)
        Me.BtnRestante.TabIndex = 32
        Me.BtnRestante.TabStop = False
        Me.BtnRestante.Tag = "Restante"
        Me.BtnRestante.UseThemes = true
        Me.BtnRestante.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'PnlAceptar
        '
        Me.PnlAceptar.Controls.Add(Me.BtnCobrarFacturar)
        Me.PnlAceptar.Controls.Add(Me.BtnCancelar)
        Me.PnlAceptar.Controls.Add(Me.BtnAceptar)
        Me.PnlAceptar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlAceptar.Location = New System.Drawing.Point(0, 324)
        Me.PnlAceptar.Name = "PnlAceptar"
        Me.PnlAceptar.Size = New System.Drawing.Size(217, 63)
        Me.PnlAceptar.TabIndex = 31
        '
        'BtnCobrarFacturar
        '
        Me.BtnCobrarFacturar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnCobrarFacturar.ImageIndex = 7
        Me.BtnCobrarFacturar.ImageList = Me.ImgList
        Me.BtnCobrarFacturar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnCobrarFacturar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Top
        Me.BtnCobrarFacturar.Location = New System.Drawing.Point(77, 3)
        Me.BtnCobrarFacturar.Name = "BtnCobrarFacturar"
        Me.BtnCobrarFacturar.Size = New System.Drawing.Size(66, 56)
        Me.BtnCobrarFacturar.TabIndex = 13
        Me.BtnCobrarFacturar.Tag = "ACEPTARFACTURAR"
        Me.BtnCobrarFacturar.Text = "Cobrar / Facturar"
        Me.BtnCobrarFacturar.ToolTipText = "F11"
        Me.BtnCobrarFacturar.UseThemes = true
        Me.BtnCobrarFacturar.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'TxtInputData
        '
        Me.TxtInputData.Font = New System.Drawing.Font("Verdana", 14!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInputData.Location = New System.Drawing.Point(7, 6)
        Me.TxtInputData.Name = "TxtInputData"
        Me.TxtInputData.ReadOnly = True
        Me.TxtInputData.Size = New System.Drawing.Size(207, 30)
        Me.TxtInputData.TabIndex = 30
        Me.TxtInputData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnClearE
        '
        Me.BtnClearE.Font = New System.Drawing.Font("Verdana", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClearE.Location = New System.Drawing.Point(168, 96)
        Me.BtnClearE.Name = "BtnClearE"
        Me.BtnClearE.Size = New System.Drawing.Size(46, 51)
        Me.BtnClearE.TabIndex = 27
        Me.BtnClearE.TabStop = False
        Me.BtnClearE.Tag = "CE"
        Me.BtnClearE.Text = "CE"
        Me.BtnClearE.UseThemes = true
        Me.BtnClearE.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum1
        '
        Me.BtnNum1.Font = New System.Drawing.Font("Verdana", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum1.Location = New System.Drawing.Point(7, 152)
        Me.BtnNum1.Name = "BtnNum1"
        Me.BtnNum1.Size = New System.Drawing.Size(46, 51)
        Me.BtnNum1.TabIndex = 14
        Me.BtnNum1.TabStop = False
        Me.BtnNum1.Tag = "1"
        Me.BtnNum1.Text = "1"
        Me.BtnNum1.UseThemes = true
        Me.BtnNum1.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnSigno
        '
        Me.BtnSigno.Font = New System.Drawing.Font("Verdana", 16!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSigno.Location = New System.Drawing.Point(117, 209)
        Me.BtnSigno.Name = "BtnSigno"
        Me.BtnSigno.Size = New System.Drawing.Size(46, 51)
        Me.BtnSigno.TabIndex = 25
        Me.BtnSigno.TabStop = False
        Me.BtnSigno.Tag = "-"
        Me.BtnSigno.Text = "-"
        Me.BtnSigno.UseThemes = true
        Me.BtnSigno.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum9
        '
        Me.BtnNum9.Font = New System.Drawing.Font("Verdana", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum9.Location = New System.Drawing.Point(117, 39)
        Me.BtnNum9.Name = "BtnNum9"
        Me.BtnNum9.Size = New System.Drawing.Size(46, 51)
        Me.BtnNum9.TabIndex = 22
        Me.BtnNum9.TabStop = False
        Me.BtnNum9.Tag = "9"
        Me.BtnNum9.Text = "9"
        Me.BtnNum9.UseThemes = true
        Me.BtnNum9.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnComa
        '
        Me.BtnComa.Font = New System.Drawing.Font("Verdana", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnComa.Location = New System.Drawing.Point(62, 208)
        Me.BtnComa.Name = "BtnComa"
        Me.BtnComa.Size = New System.Drawing.Size(46, 51)
        Me.BtnComa.TabIndex = 24
        Me.BtnComa.TabStop = False
        Me.BtnComa.Tag = ","
        Me.BtnComa.Text = ","
        Me.BtnComa.UseThemes = true
        Me.BtnComa.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum0
        '
        Me.BtnNum0.Font = New System.Drawing.Font("Verdana", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum0.Location = New System.Drawing.Point(7, 209)
        Me.BtnNum0.Name = "BtnNum0"
        Me.BtnNum0.Size = New System.Drawing.Size(46, 51)
        Me.BtnNum0.TabIndex = 23
        Me.BtnNum0.TabStop = False
        Me.BtnNum0.Tag = "0"
        Me.BtnNum0.Text = "0"
        Me.BtnNum0.UseThemes = true
        Me.BtnNum0.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum8
        '
        Me.BtnNum8.Font = New System.Drawing.Font("Verdana", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum8.Location = New System.Drawing.Point(62, 39)
        Me.BtnNum8.Name = "BtnNum8"
        Me.BtnNum8.Size = New System.Drawing.Size(46, 51)
        Me.BtnNum8.TabIndex = 21
        Me.BtnNum8.TabStop = False
        Me.BtnNum8.Tag = "8"
        Me.BtnNum8.Text = "8"
        Me.BtnNum8.UseThemes = true
        Me.BtnNum8.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum7
        '
        Me.BtnNum7.Font = New System.Drawing.Font("Verdana", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum7.Location = New System.Drawing.Point(7, 39)
        Me.BtnNum7.Name = "BtnNum7"
        Me.BtnNum7.Size = New System.Drawing.Size(46, 51)
        Me.BtnNum7.TabIndex = 20
        Me.BtnNum7.TabStop = False
        Me.BtnNum7.Tag = "7"
        Me.BtnNum7.Text = "7"
        Me.BtnNum7.UseThemes = true
        Me.BtnNum7.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum3
        '
        Me.BtnNum3.Font = New System.Drawing.Font("Verdana", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum3.Location = New System.Drawing.Point(117, 152)
        Me.BtnNum3.Name = "BtnNum3"
        Me.BtnNum3.Size = New System.Drawing.Size(46, 51)
        Me.BtnNum3.TabIndex = 16
        Me.BtnNum3.TabStop = False
        Me.BtnNum3.Tag = "3"
        Me.BtnNum3.Text = "3"
        Me.BtnNum3.UseThemes = true
        Me.BtnNum3.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum2
        '
        Me.BtnNum2.Font = New System.Drawing.Font("Verdana", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum2.Location = New System.Drawing.Point(62, 152)
        Me.BtnNum2.Name = "BtnNum2"
        Me.BtnNum2.Size = New System.Drawing.Size(46, 51)
        Me.BtnNum2.TabIndex = 15
        Me.BtnNum2.TabStop = False
        Me.BtnNum2.Tag = "2"
        Me.BtnNum2.Text = "2"
        Me.BtnNum2.UseThemes = true
        Me.BtnNum2.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum6
        '
        Me.BtnNum6.Font = New System.Drawing.Font("Verdana", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum6.Location = New System.Drawing.Point(117, 96)
        Me.BtnNum6.Name = "BtnNum6"
        Me.BtnNum6.Size = New System.Drawing.Size(46, 51)
        Me.BtnNum6.TabIndex = 19
        Me.BtnNum6.TabStop = False
        Me.BtnNum6.Tag = "6"
        Me.BtnNum6.Text = "6"
        Me.BtnNum6.UseThemes = true
        Me.BtnNum6.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum5
        '
        Me.BtnNum5.Font = New System.Drawing.Font("Verdana", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum5.Location = New System.Drawing.Point(62, 96)
        Me.BtnNum5.Name = "BtnNum5"
        Me.BtnNum5.Size = New System.Drawing.Size(46, 51)
        Me.BtnNum5.TabIndex = 18
        Me.BtnNum5.TabStop = False
        Me.BtnNum5.Tag = "5"
        Me.BtnNum5.Text = "5"
        Me.BtnNum5.UseThemes = true
        Me.BtnNum5.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Verdana", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Location = New System.Drawing.Point(168, 39)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(46, 51)
        Me.BtnClear.TabIndex = 26
        Me.BtnClear.TabStop = False
        Me.BtnClear.Tag = "C"
        Me.BtnClear.Text = "C"
        Me.BtnClear.UseThemes = true
        Me.BtnClear.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum4
        '
        Me.BtnNum4.Font = New System.Drawing.Font("Verdana", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum4.Location = New System.Drawing.Point(7, 96)
        Me.BtnNum4.Name = "BtnNum4"
        Me.BtnNum4.Size = New System.Drawing.Size(46, 51)
        Me.BtnNum4.TabIndex = 17
        Me.BtnNum4.TabStop = False
        Me.BtnNum4.Tag = "4"
        Me.BtnNum4.Text = "4"
        Me.BtnNum4.UseThemes = true
        Me.BtnNum4.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'PnlCab
        '
        Me.PnlCab.Controls.Add(Me.FrmFormasPago)
        Me.PnlCab.Controls.Add(Me.FrmImportes)
        Me.PnlCab.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCab.Location = New System.Drawing.Point(0, 0)
        Me.PnlCab.Name = "PnlCab"
        Me.PnlCab.Size = New System.Drawing.Size(546, 211)
        Me.PnlCab.TabIndex = 8
        '
        'PnlGrdInput
        '
        Me.PnlGrdInput.Controls.Add(Me.PnlInfo)
        Me.PnlGrdInput.Controls.Add(Me.PnlKeyboard)
        Me.PnlGrdInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlGrdInput.Location = New System.Drawing.Point(0, 211)
        Me.PnlGrdInput.Name = "PnlGrdInput"
        Me.PnlGrdInput.Size = New System.Drawing.Size(546, 387)
        Me.PnlGrdInput.TabIndex = 9
        '
        'PnlInfo
        '
        Me.PnlInfo.Controls.Add(Me.GrdFormasPago)
        Me.PnlInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlInfo.Location = New System.Drawing.Point(0, 0)
        Me.PnlInfo.Name = "PnlInfo"
        Me.PnlInfo.Size = New System.Drawing.Size(329, 387)
        Me.PnlInfo.TabIndex = 8
        '
        'btnImprimirAparcar
        '
        Me.btnImprimirAparcar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.btnImprimirAparcar.ImageIndex = 9
        Me.btnImprimirAparcar.ImageList = Me.ImgList
        Me.btnImprimirAparcar.ImageSize = New System.Drawing.Size(25, 25)
        Me.btnImprimirAparcar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Top
        Me.btnImprimirAparcar.Location = New System.Drawing.Point(77, 262)
        Me.btnImprimirAparcar.Name = "btnImprimirAparcar"
        Me.btnImprimirAparcar.Size = New System.Drawing.Size(136, 59)
        Me.btnImprimirAparcar.TabIndex = 33
        Me.btnImprimirAparcar.Text = "Imprimir y Aparcar"
        Me.btnImprimirAparcar.UseThemes = true
        Me.btnImprimirAparcar.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'frmCobrar
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(546, 598)
        Me.ControlBox = false
        Me.Controls.Add(Me.PnlGrdInput)
        Me.Controls.Add(Me.PnlCab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmCobrar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestión del Cobro"
        Me.FrmImportes.ResumeLayout(false)
        Me.PnlImportes.resumelayout(false)
        Me.PnlImportes.PerformLayout
        CType(Me.GrdFormasPago, System.ComponentModel.ISupportInitialize).EndInit
        Me.FrmFormasPago.ResumeLayout(false)
        Me.PnlKeyboard.resumelayout(false)
        Me.PnlKeyboard.PerformLayout
        Me.PnlAceptar.resumelayout(false)
        Me.PnlCab.resumelayout(false)
        Me.PnlGrdInput.resumelayout(false)
        Me.PnlInfo.resumelayout(false)
        Me.ResumeLayout(false)

End Sub
End Class
