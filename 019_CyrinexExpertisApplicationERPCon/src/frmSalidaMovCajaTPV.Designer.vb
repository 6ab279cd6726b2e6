<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalidaMovCajaTPV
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
        Dim GrdMovCaja_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalidaMovCajaTPV))
        GrdMovCaja_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.FrmDatosSalida = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdMovCaja = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlInfo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ULblDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblFecha = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblTPV = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblTPV = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblCentroGestion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlNumPad = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnBarra = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtInputData = New System.Windows.Forms.TextBox
        Me.BtnSigno = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnComa = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnOK = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnClearE = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum1 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum9 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum0 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum8 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum7 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum3 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum2 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum6 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum5 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnClear = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum4 = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatosSalida.SuspendLayout()
        CType(Me.GrdMovCaja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlInfo.suspendlayout()
        Me.pnlNumPad.suspendlayout()
        Me.PnlButtons.suspendlayout()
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
        Me.ImgList.Images.SetKeyName(4, "")
        Me.ImgList.Images.SetKeyName(5, "outbox.ico")
        '
        'FrmDatosSalida
        '
        Me.FrmDatosSalida.Controls.Add(Me.GrdMovCaja)
        Me.FrmDatosSalida.Controls.Add(Me.PnlInfo)
        Me.FrmDatosSalida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosSalida.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosSalida.Name = "FrmDatosSalida"
        Me.FrmDatosSalida.Size = New System.Drawing.Size(635, 350)
        Me.FrmDatosSalida.TabIndex = 1
        Me.FrmDatosSalida.TabStop = False
        Me.FrmDatosSalida.Text = "Datos Salida Caja"
        '
        'GrdMovCaja
        '
        Me.GrdMovCaja.AccessibleDescription = "CTRL+F9"
        Me.GrdMovCaja.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCContable", "PlanContable", "IDCContable"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo")})
        GrdMovCaja_DesignTimeLayout.LayoutString = resources.GetString("GrdMovCaja_DesignTimeLayout.LayoutString")
        Me.GrdMovCaja.DesignTimeLayout = GrdMovCaja_DesignTimeLayout
        Me.GrdMovCaja.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdMovCaja.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdMovCaja.EntityName = "DiarioCaja"
        Me.GrdMovCaja.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdMovCaja.KeyField = "IDDiarioCaja"
        Me.GrdMovCaja.Location = New System.Drawing.Point(3, 141)
        Me.GrdMovCaja.Name = "GrdMovCaja"
        Me.GrdMovCaja.PrimaryDataFields = Nothing
        Me.GrdMovCaja.SecondaryDataFields = Nothing
        Me.GrdMovCaja.Size = New System.Drawing.Size(629, 206)
        Me.GrdMovCaja.TabIndex = 0
        Me.GrdMovCaja.UseCheck = True
        Me.GrdMovCaja.ViewName = "vControlCajaMovimientos"
        '
        'PnlInfo
        '
        Me.PnlInfo.Controls.Add(Me.ULblDescOperario)
        Me.PnlInfo.Controls.Add(Me.ULblFecha)
        Me.PnlInfo.Controls.Add(Me.LblFecha)
        Me.PnlInfo.Controls.Add(Me.ULblOperario)
        Me.PnlInfo.Controls.Add(Me.LblOperario)
        Me.PnlInfo.Controls.Add(Me.ULblTPV)
        Me.PnlInfo.Controls.Add(Me.LblTPV)
        Me.PnlInfo.Controls.Add(Me.ULblCentroGestion)
        Me.PnlInfo.Controls.Add(Me.LblCentroGestion)
        Me.PnlInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlInfo.Location = New System.Drawing.Point(3, 17)
        Me.PnlInfo.Name = "PnlInfo"
        Me.PnlInfo.Size = New System.Drawing.Size(629, 124)
        Me.PnlInfo.TabIndex = 1
        '
        'ULblDescOperario
        '
        Me.ULblDescOperario.Location = New System.Drawing.Point(263, 66)
        Me.ULblDescOperario.Name = "ULblDescOperario"
        Me.ULblDescOperario.Size = New System.Drawing.Size(359, 23)
        Me.ULblDescOperario.TabIndex = 8
        '
        'ULblFecha
        '
        Me.ULblFecha.Location = New System.Drawing.Point(108, 95)
        Me.ULblFecha.Name = "ULblFecha"
        Me.ULblFecha.Size = New System.Drawing.Size(514, 23)
        Me.ULblFecha.TabIndex = 7
        '
        'LblFecha
        '
        Me.LblFecha.Location = New System.Drawing.Point(9, 100)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(40, 13)
        Me.LblFecha.TabIndex = 6
        Me.LblFecha.Text = "Fecha"
        '
        'ULblOperario
        '
        Me.ULblOperario.Location = New System.Drawing.Point(108, 66)
        Me.ULblOperario.Name = "ULblOperario"
        Me.ULblOperario.Size = New System.Drawing.Size(149, 23)
        Me.ULblOperario.TabIndex = 5
        '
        'LblOperario
        '
        Me.LblOperario.Location = New System.Drawing.Point(9, 71)
        Me.LblOperario.Name = "LblOperario"
        Me.LblOperario.Size = New System.Drawing.Size(57, 13)
        Me.LblOperario.TabIndex = 4
        Me.LblOperario.Text = "Operario"
        '
        'ULblTPV
        '
        Me.ULblTPV.Location = New System.Drawing.Point(108, 36)
        Me.ULblTPV.Name = "ULblTPV"
        Me.ULblTPV.Size = New System.Drawing.Size(514, 23)
        Me.ULblTPV.TabIndex = 3
        '
        'LblTPV
        '
        Me.LblTPV.Location = New System.Drawing.Point(9, 41)
        Me.LblTPV.Name = "LblTPV"
        Me.LblTPV.Size = New System.Drawing.Size(34, 13)
        Me.LblTPV.TabIndex = 2
        Me.LblTPV.Text = "Caja"
        '
        'ULblCentroGestion
        '
        Me.ULblCentroGestion.Location = New System.Drawing.Point(108, 7)
        Me.ULblCentroGestion.Name = "ULblCentroGestion"
        Me.ULblCentroGestion.Size = New System.Drawing.Size(514, 23)
        Me.ULblCentroGestion.TabIndex = 1
        '
        'LblCentroGestion
        '
        Me.LblCentroGestion.Location = New System.Drawing.Point(9, 12)
        Me.LblCentroGestion.Name = "LblCentroGestion"
        Me.LblCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.LblCentroGestion.TabIndex = 0
        Me.LblCentroGestion.Text = "Centro Gestión"
        '
        'pnlNumPad
        '
        Me.pnlNumPad.Controls.Add(Me.BtnBarra)
        Me.pnlNumPad.Controls.Add(Me.TxtInputData)
        Me.pnlNumPad.Controls.Add(Me.BtnSigno)
        Me.pnlNumPad.Controls.Add(Me.BtnComa)
        Me.pnlNumPad.Controls.Add(Me.PnlButtons)
        Me.pnlNumPad.Controls.Add(Me.btnOK)
        Me.pnlNumPad.Controls.Add(Me.BtnClearE)
        Me.pnlNumPad.Controls.Add(Me.BtnNum1)
        Me.pnlNumPad.Controls.Add(Me.BtnNum9)
        Me.pnlNumPad.Controls.Add(Me.BtnNum0)
        Me.pnlNumPad.Controls.Add(Me.BtnNum8)
        Me.pnlNumPad.Controls.Add(Me.BtnNum7)
        Me.pnlNumPad.Controls.Add(Me.BtnNum3)
        Me.pnlNumPad.Controls.Add(Me.BtnNum2)
        Me.pnlNumPad.Controls.Add(Me.BtnNum6)
        Me.pnlNumPad.Controls.Add(Me.BtnNum5)
        Me.pnlNumPad.Controls.Add(Me.BtnClear)
        Me.pnlNumPad.Controls.Add(Me.BtnNum4)
        Me.pnlNumPad.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlNumPad.Location = New System.Drawing.Point(635, 0)
        Me.pnlNumPad.Name = "pnlNumPad"
        Me.pnlNumPad.Size = New System.Drawing.Size(259, 350)
        Me.pnlNumPad.TabIndex = 2
        '
        'BtnBarra
        '
        Me.BtnBarra.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBarra.Location = New System.Drawing.Point(198, 168)
        Me.BtnBarra.Name = "BtnBarra"
        Me.BtnBarra.Size = New System.Drawing.Size(55, 55)
        Me.BtnBarra.TabIndex = 46
        Me.BtnBarra.TabStop = False
        Me.BtnBarra.Tag = "/"
        Me.BtnBarra.Text = "/"
        Me.BtnBarra.UseThemes = True
        Me.BtnBarra.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'TxtInputData
        '
        Me.TxtInputData.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInputData.Location = New System.Drawing.Point(6, 12)
        Me.TxtInputData.Name = "TxtInputData"
        Me.TxtInputData.ReadOnly = True
        Me.TxtInputData.Size = New System.Drawing.Size(247, 30)
        Me.TxtInputData.TabIndex = 45
        Me.TxtInputData.TabStop = False
        Me.TxtInputData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnSigno
        '
        Me.BtnSigno.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSigno.Location = New System.Drawing.Point(198, 107)
        Me.BtnSigno.Name = "BtnSigno"
        Me.BtnSigno.Size = New System.Drawing.Size(55, 55)
        Me.BtnSigno.TabIndex = 19
        Me.BtnSigno.TabStop = False
        Me.BtnSigno.Tag = "-"
        Me.BtnSigno.Text = "-"
        Me.BtnSigno.UseThemes = True
        Me.BtnSigno.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnComa
        '
        Me.BtnComa.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnComa.Location = New System.Drawing.Point(198, 46)
        Me.BtnComa.Name = "BtnComa"
        Me.BtnComa.Size = New System.Drawing.Size(55, 55)
        Me.BtnComa.TabIndex = 18
        Me.BtnComa.TabStop = False
        Me.BtnComa.Tag = ","
        Me.BtnComa.Text = ","
        Me.BtnComa.UseThemes = True
        Me.BtnComa.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 287)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(259, 63)
        Me.PnlButtons.TabIndex = 16
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.BtnAceptar.Location = New System.Drawing.Point(6, 3)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(122, 55)
        Me.BtnAceptar.TabIndex = 9
        Me.BtnAceptar.Tag = "122"
        Me.BtnAceptar.Text = "Aceptar"
        Me.BtnAceptar.ToolTipText = "F11"
        Me.BtnAceptar.UseThemes = True
        Me.BtnAceptar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.BtnCancelar.Location = New System.Drawing.Point(138, 3)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(115, 55)
        Me.BtnCancelar.TabIndex = 10
        Me.BtnCancelar.Tag = "123"
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.ToolTipText = "F12"
        Me.BtnCancelar.UseThemes = True
        Me.BtnCancelar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ImageIndex = 0
        Me.btnOK.ImageList = Me.ImgList
        Me.btnOK.Location = New System.Drawing.Point(198, 229)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(55, 55)
        Me.btnOK.TabIndex = 15
        Me.btnOK.TabStop = False
        Me.btnOK.Tag = "ACEPTAR"
        Me.btnOK.ToolTipText = "F10"
        Me.btnOK.UseThemes = True
        Me.btnOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnClearE
        '
        Me.BtnClearE.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClearE.Location = New System.Drawing.Point(138, 229)
        Me.BtnClearE.Name = "BtnClearE"
        Me.BtnClearE.Size = New System.Drawing.Size(55, 55)
        Me.BtnClearE.TabIndex = 14
        Me.BtnClearE.TabStop = False
        Me.BtnClearE.Tag = "CE"
        Me.BtnClearE.Text = "CE"
        Me.BtnClearE.UseThemes = True
        Me.BtnClearE.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum1
        '
        Me.BtnNum1.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum1.Location = New System.Drawing.Point(6, 168)
        Me.BtnNum1.Name = "BtnNum1"
        Me.BtnNum1.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum1.TabIndex = 8
        Me.BtnNum1.TabStop = False
        Me.BtnNum1.Tag = "1"
        Me.BtnNum1.Text = "1"
        Me.BtnNum1.UseThemes = True
        Me.BtnNum1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum9
        '
        Me.BtnNum9.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum9.Location = New System.Drawing.Point(138, 46)
        Me.BtnNum9.Name = "BtnNum9"
        Me.BtnNum9.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum9.TabIndex = 2
        Me.BtnNum9.TabStop = False
        Me.BtnNum9.Tag = "9"
        Me.BtnNum9.Text = "9"
        Me.BtnNum9.UseThemes = True
        Me.BtnNum9.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum0
        '
        Me.BtnNum0.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum0.Location = New System.Drawing.Point(6, 229)
        Me.BtnNum0.Name = "BtnNum0"
        Me.BtnNum0.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum0.TabIndex = 12
        Me.BtnNum0.TabStop = False
        Me.BtnNum0.Tag = "0"
        Me.BtnNum0.Text = "0"
        Me.BtnNum0.UseThemes = True
        Me.BtnNum0.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum8
        '
        Me.BtnNum8.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum8.Location = New System.Drawing.Point(73, 46)
        Me.BtnNum8.Name = "BtnNum8"
        Me.BtnNum8.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum8.TabIndex = 1
        Me.BtnNum8.TabStop = False
        Me.BtnNum8.Tag = "8"
        Me.BtnNum8.Text = "8"
        Me.BtnNum8.UseThemes = True
        Me.BtnNum8.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum7
        '
        Me.BtnNum7.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum7.Location = New System.Drawing.Point(6, 46)
        Me.BtnNum7.Name = "BtnNum7"
        Me.BtnNum7.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum7.TabIndex = 0
        Me.BtnNum7.TabStop = False
        Me.BtnNum7.Tag = "7"
        Me.BtnNum7.Text = "7"
        Me.BtnNum7.UseThemes = True
        Me.BtnNum7.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum3
        '
        Me.BtnNum3.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum3.Location = New System.Drawing.Point(138, 168)
        Me.BtnNum3.Name = "BtnNum3"
        Me.BtnNum3.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum3.TabIndex = 10
        Me.BtnNum3.TabStop = False
        Me.BtnNum3.Tag = "3"
        Me.BtnNum3.Text = "3"
        Me.BtnNum3.UseThemes = True
        Me.BtnNum3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum2
        '
        Me.BtnNum2.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum2.Location = New System.Drawing.Point(73, 168)
        Me.BtnNum2.Name = "BtnNum2"
        Me.BtnNum2.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum2.TabIndex = 9
        Me.BtnNum2.TabStop = False
        Me.BtnNum2.Tag = "2"
        Me.BtnNum2.Text = "2"
        Me.BtnNum2.UseThemes = True
        Me.BtnNum2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum6
        '
        Me.BtnNum6.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum6.Location = New System.Drawing.Point(138, 107)
        Me.BtnNum6.Name = "BtnNum6"
        Me.BtnNum6.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum6.TabIndex = 6
        Me.BtnNum6.TabStop = False
        Me.BtnNum6.Tag = "6"
        Me.BtnNum6.Text = "6"
        Me.BtnNum6.UseThemes = True
        Me.BtnNum6.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum5
        '
        Me.BtnNum5.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum5.Location = New System.Drawing.Point(73, 107)
        Me.BtnNum5.Name = "BtnNum5"
        Me.BtnNum5.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum5.TabIndex = 5
        Me.BtnNum5.TabStop = False
        Me.BtnNum5.Tag = "5"
        Me.BtnNum5.Text = "5"
        Me.BtnNum5.UseThemes = True
        Me.BtnNum5.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Location = New System.Drawing.Point(73, 229)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(55, 55)
        Me.BtnClear.TabIndex = 13
        Me.BtnClear.TabStop = False
        Me.BtnClear.Tag = "C"
        Me.BtnClear.Text = "C"
        Me.BtnClear.UseThemes = True
        Me.BtnClear.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum4
        '
        Me.BtnNum4.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum4.Location = New System.Drawing.Point(6, 107)
        Me.BtnNum4.Name = "BtnNum4"
        Me.BtnNum4.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum4.TabIndex = 4
        Me.BtnNum4.TabStop = False
        Me.BtnNum4.Tag = "4"
        Me.BtnNum4.Text = "4"
        Me.BtnNum4.UseThemes = True
        Me.BtnNum4.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'frmSalidaMovCajaTPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 350)
        Me.ControlBox = False
        Me.Controls.Add(Me.FrmDatosSalida)
        Me.Controls.Add(Me.pnlNumPad)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSalidaMovCajaTPV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimientos Entrada/Salida Caja"
        Me.FrmDatosSalida.ResumeLayout(False)
        CType(Me.GrdMovCaja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlInfo.ResumeLayout(False)
        Me.PnlInfo.PerformLayout()
        Me.pnlNumPad.ResumeLayout(False)
        Me.pnlNumPad.PerformLayout()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents FrmDatosSalida As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdMovCaja As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlInfo As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ULblCentroGestion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblTPV As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblTPV As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblFecha As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents pnlNumPad As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents btnOK As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnClearE As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum1 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum9 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum0 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum8 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum7 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum3 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum2 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum6 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum5 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnClear As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum4 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents BtnSigno As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnComa As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents TxtInputData As System.Windows.Forms.TextBox
    Public WithEvents BtnBarra As Cyrinex.Expertis.Engine.UI.Button
End Class
