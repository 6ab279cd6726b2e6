<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalidaMovCaja
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalidaMovCaja))
        Dim GrdMovCaja_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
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
        Me.PnlButtons.SuspendLayout()
        Me.FrmDatosSalida.SuspendLayout()
        CType(Me.GrdMovCaja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 284)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(519, 65)
        Me.PnlButtons.TabIndex = 0
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageHorizontalAlignment = CType(1, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnAceptar.ImageVerticalAlignment = CType(4, Janus.Windows.EditControls.ImageVerticalAlignment)
        Me.BtnAceptar.Location = New System.Drawing.Point(178, 4)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(75, 56)
        Me.BtnAceptar.TabIndex = 13
        Me.BtnAceptar.Text = "&Aceptar (F11)"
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
        Me.BtnCancelar.ImageHorizontalAlignment = CType(1, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnCancelar.ImageVerticalAlignment = CType(4, Janus.Windows.EditControls.ImageVerticalAlignment)
        Me.BtnCancelar.Location = New System.Drawing.Point(266, 4)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(75, 56)
        Me.BtnCancelar.TabIndex = 14
        Me.BtnCancelar.Text = "&Cancelar (F12)"
        '
        'FrmDatosSalida
        '
        Me.FrmDatosSalida.Controls.Add(Me.GrdMovCaja)
        Me.FrmDatosSalida.Controls.Add(Me.PnlInfo)
        Me.FrmDatosSalida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosSalida.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosSalida.Name = "FrmDatosSalida"
        Me.FrmDatosSalida.Size = New System.Drawing.Size(519, 284)
        Me.FrmDatosSalida.TabIndex = 1
        Me.FrmDatosSalida.TabStop = False
        Me.FrmDatosSalida.Text = "Datos Salida Caja"
        '
        'GrdMovCaja
        '
        Me.GrdMovCaja.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCContable", "PlanContable", "IDCContable"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo")})
        GrdMovCaja_DesignTimeLayout.LayoutString = resources.GetString("GrdMovCaja_DesignTimeLayout.LayoutString")
        Me.GrdMovCaja.DesignTimeLayout = GrdMovCaja_DesignTimeLayout
        Me.GrdMovCaja.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdMovCaja.EnterKeyBehavior = CType(1, Janus.Windows.GridEX.EnterKeyBehavior)
        Me.GrdMovCaja.EntityName = "DiarioCaja"
        Me.GrdMovCaja.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdMovCaja.KeyField = "IDDiarioCaja"
        Me.GrdMovCaja.Location = New System.Drawing.Point(3, 141)
        Me.GrdMovCaja.Name = "GrdMovCaja"
        Me.GrdMovCaja.PrimaryDataFields = Nothing
        Me.GrdMovCaja.SecondaryDataFields = Nothing
        Me.GrdMovCaja.Size = New System.Drawing.Size(513, 140)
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
        Me.PnlInfo.Size = New System.Drawing.Size(513, 124)
        Me.PnlInfo.TabIndex = 1
        '
        'ULblDescOperario
        '
        Me.ULblDescOperario.Location = New System.Drawing.Point(215, 66)
        Me.ULblDescOperario.Name = "ULblDescOperario"
        Me.ULblDescOperario.Size = New System.Drawing.Size(273, 23)
        Me.ULblDescOperario.TabIndex = 8
        '
        'ULblFecha
        '
        Me.ULblFecha.Location = New System.Drawing.Point(108, 95)
        Me.ULblFecha.Name = "ULblFecha"
        Me.ULblFecha.Size = New System.Drawing.Size(380, 23)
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
        Me.ULblOperario.Size = New System.Drawing.Size(101, 23)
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
        Me.ULblTPV.Size = New System.Drawing.Size(380, 23)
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
        Me.ULblCentroGestion.Size = New System.Drawing.Size(380, 23)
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
        'frmSalidaMovCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 349)
        Me.Controls.Add(Me.FrmDatosSalida)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSalidaMovCaja"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimientos Caja"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmDatosSalida.ResumeLayout(False)
        CType(Me.GrdMovCaja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlInfo.ResumeLayout(False)
        Me.PnlInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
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
#End Region
End Class
