<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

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
        Dim UiStatusBarPanel1 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Dim UiStatusBarPanel2 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Dim UiStatusBarPanel3 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.LblCodigoBarras = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtCodigoBarras = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.frmCabecera = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.NtbUnidadesContadas = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ULblStockFisico = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ULblDescProveedorPrincipal = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ULblIDProveedorPrincipal = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ULblDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.LblStockFisico = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblProveedorPrincipal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblDescArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtLote = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblUnidadesContadas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblLote = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblAlmacen = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtAlmacen = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.BtnSearchArticulo = New Cyrinex.Expertis.Engine.UI.Button()
        Me.TxtArticulo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.TxtRefProveedor = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblRefProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.UIStatusMain = New Janus.Windows.UI.StatusBar.UIStatusBar()
        Me.SplMain = New System.Windows.Forms.SplitContainer()
        Me.BtnSearchAlmacen = New Cyrinex.Expertis.Engine.UI.Button()
        Me.frmCabecera.SuspendLayout()
        Me.SplMain.Panel1.SuspendLayout()
        Me.SplMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblCodigoBarras
        '
        Me.LblCodigoBarras.AutoSize = False
        Me.LblCodigoBarras.Location = New System.Drawing.Point(6, 17)
        Me.LblCodigoBarras.Name = "LblCodigoBarras"
        Me.LblCodigoBarras.Size = New System.Drawing.Size(167, 36)
        Me.LblCodigoBarras.TabIndex = 0
        Me.LblCodigoBarras.Text = "CÓDIGO BARRAS"
        Me.LblCodigoBarras.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCodigoBarras
        '
        Me.TxtCodigoBarras.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodigoBarras.Location = New System.Drawing.Point(179, 17)
        Me.TxtCodigoBarras.Name = "TxtCodigoBarras"
        Me.TxtCodigoBarras.Size = New System.Drawing.Size(450, 21)
        Me.TxtCodigoBarras.TabIndex = 0
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(234, 398)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(102, 45)
        Me.BtnAceptar.TabIndex = 7
        Me.BtnAceptar.Text = "Aceptar"
        Me.BtnAceptar.Visible = False
        '
        'frmCabecera
        '
        Me.frmCabecera.Controls.Add(Me.BtnSearchAlmacen)
        Me.frmCabecera.Controls.Add(Me.NtbUnidadesContadas)
        Me.frmCabecera.Controls.Add(Me.ULblStockFisico)
        Me.frmCabecera.Controls.Add(Me.ULblDescProveedorPrincipal)
        Me.frmCabecera.Controls.Add(Me.ULblIDProveedorPrincipal)
        Me.frmCabecera.Controls.Add(Me.ULblDescArticulo)
        Me.frmCabecera.Controls.Add(Me.LblStockFisico)
        Me.frmCabecera.Controls.Add(Me.LblProveedorPrincipal)
        Me.frmCabecera.Controls.Add(Me.LblDescArticulo)
        Me.frmCabecera.Controls.Add(Me.TxtLote)
        Me.frmCabecera.Controls.Add(Me.LblUnidadesContadas)
        Me.frmCabecera.Controls.Add(Me.LblLote)
        Me.frmCabecera.Controls.Add(Me.LblAlmacen)
        Me.frmCabecera.Controls.Add(Me.TxtAlmacen)
        Me.frmCabecera.Controls.Add(Me.BtnSearchArticulo)
        Me.frmCabecera.Controls.Add(Me.TxtArticulo)
        Me.frmCabecera.Controls.Add(Me.TxtRefProveedor)
        Me.frmCabecera.Controls.Add(Me.LblArticulo)
        Me.frmCabecera.Controls.Add(Me.LblRefProveedor)
        Me.frmCabecera.Controls.Add(Me.BtnCancelar)
        Me.frmCabecera.Controls.Add(Me.LblCodigoBarras)
        Me.frmCabecera.Controls.Add(Me.BtnAceptar)
        Me.frmCabecera.Controls.Add(Me.TxtCodigoBarras)
        Me.frmCabecera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmCabecera.Location = New System.Drawing.Point(0, 0)
        Me.frmCabecera.Name = "frmCabecera"
        Me.frmCabecera.Size = New System.Drawing.Size(689, 457)
        Me.frmCabecera.TabIndex = 6
        Me.frmCabecera.TabStop = False
        Me.frmCabecera.Text = "Datos"
        '
        'NtbUnidadesContadas
        '
        Me.NtbUnidadesContadas.DisabledBackColor = System.Drawing.Color.White
        Me.NtbUnidadesContadas.Location = New System.Drawing.Point(179, 347)
        Me.NtbUnidadesContadas.Name = "NtbUnidadesContadas"
        Me.NtbUnidadesContadas.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.ResetValue
        Me.NtbUnidadesContadas.Size = New System.Drawing.Size(280, 21)
        Me.NtbUnidadesContadas.TabIndex = 6
        '
        'ULblStockFisico
        '
        Me.ULblStockFisico.Location = New System.Drawing.Point(565, 347)
        Me.ULblStockFisico.Name = "ULblStockFisico"
        Me.ULblStockFisico.Size = New System.Drawing.Size(112, 36)
        Me.ULblStockFisico.TabIndex = 21
        '
        'ULblDescProveedorPrincipal
        '
        Me.ULblDescProveedorPrincipal.Location = New System.Drawing.Point(318, 207)
        Me.ULblDescProveedorPrincipal.Name = "ULblDescProveedorPrincipal"
        Me.ULblDescProveedorPrincipal.Size = New System.Drawing.Size(359, 36)
        Me.ULblDescProveedorPrincipal.TabIndex = 20
        '
        'ULblIDProveedorPrincipal
        '
        Me.ULblIDProveedorPrincipal.Location = New System.Drawing.Point(176, 207)
        Me.ULblIDProveedorPrincipal.Name = "ULblIDProveedorPrincipal"
        Me.ULblIDProveedorPrincipal.Size = New System.Drawing.Size(136, 36)
        Me.ULblIDProveedorPrincipal.TabIndex = 19
        '
        'ULblDescArticulo
        '
        Me.ULblDescArticulo.Location = New System.Drawing.Point(176, 160)
        Me.ULblDescArticulo.Name = "ULblDescArticulo"
        Me.ULblDescArticulo.Size = New System.Drawing.Size(501, 36)
        Me.ULblDescArticulo.TabIndex = 18
        '
        'LblStockFisico
        '
        Me.LblStockFisico.AutoSize = False
        Me.LblStockFisico.Location = New System.Drawing.Point(462, 347)
        Me.LblStockFisico.Name = "LblStockFisico"
        Me.LblStockFisico.Size = New System.Drawing.Size(97, 36)
        Me.LblStockFisico.TabIndex = 17
        Me.LblStockFisico.Text = "Stock Físico"
        Me.LblStockFisico.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProveedorPrincipal
        '
        Me.LblProveedorPrincipal.AutoSize = False
        Me.LblProveedorPrincipal.Location = New System.Drawing.Point(6, 207)
        Me.LblProveedorPrincipal.Name = "LblProveedorPrincipal"
        Me.LblProveedorPrincipal.Size = New System.Drawing.Size(167, 36)
        Me.LblProveedorPrincipal.TabIndex = 16
        Me.LblProveedorPrincipal.Text = "Proveedor Principal"
        Me.LblProveedorPrincipal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDescArticulo
        '
        Me.LblDescArticulo.AutoSize = False
        Me.LblDescArticulo.Location = New System.Drawing.Point(6, 160)
        Me.LblDescArticulo.Name = "LblDescArticulo"
        Me.LblDescArticulo.Size = New System.Drawing.Size(167, 36)
        Me.LblDescArticulo.TabIndex = 15
        Me.LblDescArticulo.Text = "Desc. Artículo"
        Me.LblDescArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtLote
        '
        Me.TxtLote.DisabledBackColor = System.Drawing.Color.White
        Me.TxtLote.Location = New System.Drawing.Point(179, 300)
        Me.TxtLote.Name = "TxtLote"
        Me.TxtLote.Size = New System.Drawing.Size(280, 21)
        Me.TxtLote.TabIndex = 5
        '
        'LblUnidadesContadas
        '
        Me.LblUnidadesContadas.AutoSize = False
        Me.LblUnidadesContadas.Location = New System.Drawing.Point(6, 347)
        Me.LblUnidadesContadas.Name = "LblUnidadesContadas"
        Me.LblUnidadesContadas.Size = New System.Drawing.Size(167, 36)
        Me.LblUnidadesContadas.TabIndex = 12
        Me.LblUnidadesContadas.Text = "UNIDADES CONTADAS"
        Me.LblUnidadesContadas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblLote
        '
        Me.LblLote.AutoSize = False
        Me.LblLote.Location = New System.Drawing.Point(6, 300)
        Me.LblLote.Name = "LblLote"
        Me.LblLote.Size = New System.Drawing.Size(167, 36)
        Me.LblLote.TabIndex = 11
        Me.LblLote.Text = "LOTE"
        Me.LblLote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblAlmacen
        '
        Me.LblAlmacen.AutoSize = False
        Me.LblAlmacen.Location = New System.Drawing.Point(6, 253)
        Me.LblAlmacen.Name = "LblAlmacen"
        Me.LblAlmacen.Size = New System.Drawing.Size(167, 36)
        Me.LblAlmacen.TabIndex = 9
        Me.LblAlmacen.Text = "ALMACÉN"
        Me.LblAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAlmacen
        '
        Me.TxtAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.TxtAlmacen.Location = New System.Drawing.Point(179, 253)
        Me.TxtAlmacen.Name = "TxtAlmacen"
        Me.TxtAlmacen.Size = New System.Drawing.Size(280, 21)
        Me.TxtAlmacen.TabIndex = 4
        '
        'BtnSearchArticulo
        '
        Me.BtnSearchArticulo.Icon = CType(resources.GetObject("BtnSearchArticulo.Icon"), System.Drawing.Icon)
        Me.BtnSearchArticulo.ImageSize = New System.Drawing.Size(32, 32)
        Me.BtnSearchArticulo.Location = New System.Drawing.Point(635, 111)
        Me.BtnSearchArticulo.Name = "BtnSearchArticulo"
        Me.BtnSearchArticulo.Size = New System.Drawing.Size(42, 36)
        Me.BtnSearchArticulo.TabIndex = 3
        Me.BtnSearchArticulo.TabStop = False
        '
        'TxtArticulo
        '
        Me.TxtArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtArticulo.Location = New System.Drawing.Point(179, 111)
        Me.TxtArticulo.Name = "TxtArticulo"
        Me.TxtArticulo.Size = New System.Drawing.Size(450, 21)
        Me.TxtArticulo.TabIndex = 2
        '
        'TxtRefProveedor
        '
        Me.TxtRefProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRefProveedor.Location = New System.Drawing.Point(179, 64)
        Me.TxtRefProveedor.Name = "TxtRefProveedor"
        Me.TxtRefProveedor.Size = New System.Drawing.Size(450, 21)
        Me.TxtRefProveedor.TabIndex = 1
        '
        'LblArticulo
        '
        Me.LblArticulo.AutoSize = False
        Me.LblArticulo.Location = New System.Drawing.Point(6, 111)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(126, 36)
        Me.LblArticulo.TabIndex = 5
        Me.LblArticulo.Text = "ARTÍCULO"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRefProveedor
        '
        Me.LblRefProveedor.AutoSize = False
        Me.LblRefProveedor.Location = New System.Drawing.Point(6, 64)
        Me.LblRefProveedor.Name = "LblRefProveedor"
        Me.LblRefProveedor.Size = New System.Drawing.Size(167, 36)
        Me.LblRefProveedor.TabIndex = 4
        Me.LblRefProveedor.Text = "REF. PROVEEDOR"
        Me.LblRefProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(351, 398)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(102, 45)
        Me.BtnCancelar.TabIndex = 8
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.Visible = False
        '
        'ImgList
        '
        Me.ImgList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'UIStatusMain
        '
        Me.UIStatusMain.Location = New System.Drawing.Point(0, 457)
        Me.UIStatusMain.Name = "UIStatusMain"
        UiStatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        UiStatusBarPanel1.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel1.Icon = CType(resources.GetObject("UiStatusBarPanel1.Icon"), System.Drawing.Icon)
        UiStatusBarPanel1.Key = "Host"
        UiStatusBarPanel1.ProgressBarValue = 0
        UiStatusBarPanel1.Text = "Host: "
        UiStatusBarPanel1.Width = 227
        UiStatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        UiStatusBarPanel2.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel2.Icon = CType(resources.GetObject("UiStatusBarPanel2.Icon"), System.Drawing.Icon)
        UiStatusBarPanel2.Key = "BDDatos"
        UiStatusBarPanel2.ProgressBarValue = 0
        UiStatusBarPanel2.Text = "Datos:"
        UiStatusBarPanel2.Width = 226
        UiStatusBarPanel3.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        UiStatusBarPanel3.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel3.Icon = CType(resources.GetObject("UiStatusBarPanel3.Icon"), System.Drawing.Icon)
        UiStatusBarPanel3.Key = "Usuario"
        UiStatusBarPanel3.ProgressBarValue = 0
        UiStatusBarPanel3.Text = "Usuario:"
        UiStatusBarPanel3.Width = 226
        Me.UIStatusMain.Panels.AddRange(New Janus.Windows.UI.StatusBar.UIStatusBarPanel() {UiStatusBarPanel1, UiStatusBarPanel2, UiStatusBarPanel3})
        Me.UIStatusMain.Size = New System.Drawing.Size(689, 23)
        Me.UIStatusMain.TabIndex = 7
        '
        'SplMain
        '
        Me.SplMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplMain.Location = New System.Drawing.Point(0, 0)
        Me.SplMain.Name = "SplMain"
        '
        'SplMain.Panel1
        '
        Me.SplMain.Panel1.Controls.Add(Me.frmCabecera)
        Me.SplMain.Panel2Collapsed = True
        Me.SplMain.Size = New System.Drawing.Size(689, 457)
        Me.SplMain.SplitterDistance = 664
        Me.SplMain.TabIndex = 8
        '
        'BtnSearchAlmacen
        '
        Me.BtnSearchAlmacen.Icon = CType(resources.GetObject("BtnSearchAlmacen.Icon"), System.Drawing.Icon)
        Me.BtnSearchAlmacen.ImageSize = New System.Drawing.Size(32, 32)
        Me.BtnSearchAlmacen.Location = New System.Drawing.Point(465, 253)
        Me.BtnSearchAlmacen.Name = "BtnSearchAlmacen"
        Me.BtnSearchAlmacen.Size = New System.Drawing.Size(42, 36)
        Me.BtnSearchAlmacen.TabIndex = 22
        Me.BtnSearchAlmacen.TabStop = False
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 480)
        Me.Controls.Add(Me.SplMain)
        Me.Controls.Add(Me.UIStatusMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CONTROL ALMACÉN"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.frmCabecera.ResumeLayout(False)
        Me.frmCabecera.PerformLayout()
        Me.SplMain.Panel1.ResumeLayout(False)
        Me.SplMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblCodigoBarras As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents frmCabecera As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtCodigoBarras As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnSearchArticulo As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtRefProveedor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblRefProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ULblStockFisico As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescProveedorPrincipal As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblIDProveedorPrincipal As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblStockFisico As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblProveedorPrincipal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDescArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblUnidadesContadas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtAlmacen As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents UIStatusMain As Janus.Windows.UI.StatusBar.UIStatusBar
    Friend WithEvents NtbUnidadesContadas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents SplMain As System.Windows.Forms.SplitContainer
    Friend WithEvents BtnSearchAlmacen As Cyrinex.Expertis.Engine.UI.Button
End Class
