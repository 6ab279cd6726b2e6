Partial Class frmSeleccionCentroGestion
#Region " Código generado por el Diseñador de Windows Forms "

    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents AdvCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtCentroGestion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents LblVendedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescVendedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvVendedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmDatosVenta As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents NtbSaldoInicialCaja As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblSaldoInicial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtCaja As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSeleccionCentroGestion))
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.AdvCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtCentroGestion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblVendedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDescVendedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvVendedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmDatosVenta = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtCaja = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.NtbSaldoInicialCaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSaldoInicial = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons.suspendlayout()
        Me.FrmDatosVenta.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAceptar
        '
        Me.btnAceptar.ImageIndex = 0
        Me.btnAceptar.ImageList = Me.ImgList
        Me.btnAceptar.Location = New System.Drawing.Point(150, 6)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(104, 40)
        Me.btnAceptar.TabIndex = 6
        Me.btnAceptar.Text = "&Aceptar (F11)"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        '
        'AdvCentroGestion
        '
        Me.AdvCentroGestion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCentroGestion", Me.txtCentroGestion)})
        Me.AdvCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroGestion.EntityName = "CentroGestion"
        Me.AdvCentroGestion.Location = New System.Drawing.Point(6, 113)
        Me.AdvCentroGestion.Name = "AdvCentroGestion"
        Me.AdvCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.AdvCentroGestion.Size = New System.Drawing.Size(96, 23)
        Me.AdvCentroGestion.TabIndex = 2
        '
        'txtCentroGestion
        '
        Me.txtCentroGestion.Location = New System.Drawing.Point(107, 113)
        Me.txtCentroGestion.Name = "txtCentroGestion"
        Me.txtCentroGestion.Size = New System.Drawing.Size(288, 24)
        Me.txtCentroGestion.TabIndex = 3
        '
        'LblCentroGestion
        '
        Me.LblCentroGestion.Location = New System.Drawing.Point(3, 97)
        Me.LblCentroGestion.Name = "LblCentroGestion"
        Me.LblCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.LblCentroGestion.TabIndex = 4
        Me.LblCentroGestion.Text = "Centro Gestión"
        Me.LblCentroGestion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblVendedor
        '
        Me.LblVendedor.Location = New System.Drawing.Point(3, 139)
        Me.LblVendedor.Name = "LblVendedor"
        Me.LblVendedor.Size = New System.Drawing.Size(62, 13)
        Me.LblVendedor.TabIndex = 7
        Me.LblVendedor.Text = "Vendedor"
        Me.LblVendedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblDescVendedor
        '
        Me.ULblDescVendedor.Location = New System.Drawing.Point(105, 154)
        Me.ULblDescVendedor.Name = "ULblDescVendedor"
        Me.ULblDescVendedor.Size = New System.Drawing.Size(288, 24)
        Me.ULblDescVendedor.TabIndex = 6
        '
        'AdvVendedor
        '
        Me.AdvVendedor.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.ULblDescVendedor)})
        Me.AdvVendedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvVendedor.EntityName = "Operario"
        Me.AdvVendedor.Location = New System.Drawing.Point(6, 155)
        Me.AdvVendedor.Name = "AdvVendedor"
        Me.AdvVendedor.SecondaryDataFields = "IDOperario"
        Me.AdvVendedor.Size = New System.Drawing.Size(96, 23)
        Me.AdvVendedor.TabIndex = 3
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.btnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 184)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(405, 53)
        Me.PnlButtons.TabIndex = 5
        '
        'FrmDatosVenta
        '
        Me.FrmDatosVenta.Controls.Add(Me.TxtCaja)
        Me.FrmDatosVenta.Controls.Add(Me.NtbSaldoInicialCaja)
        Me.FrmDatosVenta.Controls.Add(Me.ULblDescVendedor)
        Me.FrmDatosVenta.Controls.Add(Me.AdvCentroGestion)
        Me.FrmDatosVenta.Controls.Add(Me.AdvVendedor)
        Me.FrmDatosVenta.Controls.Add(Me.txtCentroGestion)
        Me.FrmDatosVenta.Controls.Add(Me.LblVendedor)
        Me.FrmDatosVenta.Controls.Add(Me.LblCentroGestion)
        Me.FrmDatosVenta.Controls.Add(Me.LblCaja)
        Me.FrmDatosVenta.Controls.Add(Me.LblSaldoInicial)
        Me.FrmDatosVenta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosVenta.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosVenta.Name = "FrmDatosVenta"
        Me.FrmDatosVenta.Size = New System.Drawing.Size(405, 184)
        Me.FrmDatosVenta.TabIndex = 0
        Me.FrmDatosVenta.TabStop = False
        Me.FrmDatosVenta.Text = "Configuración TPV"
        '
        'TxtCaja
        '
        Me.TxtCaja.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCaja.Location = New System.Drawing.Point(6, 33)
        Me.TxtCaja.Name = "TxtCaja"
        Me.TxtCaja.ReadOnly = True
        Me.TxtCaja.Size = New System.Drawing.Size(200, 21)
        Me.TxtCaja.TabIndex = 0
        '
        'NtbSaldoInicialCaja
        '
        Me.NtbSaldoInicialCaja.DisabledBackColor = System.Drawing.Color.White
        Me.NtbSaldoInicialCaja.Location = New System.Drawing.Point(6, 73)
        Me.NtbSaldoInicialCaja.Name = "NtbSaldoInicialCaja"
        Me.NtbSaldoInicialCaja.Size = New System.Drawing.Size(200, 21)
        Me.NtbSaldoInicialCaja.TabIndex = 1
        '
        'LblCaja
        '
        Me.LblCaja.Location = New System.Drawing.Point(6, 17)
        Me.LblCaja.Name = "LblCaja"
        Me.LblCaja.Size = New System.Drawing.Size(34, 13)
        Me.LblCaja.TabIndex = 10
        Me.LblCaja.Text = "Caja"
        Me.LblCaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSaldoInicial
        '
        Me.LblSaldoInicial.Location = New System.Drawing.Point(6, 57)
        Me.LblSaldoInicial.Name = "LblSaldoInicial"
        Me.LblSaldoInicial.Size = New System.Drawing.Size(77, 13)
        Me.LblSaldoInicial.TabIndex = 11
        Me.LblSaldoInicial.Text = "Saldo Inicial"
        '
        'frmSeleccionCentroGestion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(405, 237)
        Me.Controls.Add(Me.FrmDatosVenta)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSeleccionCentroGestion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración TPV"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmDatosVenta.ResumeLayout(False)
        Me.FrmDatosVenta.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
