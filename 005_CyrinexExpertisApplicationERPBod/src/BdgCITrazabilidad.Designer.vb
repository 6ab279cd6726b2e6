Partial Class BdgCITrazabilidad
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCITrazabilidad))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.frmCriterio = New Cyrinex.Expertis.Engine.UI.Frame
        Me.rbFitosanitario = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.lblEntradaVino = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvEntradaVino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEntradaUva = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvEntradaUva = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.rbEntradaVino = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbEntradaUva = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.txtSeriePrecinta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblSeriePrecinta = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPrecinta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPrecinta = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnVolverArtLote = New Cyrinex.Expertis.Engine.UI.Button
        Me.rbComponente = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbProducto = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Tab1 = New Cyrinex.Expertis.Engine.UI.Tab
        Me.tpOrigen = New Janus.Windows.UI.Tab.UITabPage
        Me.BdgOrigenVino1 = New Cyrinex.Expertis.Application.ERP.Bodega.BdgOrigenVino
        Me.tpSalidas = New Janus.Windows.UI.Tab.UITabPage
        Me.grdSalidas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.tpStock = New Janus.Windows.UI.Tab.UITabPage
        Me.grdStock = New Cyrinex.Expertis.Engine.UI.Grid
        Me.tpLotes = New Janus.Windows.UI.Tab.UITabPage
        Me.grdLotes = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.frmCriterio.SuspendLayout()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.tpOrigen.SuspendLayout()
        Me.tpSalidas.SuspendLayout()
        CType(Me.grdSalidas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpStock.SuspendLayout()
        CType(Me.grdStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpLotes.SuspendLayout()
        CType(Me.grdLotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(298, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Tab1)
        Me.MainPanel.Controls.Add(Me.frmCriterio)
        Me.MainPanel.Size = New System.Drawing.Size(791, 392)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(791, 392)
        '
        'frmCriterio
        '
        Me.frmCriterio.Controls.Add(Me.rbFitosanitario)
        Me.frmCriterio.Controls.Add(Me.lblEntradaVino)
        Me.frmCriterio.Controls.Add(Me.AdvEntradaVino)
        Me.frmCriterio.Controls.Add(Me.lblEntradaUva)
        Me.frmCriterio.Controls.Add(Me.AdvEntradaUva)
        Me.frmCriterio.Controls.Add(Me.rbEntradaVino)
        Me.frmCriterio.Controls.Add(Me.rbEntradaUva)
        Me.frmCriterio.Controls.Add(Me.txtSeriePrecinta)
        Me.frmCriterio.Controls.Add(Me.lblSeriePrecinta)
        Me.frmCriterio.Controls.Add(Me.txtPrecinta)
        Me.frmCriterio.Controls.Add(Me.lblPrecinta)
        Me.frmCriterio.Controls.Add(Me.BtnVolverArtLote)
        Me.frmCriterio.Controls.Add(Me.rbComponente)
        Me.frmCriterio.Controls.Add(Me.rbProducto)
        Me.frmCriterio.Controls.Add(Me.txtLote)
        Me.frmCriterio.Controls.Add(Me.lblLote)
        Me.frmCriterio.Controls.Add(Me.lblIDArticulo)
        Me.frmCriterio.Controls.Add(Me.advIDArticulo)
        Me.frmCriterio.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.frmCriterio.Location = New System.Drawing.Point(0, 241)
        Me.frmCriterio.Name = "frmCriterio"
        Me.frmCriterio.Size = New System.Drawing.Size(791, 151)
        Me.frmCriterio.TabIndex = 0
        Me.frmCriterio.TabStop = False
        Me.frmCriterio.Text = "Criterios"
        '
        'rbFitosanitario
        '
        Me.rbFitosanitario.Location = New System.Drawing.Point(8, 67)
        Me.rbFitosanitario.Name = "rbFitosanitario"
        Me.rbFitosanitario.Size = New System.Drawing.Size(146, 17)
        Me.rbFitosanitario.TabIndex = 3
        Me.rbFitosanitario.Text = "Fitosanitario (Campo)"
        '
        'lblEntradaVino
        '
        Me.lblEntradaVino.Location = New System.Drawing.Point(162, 116)
        Me.lblEntradaVino.Name = "lblEntradaVino"
        Me.lblEntradaVino.Size = New System.Drawing.Size(80, 13)
        Me.lblEntradaVino.TabIndex = 15
        Me.lblEntradaVino.Text = "Entrada Vino"
        '
        'AdvEntradaVino
        '
        Me.AdvEntradaVino.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEntradaVino.DisplayField = "NEntrada"
        Me.AdvEntradaVino.EntityName = "BdgEntradaVino"
        Me.AdvEntradaVino.Location = New System.Drawing.Point(272, 111)
        Me.AdvEntradaVino.Name = "AdvEntradaVino"
        Me.AdvEntradaVino.SecondaryDataFields = "NEntrada"
        Me.AdvEntradaVino.Size = New System.Drawing.Size(152, 23)
        Me.AdvEntradaVino.TabIndex = 11
        '
        'lblEntradaUva
        '
        Me.lblEntradaUva.Location = New System.Drawing.Point(162, 92)
        Me.lblEntradaUva.Name = "lblEntradaUva"
        Me.lblEntradaUva.Size = New System.Drawing.Size(77, 13)
        Me.lblEntradaUva.TabIndex = 13
        Me.lblEntradaUva.Text = "Entrada Uva"
        '
        'AdvEntradaUva
        '
        Me.AdvEntradaUva.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEntradaUva.DisplayField = "NEntrada"
        Me.AdvEntradaUva.EntityName = "BdgEntrada"
        Me.AdvEntradaUva.Location = New System.Drawing.Point(272, 87)
        Me.AdvEntradaUva.Name = "AdvEntradaUva"
        Me.AdvEntradaUva.SecondaryDataFields = "IDEntrada"
        Me.AdvEntradaUva.Size = New System.Drawing.Size(152, 23)
        Me.AdvEntradaUva.TabIndex = 10
        '
        'rbEntradaVino
        '
        Me.rbEntradaVino.Location = New System.Drawing.Point(8, 114)
        Me.rbEntradaVino.Name = "rbEntradaVino"
        Me.rbEntradaVino.Size = New System.Drawing.Size(146, 17)
        Me.rbEntradaVino.TabIndex = 5
        Me.rbEntradaVino.Text = "Entrada Vino"
        '
        'rbEntradaUva
        '
        Me.rbEntradaUva.Location = New System.Drawing.Point(8, 90)
        Me.rbEntradaUva.Name = "rbEntradaUva"
        Me.rbEntradaUva.Size = New System.Drawing.Size(146, 17)
        Me.rbEntradaUva.TabIndex = 4
        Me.rbEntradaUva.Text = "Entrada Uva"
        '
        'txtSeriePrecinta
        '
        Me.txtSeriePrecinta.DisabledBackColor = System.Drawing.Color.White
        Me.txtSeriePrecinta.Location = New System.Drawing.Point(538, 42)
        Me.txtSeriePrecinta.Name = "txtSeriePrecinta"
        Me.txtSeriePrecinta.Size = New System.Drawing.Size(132, 21)
        Me.txtSeriePrecinta.TabIndex = 9
        '
        'lblSeriePrecinta
        '
        Me.lblSeriePrecinta.Location = New System.Drawing.Point(430, 46)
        Me.lblSeriePrecinta.Name = "lblSeriePrecinta"
        Me.lblSeriePrecinta.Size = New System.Drawing.Size(105, 13)
        Me.lblSeriePrecinta.TabIndex = 9
        Me.lblSeriePrecinta.Text = "Nº Serie Precinta"
        '
        'txtPrecinta
        '
        Me.txtPrecinta.DecimalDigits = 0
        Me.txtPrecinta.DisabledBackColor = System.Drawing.Color.White
        Me.txtPrecinta.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.txtPrecinta.Location = New System.Drawing.Point(538, 20)
        Me.txtPrecinta.Name = "txtPrecinta"
        Me.txtPrecinta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtPrecinta.Size = New System.Drawing.Size(132, 21)
        Me.txtPrecinta.TabIndex = 8
        '
        'lblPrecinta
        '
        Me.lblPrecinta.Location = New System.Drawing.Point(430, 24)
        Me.lblPrecinta.Name = "lblPrecinta"
        Me.lblPrecinta.Size = New System.Drawing.Size(53, 13)
        Me.lblPrecinta.TabIndex = 7
        Me.lblPrecinta.Text = "Precinta"
        '
        'BtnVolverArtLote
        '
        Me.BtnVolverArtLote.Location = New System.Drawing.Point(519, 70)
        Me.BtnVolverArtLote.Name = "BtnVolverArtLote"
        Me.BtnVolverArtLote.Size = New System.Drawing.Size(173, 27)
        Me.BtnVolverArtLote.TabIndex = 12
        Me.BtnVolverArtLote.Text = "Volver a Art-Lote principal"
        Me.BtnVolverArtLote.Visible = False
        '
        'rbComponente
        '
        Me.rbComponente.Location = New System.Drawing.Point(8, 45)
        Me.rbComponente.Name = "rbComponente"
        Me.rbComponente.Size = New System.Drawing.Size(146, 17)
        Me.rbComponente.TabIndex = 2
        Me.rbComponente.Text = "Componente"
        '
        'rbProducto
        '
        Me.rbProducto.Checked = True
        Me.rbProducto.Location = New System.Drawing.Point(8, 20)
        Me.rbProducto.Name = "rbProducto"
        Me.rbProducto.Size = New System.Drawing.Size(146, 20)
        Me.rbProducto.TabIndex = 1
        Me.rbProducto.TabStop = True
        Me.rbProducto.Text = "Producto"
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(272, 43)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(152, 21)
        Me.txtLote.TabIndex = 7
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(162, 48)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(31, 13)
        Me.lblLote.TabIndex = 2
        Me.lblLote.Text = "Lote"
        '
        'lblIDArticulo
        '
        Me.lblIDArticulo.Location = New System.Drawing.Point(162, 24)
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblIDArticulo.TabIndex = 1
        Me.lblIDArticulo.Text = "Artículo"
        '
        'advIDArticulo
        '
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.DisplayField = "IDArticulo"
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(272, 19)
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(152, 23)
        Me.advIDArticulo.TabIndex = 6
        '
        'Tab1
        '
        Me.Tab1.BackColor = System.Drawing.Color.White
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 0)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Size = New System.Drawing.Size(791, 241)
        Me.Tab1.TabIndex = 1
        Me.Tab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tpOrigen, Me.tpSalidas, Me.tpStock, Me.tpLotes})
        Me.Tab1.UseThemes = True
        '
        'tpOrigen
        '
        Me.tpOrigen.Controls.Add(Me.BdgOrigenVino1)
        Me.tpOrigen.Location = New System.Drawing.Point(1, 21)
        Me.tpOrigen.Name = "tpOrigen"
        Me.tpOrigen.Size = New System.Drawing.Size(789, 219)
        Me.tpOrigen.TabStop = True
        Me.tpOrigen.Text = "Origen"
        '
        'BdgOrigenVino1
        '
        Me.BdgOrigenVino1.BackColor = System.Drawing.Color.White
        Me.BdgOrigenVino1.DescDeposito = Nothing
        Me.BdgOrigenVino1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BdgOrigenVino1.IDDeposito = Nothing
        Me.BdgOrigenVino1.Location = New System.Drawing.Point(0, 0)
        Me.BdgOrigenVino1.MaximizeControlEnabled = False
        Me.BdgOrigenVino1.Name = "BdgOrigenVino1"
        Me.BdgOrigenVino1.Size = New System.Drawing.Size(789, 219)
        Me.BdgOrigenVino1.TabIndex = 0
        Me.BdgOrigenVino1.VisibleAbrirLote = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'tpSalidas
        '
        Me.tpSalidas.Controls.Add(Me.grdSalidas)
        Me.tpSalidas.Location = New System.Drawing.Point(1, 21)
        Me.tpSalidas.Name = "tpSalidas"
        Me.tpSalidas.Size = New System.Drawing.Size(789, 219)
        Me.tpSalidas.TabStop = True
        Me.tpSalidas.Text = "Destinos"
        '
        'grdSalidas
        '
        Me.grdSalidas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdSalidas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdSalidas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout3.LayoutString = resources.GetString("grdSalidas_DesignTimeLayout.LayoutString")
        Me.grdSalidas.DesignTimeLayout = GridEXLayout3
        Me.grdSalidas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdSalidas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdSalidas.EntityName = Nothing
        Me.grdSalidas.Location = New System.Drawing.Point(0, 0)
        Me.grdSalidas.Name = "grdSalidas"
        Me.grdSalidas.PrimaryDataFields = Nothing
        Me.grdSalidas.SecondaryDataFields = Nothing
        Me.grdSalidas.Size = New System.Drawing.Size(789, 219)
        Me.grdSalidas.TabIndex = 0
        Me.grdSalidas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grdSalidas.ViewName = Nothing
        '
        'tpStock
        '
        Me.tpStock.Controls.Add(Me.grdStock)
        Me.tpStock.Location = New System.Drawing.Point(1, 22)
        Me.tpStock.Name = "tpStock"
        Me.tpStock.Size = New System.Drawing.Size(574, 280)
        Me.tpStock.TabStop = True
        Me.tpStock.Text = "Stock"
        '
        'grdStock
        '
        Me.grdStock.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdStock.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdStock.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout1.LayoutString = resources.GetString("grdStock_DesignTimeLayout.LayoutString")
        Me.grdStock.DesignTimeLayout = GridEXLayout1
        Me.grdStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdStock.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdStock.EntityName = Nothing
        Me.grdStock.Location = New System.Drawing.Point(0, 0)
        Me.grdStock.Name = "grdStock"
        Me.grdStock.PrimaryDataFields = Nothing
        Me.grdStock.SecondaryDataFields = Nothing
        Me.grdStock.Size = New System.Drawing.Size(574, 280)
        Me.grdStock.TabIndex = 0
        Me.grdStock.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grdStock.ViewName = Nothing
        '
        'tpLotes
        '
        Me.tpLotes.Controls.Add(Me.grdLotes)
        Me.tpLotes.Location = New System.Drawing.Point(1, 21)
        Me.tpLotes.Name = "tpLotes"
        Me.tpLotes.Size = New System.Drawing.Size(789, 219)
        Me.tpLotes.TabStop = True
        Me.tpLotes.Text = "Lotes de Materiales"
        '
        'grdLotes
        '
        Me.grdLotes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdLotes.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdLotes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout2.LayoutString = resources.GetString("grdLotes_DesignTimeLayout.LayoutString")
        Me.grdLotes.DesignTimeLayout = GridEXLayout2
        Me.grdLotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdLotes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdLotes.EntityName = Nothing
        Me.grdLotes.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdLotes.Location = New System.Drawing.Point(0, 0)
        Me.grdLotes.Name = "grdLotes"
        Me.grdLotes.PrimaryDataFields = Nothing
        Me.grdLotes.SecondaryDataFields = Nothing
        Me.grdLotes.Size = New System.Drawing.Size(789, 219)
        Me.grdLotes.TabIndex = 0
        Me.grdLotes.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grdLotes.ViewName = Nothing
        '
        'BdgCITrazabilidad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(799, 480)
        Me.Name = "BdgCITrazabilidad"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.frmCriterio.ResumeLayout(False)
        Me.frmCriterio.PerformLayout()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.tpOrigen.ResumeLayout(False)
        Me.tpSalidas.ResumeLayout(False)
        CType(Me.grdSalidas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpStock.ResumeLayout(False)
        CType(Me.grdStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpLotes.ResumeLayout(False)
        CType(Me.grdLotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frmCriterio As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Tab1 As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents tpOrigen As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tpSalidas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tpStock As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents BdgOrigenVino1 As Cyrinex.Expertis.Application.ERP.Bodega.BdgOrigenVino
    Friend WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents rbProducto As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbComponente As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents grdSalidas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grdStock As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents tpLotes As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents BtnVolverArtLote As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents txtSeriePrecinta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblSeriePrecinta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPrecinta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPrecinta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents rbEntradaVino As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbEntradaUva As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents lblEntradaUva As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvEntradaUva As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEntradaVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvEntradaVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents rbFitosanitario As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents grdLotes As Cyrinex.Expertis.Engine.UI.Grid

End Class
