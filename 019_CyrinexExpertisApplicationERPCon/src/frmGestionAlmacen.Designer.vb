<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGestionAlmacen
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not components Is Nothing Then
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGestionAlmacen))
        Dim GrdStock_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ImgList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlGestionAlmacen = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmStockArticulos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdStock = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlStockFisico = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTotalStock = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtStockFisico = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.frmBusqueda = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnLimpiar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnBuscar = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblCaract5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCaract5 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCaract3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCaract3 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCaract2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCaract2 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCaract4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCaract4 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCaract1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCaract1 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblArticuloPadre = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDArticuloPadre = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.BtnGenSolCompra = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCodigo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnAdvArticulo = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlButtons.suspendlayout()
        Me.PnlGestionAlmacen.suspendlayout()
        Me.FrmStockArticulos.SuspendLayout()
        CType(Me.GrdStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStockFisico.suspendlayout()
        Me.frmBusqueda.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImgList1
        '
        Me.ImgList1.ImageStream = CType(resources.GetObject("ImgList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList1.Images.SetKeyName(0, "check2.ico")
        Me.ImgList1.Images.SetKeyName(1, "delete2.ico")
        Me.ImgList1.Images.SetKeyName(2, "businessmen.ico")
        Me.ImgList1.Images.SetKeyName(3, "find_again.ico")
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCerrar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 426)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(808, 70)
        Me.PnlButtons.TabIndex = 17
        '
        'BtnCerrar
        '
        Me.BtnCerrar.ImageHorizontalAlignment = CType(1, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.BtnCerrar.ImageIndex = 1
        Me.BtnCerrar.ImageList = Me.ImgList1
        Me.BtnCerrar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnCerrar.ImageVerticalAlignment = CType(4, Janus.Windows.EditControls.ImageVerticalAlignment)
        Me.BtnCerrar.Location = New System.Drawing.Point(725, 7)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(75, 56)
        Me.BtnCerrar.TabIndex = 18
        Me.BtnCerrar.Text = "&Cerrar (F12)"
        '
        'PnlGestionAlmacen
        '
        Me.PnlGestionAlmacen.Controls.Add(Me.FrmStockArticulos)
        Me.PnlGestionAlmacen.Controls.Add(Me.pnlStockFisico)
        Me.PnlGestionAlmacen.Controls.Add(Me.frmBusqueda)
        Me.PnlGestionAlmacen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlGestionAlmacen.Location = New System.Drawing.Point(0, 0)
        Me.PnlGestionAlmacen.Name = "PnlGestionAlmacen"
        Me.PnlGestionAlmacen.Size = New System.Drawing.Size(808, 426)
        Me.PnlGestionAlmacen.TabIndex = 3
        '
        'FrmStockArticulos
        '
        Me.FrmStockArticulos.Controls.Add(Me.GrdStock)
        Me.FrmStockArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmStockArticulos.Location = New System.Drawing.Point(0, 134)
        Me.FrmStockArticulos.Name = "FrmStockArticulos"
        Me.FrmStockArticulos.Size = New System.Drawing.Size(808, 250)
        Me.FrmStockArticulos.TabIndex = 13
        Me.FrmStockArticulos.TabStop = False
        Me.FrmStockArticulos.Text = "Almacenes"
        '
        'GrdStock
        '
        Me.GrdStock.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdStock.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GrdStock_DesignTimeLayout.LayoutString = resources.GetString("GrdStock_DesignTimeLayout.LayoutString")
        Me.GrdStock.DesignTimeLayout = GrdStock_DesignTimeLayout
        Me.GrdStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdStock.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdStock.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdStock.EntityName = ""
        Me.GrdStock.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdStock.Location = New System.Drawing.Point(3, 17)
        Me.GrdStock.Name = "GrdStock"
        Me.GrdStock.PrimaryDataFields = Nothing
        Me.GrdStock.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GrdStock.SecondaryDataFields = Nothing
        Me.GrdStock.Size = New System.Drawing.Size(802, 230)
        Me.GrdStock.TabIndex = 14
        Me.GrdStock.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdStock.ViewName = ""
        '
        'pnlStockFisico
        '
        Me.pnlStockFisico.Controls.Add(Me.lblTotalStock)
        Me.pnlStockFisico.Controls.Add(Me.txtStockFisico)
        Me.pnlStockFisico.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlStockFisico.Location = New System.Drawing.Point(0, 384)
        Me.pnlStockFisico.Name = "pnlStockFisico"
        Me.pnlStockFisico.Size = New System.Drawing.Size(808, 42)
        Me.pnlStockFisico.TabIndex = 15
        '
        'lblTotalStock
        '
        Me.lblTotalStock.Location = New System.Drawing.Point(531, 17)
        Me.lblTotalStock.Name = "lblTotalStock"
        Me.lblTotalStock.Size = New System.Drawing.Size(123, 13)
        Me.lblTotalStock.TabIndex = 1
        Me.lblTotalStock.Text = "Total Almacén Físico"
        '
        'txtStockFisico
        '
        Me.txtStockFisico.DisabledBackColor = System.Drawing.Color.White
        Me.txtStockFisico.Location = New System.Drawing.Point(660, 13)
        Me.txtStockFisico.Name = "txtStockFisico"
        Me.txtStockFisico.Size = New System.Drawing.Size(136, 21)
        Me.txtStockFisico.TabIndex = 16
        '
        'frmBusqueda
        '
        Me.frmBusqueda.Controls.Add(Me.BtnAdvArticulo)
        Me.frmBusqueda.Controls.Add(Me.TxtCodigo)
        Me.frmBusqueda.Controls.Add(Me.BtnLimpiar)
        Me.frmBusqueda.Controls.Add(Me.BtnBuscar)
        Me.frmBusqueda.Controls.Add(Me.LblCaract5)
        Me.frmBusqueda.Controls.Add(Me.AdvCaract5)
        Me.frmBusqueda.Controls.Add(Me.LblCaract3)
        Me.frmBusqueda.Controls.Add(Me.AdvCaract3)
        Me.frmBusqueda.Controls.Add(Me.LblCaract2)
        Me.frmBusqueda.Controls.Add(Me.AdvCaract2)
        Me.frmBusqueda.Controls.Add(Me.LblCaract4)
        Me.frmBusqueda.Controls.Add(Me.AdvCaract4)
        Me.frmBusqueda.Controls.Add(Me.LblCaract1)
        Me.frmBusqueda.Controls.Add(Me.AdvCaract1)
        Me.frmBusqueda.Controls.Add(Me.LblArticuloPadre)
        Me.frmBusqueda.Controls.Add(Me.AdvIDArticuloPadre)
        Me.frmBusqueda.Controls.Add(Me.BtnGenSolCompra)
        Me.frmBusqueda.Controls.Add(Me.lblArticulo)
        Me.frmBusqueda.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmBusqueda.Location = New System.Drawing.Point(0, 0)
        Me.frmBusqueda.Name = "frmBusqueda"
        Me.frmBusqueda.Size = New System.Drawing.Size(808, 134)
        Me.frmBusqueda.TabIndex = 1
        Me.frmBusqueda.TabStop = False
        Me.frmBusqueda.Text = "Opciones de Búsqueda"
        '
        'BtnLimpiar
        '
        Me.BtnLimpiar.Enabled = False
        Me.BtnLimpiar.Image = CType(resources.GetObject("BtnLimpiar.Image"), System.Drawing.Image)
        Me.BtnLimpiar.Location = New System.Drawing.Point(121, 105)
        Me.BtnLimpiar.Name = "BtnLimpiar"
        Me.BtnLimpiar.Size = New System.Drawing.Size(95, 23)
        Me.BtnLimpiar.TabIndex = 11
        Me.BtnLimpiar.Text = "&Limpiar"
        '
        'BtnBuscar
        '
        Me.BtnBuscar.Image = CType(resources.GetObject("BtnBuscar.Image"), System.Drawing.Image)
        Me.BtnBuscar.Location = New System.Drawing.Point(11, 105)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(95, 23)
        Me.BtnBuscar.TabIndex = 10
        Me.BtnBuscar.Text = "&Buscar"
        '
        'LblCaract5
        '
        Me.LblCaract5.Location = New System.Drawing.Point(409, 55)
        Me.LblCaract5.Name = "LblCaract5"
        Me.LblCaract5.Size = New System.Drawing.Size(60, 13)
        Me.LblCaract5.TabIndex = 59
        Me.LblCaract5.Text = "Caract. 5"
        '
        'AdvCaract5
        '
        Me.AdvCaract5.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCaract5.EntityName = "CaracteristicaArticulo5"
        Me.AdvCaract5.Location = New System.Drawing.Point(475, 50)
        Me.AdvCaract5.Name = "AdvCaract5"
        Me.AdvCaract5.SecondaryDataFields = "IDCaracteristica5"
        Me.AdvCaract5.Size = New System.Drawing.Size(73, 23)
        Me.AdvCaract5.TabIndex = 9
        '
        'LblCaract3
        '
        Me.LblCaract3.Location = New System.Drawing.Point(234, 55)
        Me.LblCaract3.Name = "LblCaract3"
        Me.LblCaract3.Size = New System.Drawing.Size(60, 13)
        Me.LblCaract3.TabIndex = 57
        Me.LblCaract3.Text = "Caract. 3"
        '
        'AdvCaract3
        '
        Me.AdvCaract3.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCaract3.EntityName = "CaracteristicaArticulo3"
        Me.AdvCaract3.Location = New System.Drawing.Point(300, 50)
        Me.AdvCaract3.Name = "AdvCaract3"
        Me.AdvCaract3.SecondaryDataFields = "IDCaracteristica3"
        Me.AdvCaract3.Size = New System.Drawing.Size(73, 23)
        Me.AdvCaract3.TabIndex = 7
        '
        'LblCaract2
        '
        Me.LblCaract2.Location = New System.Drawing.Point(8, 78)
        Me.LblCaract2.Name = "LblCaract2"
        Me.LblCaract2.Size = New System.Drawing.Size(60, 13)
        Me.LblCaract2.TabIndex = 55
        Me.LblCaract2.Text = "Caract. 2"
        '
        'AdvCaract2
        '
        Me.AdvCaract2.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCaract2.EntityName = "CaracteristicaArticulo2"
        Me.AdvCaract2.Location = New System.Drawing.Point(121, 75)
        Me.AdvCaract2.Name = "AdvCaract2"
        Me.AdvCaract2.SecondaryDataFields = "IDCaracteristica2"
        Me.AdvCaract2.Size = New System.Drawing.Size(73, 23)
        Me.AdvCaract2.TabIndex = 6
        '
        'LblCaract4
        '
        Me.LblCaract4.Location = New System.Drawing.Point(234, 83)
        Me.LblCaract4.Name = "LblCaract4"
        Me.LblCaract4.Size = New System.Drawing.Size(60, 13)
        Me.LblCaract4.TabIndex = 53
        Me.LblCaract4.Text = "Caract. 4"
        '
        'AdvCaract4
        '
        Me.AdvCaract4.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCaract4.EntityName = "CaracteristicaArticulo4"
        Me.AdvCaract4.Location = New System.Drawing.Point(300, 78)
        Me.AdvCaract4.Name = "AdvCaract4"
        Me.AdvCaract4.SecondaryDataFields = "IDCaracteristica4"
        Me.AdvCaract4.Size = New System.Drawing.Size(73, 23)
        Me.AdvCaract4.TabIndex = 8
        '
        'LblCaract1
        '
        Me.LblCaract1.Location = New System.Drawing.Point(8, 55)
        Me.LblCaract1.Name = "LblCaract1"
        Me.LblCaract1.Size = New System.Drawing.Size(60, 13)
        Me.LblCaract1.TabIndex = 51
        Me.LblCaract1.Text = "Caract. 1"
        '
        'AdvCaract1
        '
        Me.AdvCaract1.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCaract1.EntityName = "CaracteristicaArticulo1"
        Me.AdvCaract1.Location = New System.Drawing.Point(121, 50)
        Me.AdvCaract1.Name = "AdvCaract1"
        Me.AdvCaract1.SecondaryDataFields = "IDCaracteristica1"
        Me.AdvCaract1.Size = New System.Drawing.Size(73, 23)
        Me.AdvCaract1.TabIndex = 5
        '
        'LblArticuloPadre
        '
        Me.LblArticuloPadre.Location = New System.Drawing.Point(319, 22)
        Me.LblArticuloPadre.Name = "LblArticuloPadre"
        Me.LblArticuloPadre.Size = New System.Drawing.Size(87, 13)
        Me.LblArticuloPadre.TabIndex = 49
        Me.LblArticuloPadre.Text = "Artículo Padre"
        '
        'AdvIDArticuloPadre
        '
        Me.AdvIDArticuloPadre.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticuloPadre.EntityName = "Articulo"
        Me.AdvIDArticuloPadre.Location = New System.Drawing.Point(412, 17)
        Me.AdvIDArticuloPadre.Name = "AdvIDArticuloPadre"
        Me.AdvIDArticuloPadre.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticuloPadre.Size = New System.Drawing.Size(173, 23)
        Me.AdvIDArticuloPadre.TabIndex = 4
        Me.AdvIDArticuloPadre.Tag = "ArticuloPadre"
        Me.AdvIDArticuloPadre.ViewName = "advArticulo"
        '
        'BtnGenSolCompra
        '
        Me.BtnGenSolCompra.Image = CType(resources.GetObject("BtnGenSolCompra.Image"), System.Drawing.Image)
        Me.BtnGenSolCompra.Location = New System.Drawing.Point(606, 17)
        Me.BtnGenSolCompra.Name = "BtnGenSolCompra"
        Me.BtnGenSolCompra.Size = New System.Drawing.Size(194, 34)
        Me.BtnGenSolCompra.TabIndex = 12
        Me.BtnGenSolCompra.Text = "Generar &Solicitud Transferencia"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(8, 22)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(103, 13)
        Me.lblArticulo.TabIndex = 1
        Me.lblArticulo.Text = "Artículo / Código"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodigo.Location = New System.Drawing.Point(121, 18)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(116, 21)
        Me.TxtCodigo.TabIndex = 0
        '
        'BtnAdvArticulo
        '
        Me.BtnAdvArticulo.ImageIndex = 3
        Me.BtnAdvArticulo.ImageList = Me.ImgList1
        Me.BtnAdvArticulo.Location = New System.Drawing.Point(237, 18)
        Me.BtnAdvArticulo.Name = "BtnAdvArticulo"
        Me.BtnAdvArticulo.Size = New System.Drawing.Size(33, 23)
        Me.BtnAdvArticulo.TabIndex = 1
        '
        'frmGestionAlmacen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(808, 496)
        Me.Controls.Add(Me.PnlGestionAlmacen)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGestionAlmacen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestión Almacén"
        Me.PnlButtons.ResumeLayout(False)
        Me.PnlGestionAlmacen.ResumeLayout(False)
        Me.FrmStockArticulos.ResumeLayout(False)
        CType(Me.GrdStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStockFisico.ResumeLayout(False)
        Me.pnlStockFisico.PerformLayout()
        Me.frmBusqueda.ResumeLayout(False)
        Me.frmBusqueda.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImgList1 As System.Windows.Forms.ImageList
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCerrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlGestionAlmacen As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents frmBusqueda As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnLimpiar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnBuscar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblCaract5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCaract5 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCaract3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCaract3 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCaract2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCaract2 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCaract4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCaract4 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCaract1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCaract1 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblArticuloPadre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDArticuloPadre As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents BtnGenSolCompra As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlStockFisico As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTotalStock As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtStockFisico As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FrmStockArticulos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdStock As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents BtnAdvArticulo As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtCodigo As Cyrinex.Expertis.Engine.UI.TextBox
End Class
