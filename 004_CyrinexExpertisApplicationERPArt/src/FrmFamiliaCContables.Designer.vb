<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFamiliaCContables
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFamilia = New System.Windows.Forms.Label
        Me.lblCCCompra = New System.Windows.Forms.Label
        Me.txtCCCompra = New System.Windows.Forms.TextBox
        Me.lblCCVenta = New System.Windows.Forms.Label
        Me.txtCCVenta = New System.Windows.Forms.TextBox
        Me.lblCCExport = New System.Windows.Forms.Label
        Me.txtCCExport = New System.Windows.Forms.TextBox
        Me.lblCCImport = New System.Windows.Forms.Label
        Me.txtCCImport = New System.Windows.Forms.TextBox
        Me.lblCCStocks = New System.Windows.Forms.Label
        Me.txtCCStocks = New System.Windows.Forms.TextBox
        Me.lblCCCompraGRUPO = New System.Windows.Forms.Label
        Me.txtCCCompraGRUPO = New System.Windows.Forms.TextBox
        Me.lblCCVentaGRUPO = New System.Windows.Forms.Label
        Me.txtCCVentaGRUPO = New System.Windows.Forms.TextBox
        Me.lblCCImportGRUPO = New System.Windows.Forms.Label
        Me.txtCCImportGRUPO = New System.Windows.Forms.TextBox
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(12, 10)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(330, 20)
        '
        'lblCCCompra
        '
        Me.lblCCCompra.Location = New System.Drawing.Point(12, 41)
        Me.lblCCCompra.Name = "lblCCCompra"
        Me.lblCCCompra.Size = New System.Drawing.Size(130, 20)
        Me.lblCCCompra.Text = "Compras"
        '
        'txtCCCompra
        '
        Me.txtCCCompra.Location = New System.Drawing.Point(148, 38)
        Me.txtCCCompra.MaxLength = 25
        Me.txtCCCompra.Name = "txtCCCompra"
        Me.txtCCCompra.Size = New System.Drawing.Size(194, 20)
        Me.txtCCCompra.TabIndex = 0
        '
        'lblCCVenta
        '
        Me.lblCCVenta.Location = New System.Drawing.Point(12, 69)
        Me.lblCCVenta.Name = "lblCCVenta"
        Me.lblCCVenta.Size = New System.Drawing.Size(130, 20)
        Me.lblCCVenta.Text = "Ventas"
        '
        'txtCCVenta
        '
        Me.txtCCVenta.Location = New System.Drawing.Point(148, 66)
        Me.txtCCVenta.MaxLength = 25
        Me.txtCCVenta.Name = "txtCCVenta"
        Me.txtCCVenta.Size = New System.Drawing.Size(194, 20)
        Me.txtCCVenta.TabIndex = 1
        '
        'lblCCExport
        '
        Me.lblCCExport.Location = New System.Drawing.Point(12, 97)
        Me.lblCCExport.Name = "lblCCExport"
        Me.lblCCExport.Size = New System.Drawing.Size(130, 20)
        Me.lblCCExport.Text = "Exportación"
        '
        'txtCCExport
        '
        Me.txtCCExport.Location = New System.Drawing.Point(148, 94)
        Me.txtCCExport.MaxLength = 25
        Me.txtCCExport.Name = "txtCCExport"
        Me.txtCCExport.Size = New System.Drawing.Size(194, 20)
        Me.txtCCExport.TabIndex = 2
        '
        'lblCCImport
        '
        Me.lblCCImport.Location = New System.Drawing.Point(12, 125)
        Me.lblCCImport.Name = "lblCCImport"
        Me.lblCCImport.Size = New System.Drawing.Size(130, 20)
        Me.lblCCImport.Text = "Importación"
        '
        'txtCCImport
        '
        Me.txtCCImport.Location = New System.Drawing.Point(148, 122)
        Me.txtCCImport.MaxLength = 25
        Me.txtCCImport.Name = "txtCCImport"
        Me.txtCCImport.Size = New System.Drawing.Size(194, 20)
        Me.txtCCImport.TabIndex = 3
        '
        'lblCCStocks
        '
        Me.lblCCStocks.Location = New System.Drawing.Point(12, 153)
        Me.lblCCStocks.Name = "lblCCStocks"
        Me.lblCCStocks.Size = New System.Drawing.Size(130, 20)
        Me.lblCCStocks.Text = "Existencias"
        '
        'txtCCStocks
        '
        Me.txtCCStocks.Location = New System.Drawing.Point(148, 150)
        Me.txtCCStocks.MaxLength = 25
        Me.txtCCStocks.Name = "txtCCStocks"
        Me.txtCCStocks.Size = New System.Drawing.Size(194, 20)
        Me.txtCCStocks.TabIndex = 4
        '
        'lblCCCompraGRUPO
        '
        Me.lblCCCompraGRUPO.Location = New System.Drawing.Point(12, 181)
        Me.lblCCCompraGRUPO.Name = "lblCCCompraGRUPO"
        Me.lblCCCompraGRUPO.Size = New System.Drawing.Size(130, 20)
        Me.lblCCCompraGRUPO.Text = "Compras grupo"
        '
        'txtCCCompraGRUPO
        '
        Me.txtCCCompraGRUPO.Location = New System.Drawing.Point(148, 178)
        Me.txtCCCompraGRUPO.MaxLength = 25
        Me.txtCCCompraGRUPO.Name = "txtCCCompraGRUPO"
        Me.txtCCCompraGRUPO.Size = New System.Drawing.Size(194, 20)
        Me.txtCCCompraGRUPO.TabIndex = 5
        '
        'lblCCVentaGRUPO
        '
        Me.lblCCVentaGRUPO.Location = New System.Drawing.Point(12, 209)
        Me.lblCCVentaGRUPO.Name = "lblCCVentaGRUPO"
        Me.lblCCVentaGRUPO.Size = New System.Drawing.Size(130, 20)
        Me.lblCCVentaGRUPO.Text = "Ventas grupo"
        '
        'txtCCVentaGRUPO
        '
        Me.txtCCVentaGRUPO.Location = New System.Drawing.Point(148, 206)
        Me.txtCCVentaGRUPO.MaxLength = 25
        Me.txtCCVentaGRUPO.Name = "txtCCVentaGRUPO"
        Me.txtCCVentaGRUPO.Size = New System.Drawing.Size(194, 20)
        Me.txtCCVentaGRUPO.TabIndex = 6
        '
        'lblCCImportGRUPO
        '
        Me.lblCCImportGRUPO.Location = New System.Drawing.Point(12, 237)
        Me.lblCCImportGRUPO.Name = "lblCCImportGRUPO"
        Me.lblCCImportGRUPO.Size = New System.Drawing.Size(130, 20)
        Me.lblCCImportGRUPO.Text = "Importación grupo"
        '
        'txtCCImportGRUPO
        '
        Me.txtCCImportGRUPO.Location = New System.Drawing.Point(148, 234)
        Me.txtCCImportGRUPO.MaxLength = 25
        Me.txtCCImportGRUPO.Name = "txtCCImportGRUPO"
        Me.txtCCImportGRUPO.Size = New System.Drawing.Size(194, 20)
        Me.txtCCImportGRUPO.TabIndex = 7
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(130, 270)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(100, 28)
        Me.btnAceptar.TabIndex = 8
        Me.btnAceptar.Text = "&Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(242, 270)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(100, 28)
        Me.btnCancelar.TabIndex = 9
        Me.btnCancelar.Text = "&Cancelar"
        '
        'FrmFamiliaCContables
        '
        Me.AcceptButton = Me.btnAceptar
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(356, 314)
        Me.Controls.Add(Me.lblFamilia)
        Me.Controls.Add(Me.lblCCCompra)
        Me.Controls.Add(Me.txtCCCompra)
        Me.Controls.Add(Me.lblCCVenta)
        Me.Controls.Add(Me.txtCCVenta)
        Me.Controls.Add(Me.lblCCExport)
        Me.Controls.Add(Me.txtCCExport)
        Me.Controls.Add(Me.lblCCImport)
        Me.Controls.Add(Me.txtCCImport)
        Me.Controls.Add(Me.lblCCStocks)
        Me.Controls.Add(Me.txtCCStocks)
        Me.Controls.Add(Me.lblCCCompraGRUPO)
        Me.Controls.Add(Me.txtCCCompraGRUPO)
        Me.Controls.Add(Me.lblCCVentaGRUPO)
        Me.Controls.Add(Me.txtCCVentaGRUPO)
        Me.Controls.Add(Me.lblCCImportGRUPO)
        Me.Controls.Add(Me.txtCCImportGRUPO)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.btnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFamiliaCContables"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cuentas Contables de la Familia"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblFamilia As System.Windows.Forms.Label
    Friend WithEvents lblCCCompra As System.Windows.Forms.Label
    Friend WithEvents txtCCCompra As System.Windows.Forms.TextBox
    Friend WithEvents lblCCVenta As System.Windows.Forms.Label
    Friend WithEvents txtCCVenta As System.Windows.Forms.TextBox
    Friend WithEvents lblCCExport As System.Windows.Forms.Label
    Friend WithEvents txtCCExport As System.Windows.Forms.TextBox
    Friend WithEvents lblCCImport As System.Windows.Forms.Label
    Friend WithEvents txtCCImport As System.Windows.Forms.TextBox
    Friend WithEvents lblCCStocks As System.Windows.Forms.Label
    Friend WithEvents txtCCStocks As System.Windows.Forms.TextBox
    Friend WithEvents lblCCCompraGRUPO As System.Windows.Forms.Label
    Friend WithEvents txtCCCompraGRUPO As System.Windows.Forms.TextBox
    Friend WithEvents lblCCVentaGRUPO As System.Windows.Forms.Label
    Friend WithEvents txtCCVentaGRUPO As System.Windows.Forms.TextBox
    Friend WithEvents lblCCImportGRUPO As System.Windows.Forms.Label
    Friend WithEvents txtCCImportGRUPO As System.Windows.Forms.TextBox
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button

End Class
