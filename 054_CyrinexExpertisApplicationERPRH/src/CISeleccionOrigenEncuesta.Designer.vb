<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CISeleccionOrigenEncuesta
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.advIDClienteDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblClienteDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblProveedorDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDProveedorDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblEmpresaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDEmpresaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblOperarioDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDOperarioDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.ulDescTipoEncuesta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.txtIDTipoEncuesta = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblTipoEncuesta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblNumEncuestas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumEncuestas = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblObjetivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtObjetivo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblClienteHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDClienteHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblProveedorHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDProveedorHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblEmpresaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDEmpresaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblOperarioHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDOperarioHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlTop.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblOperarioHasta)
        Me.FilterPanel.Controls.Add(Me.advIDOperarioHasta)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaHasta)
        Me.FilterPanel.Controls.Add(Me.advIDEmpresaHasta)
        Me.FilterPanel.Controls.Add(Me.lblProveedorHasta)
        Me.FilterPanel.Controls.Add(Me.advIDProveedorHasta)
        Me.FilterPanel.Controls.Add(Me.lblClienteHasta)
        Me.FilterPanel.Controls.Add(Me.advIDClienteHasta)
        Me.FilterPanel.Controls.Add(Me.lblOperarioDesde)
        Me.FilterPanel.Controls.Add(Me.advIDOperarioDesde)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaDesde)
        Me.FilterPanel.Controls.Add(Me.advIDEmpresaDesde)
        Me.FilterPanel.Controls.Add(Me.lblProveedorDesde)
        Me.FilterPanel.Controls.Add(Me.advIDProveedorDesde)
        Me.FilterPanel.Controls.Add(Me.lblClienteDesde)
        Me.FilterPanel.Controls.Add(Me.advIDClienteDesde)
        Me.FilterPanel.Size = New System.Drawing.Size(784, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlTop)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(784, 189)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlTop, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.Location = New System.Drawing.Point(0, 56)
        Me.Grid.Size = New System.Drawing.Size(784, 133)
        Me.Grid.UseCheck = True
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(784, 269)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(784, 269)
        '
        'advIDClienteDesde
        '
        Me.advIDClienteDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advIDClienteDesde.EntityName = "Cliente"
        Me.advIDClienteDesde.Location = New System.Drawing.Point(116, 22)
        Me.advIDClienteDesde.Name = "advIDClienteDesde"
        Me.advIDClienteDesde.SecondaryDataFields = "IDCliente"
        Me.advIDClienteDesde.Size = New System.Drawing.Size(105, 23)
        Me.advIDClienteDesde.TabIndex = 0
        Me.advIDClienteDesde.Visible = False
        '
        'lblClienteDesde
        '
        Me.lblClienteDesde.Location = New System.Drawing.Point(9, 27)
        Me.lblClienteDesde.Name = "lblClienteDesde"
        Me.lblClienteDesde.Size = New System.Drawing.Size(85, 13)
        Me.lblClienteDesde.TabIndex = 1
        Me.lblClienteDesde.Text = "Cliente desde"
        Me.lblClienteDesde.Visible = False
        '
        'lblProveedorDesde
        '
        Me.lblProveedorDesde.Location = New System.Drawing.Point(9, 27)
        Me.lblProveedorDesde.Name = "lblProveedorDesde"
        Me.lblProveedorDesde.Size = New System.Drawing.Size(104, 13)
        Me.lblProveedorDesde.TabIndex = 3
        Me.lblProveedorDesde.Text = "Proveedor desde"
        Me.lblProveedorDesde.Visible = False
        '
        'advIDProveedorDesde
        '
        Me.advIDProveedorDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProveedorDesde.EntityName = "Proveedor"
        Me.advIDProveedorDesde.Location = New System.Drawing.Point(116, 22)
        Me.advIDProveedorDesde.Name = "advIDProveedorDesde"
        Me.advIDProveedorDesde.SecondaryDataFields = "IDProveedor"
        Me.advIDProveedorDesde.Size = New System.Drawing.Size(105, 23)
        Me.advIDProveedorDesde.TabIndex = 2
        Me.advIDProveedorDesde.Visible = False
        '
        'lblEmpresaDesde
        '
        Me.lblEmpresaDesde.Location = New System.Drawing.Point(9, 27)
        Me.lblEmpresaDesde.Name = "lblEmpresaDesde"
        Me.lblEmpresaDesde.Size = New System.Drawing.Size(86, 13)
        Me.lblEmpresaDesde.TabIndex = 5
        Me.lblEmpresaDesde.Text = "Cuenta desde"
        Me.lblEmpresaDesde.Visible = False
        '
        'advIDEmpresaDesde
        '
        Me.advIDEmpresaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEmpresaDesde.EntityName = "Empresa"
        Me.advIDEmpresaDesde.Location = New System.Drawing.Point(116, 22)
        Me.advIDEmpresaDesde.Name = "advIDEmpresaDesde"
        Me.advIDEmpresaDesde.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresaDesde.Size = New System.Drawing.Size(105, 23)
        Me.advIDEmpresaDesde.TabIndex = 4
        Me.advIDEmpresaDesde.Visible = False
        '
        'lblOperarioDesde
        '
        Me.lblOperarioDesde.Location = New System.Drawing.Point(9, 27)
        Me.lblOperarioDesde.Name = "lblOperarioDesde"
        Me.lblOperarioDesde.Size = New System.Drawing.Size(95, 13)
        Me.lblOperarioDesde.TabIndex = 7
        Me.lblOperarioDesde.Text = "Operario desde"
        Me.lblOperarioDesde.Visible = False
        '
        'advIDOperarioDesde
        '
        Me.advIDOperarioDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperarioDesde.EntityName = "Operario"
        Me.advIDOperarioDesde.Location = New System.Drawing.Point(116, 22)
        Me.advIDOperarioDesde.Name = "advIDOperarioDesde"
        Me.advIDOperarioDesde.SecondaryDataFields = "IDOperario"
        Me.advIDOperarioDesde.Size = New System.Drawing.Size(105, 23)
        Me.advIDOperarioDesde.TabIndex = 6
        Me.advIDOperarioDesde.Visible = False
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.ulDescTipoEncuesta)
        Me.pnlTop.Controls.Add(Me.txtIDTipoEncuesta)
        Me.pnlTop.Controls.Add(Me.lblTipoEncuesta)
        Me.pnlTop.Controls.Add(Me.lblNumEncuestas)
        Me.pnlTop.Controls.Add(Me.txtNumEncuestas)
        Me.pnlTop.Controls.Add(Me.lblObjetivo)
        Me.pnlTop.Controls.Add(Me.txtObjetivo)
        Me.pnlTop.Controls.Add(Me.lblFecha)
        Me.pnlTop.Controls.Add(Me.cbxFecha)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(784, 56)
        Me.pnlTop.TabIndex = 0
        '
        'ulDescTipoEncuesta
        '
        Me.ulDescTipoEncuesta.Location = New System.Drawing.Point(397, 4)
        Me.ulDescTipoEncuesta.Name = "ulDescTipoEncuesta"
        Me.ulDescTipoEncuesta.Size = New System.Drawing.Size(157, 23)
        Me.ulDescTipoEncuesta.TabIndex = 44
        '
        'txtIDTipoEncuesta
        '
        Me.txtIDTipoEncuesta.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDTipoEncuesta.Enabled = False
        Me.txtIDTipoEncuesta.Location = New System.Drawing.Point(294, 6)
        Me.txtIDTipoEncuesta.Name = "txtIDTipoEncuesta"
        Me.txtIDTipoEncuesta.Size = New System.Drawing.Size(99, 21)
        Me.txtIDTipoEncuesta.TabIndex = 43
        '
        'lblTipoEncuesta
        '
        Me.lblTipoEncuesta.Location = New System.Drawing.Point(205, 10)
        Me.lblTipoEncuesta.Name = "lblTipoEncuesta"
        Me.lblTipoEncuesta.Size = New System.Drawing.Size(86, 13)
        Me.lblTipoEncuesta.TabIndex = 42
        Me.lblTipoEncuesta.Text = "Tipo Encuesta"
        '
        'lblNumEncuestas
        '
        Me.lblNumEncuestas.Location = New System.Drawing.Point(609, 10)
        Me.lblNumEncuestas.Name = "lblNumEncuestas"
        Me.lblNumEncuestas.Size = New System.Drawing.Size(124, 13)
        Me.lblNumEncuestas.TabIndex = 41
        Me.lblNumEncuestas.Text = "Encuestas a generar"
        '
        'txtNumEncuestas
        '
        Me.txtNumEncuestas.DecimalDigits = 0
        Me.txtNumEncuestas.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumEncuestas.Enabled = False
        Me.txtNumEncuestas.Location = New System.Drawing.Point(739, 6)
        Me.txtNumEncuestas.Name = "txtNumEncuestas"
        Me.txtNumEncuestas.Size = New System.Drawing.Size(40, 21)
        Me.txtNumEncuestas.TabIndex = 40
        '
        'lblObjetivo
        '
        Me.lblObjetivo.Location = New System.Drawing.Point(4, 31)
        Me.lblObjetivo.Name = "lblObjetivo"
        Me.lblObjetivo.Size = New System.Drawing.Size(55, 13)
        Me.lblObjetivo.TabIndex = 23
        Me.lblObjetivo.Text = "Objetivo"
        '
        'txtObjetivo
        '
        Me.txtObjetivo.DisabledBackColor = System.Drawing.Color.White
        Me.txtObjetivo.Location = New System.Drawing.Point(61, 30)
        Me.txtObjetivo.Name = "txtObjetivo"
        Me.txtObjetivo.Size = New System.Drawing.Size(718, 21)
        Me.txtObjetivo.TabIndex = 1
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(4, 10)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 21
        Me.lblFecha.Text = "Fecha"
        '
        'cbxFecha
        '
        Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFecha.Location = New System.Drawing.Point(61, 6)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(96, 21)
        Me.cbxFecha.TabIndex = 0
        '
        'lblClienteHasta
        '
        Me.lblClienteHasta.Location = New System.Drawing.Point(9, 54)
        Me.lblClienteHasta.Name = "lblClienteHasta"
        Me.lblClienteHasta.Size = New System.Drawing.Size(82, 13)
        Me.lblClienteHasta.TabIndex = 9
        Me.lblClienteHasta.Text = "Cliente hasta"
        Me.lblClienteHasta.Visible = False
        '
        'advIDClienteHasta
        '
        Me.advIDClienteHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advIDClienteHasta.EntityName = "Cliente"
        Me.advIDClienteHasta.Location = New System.Drawing.Point(116, 49)
        Me.advIDClienteHasta.Name = "advIDClienteHasta"
        Me.advIDClienteHasta.SecondaryDataFields = "IDCliente"
        Me.advIDClienteHasta.Size = New System.Drawing.Size(105, 23)
        Me.advIDClienteHasta.TabIndex = 8
        Me.advIDClienteHasta.Visible = False
        '
        'lblProveedorHasta
        '
        Me.lblProveedorHasta.Location = New System.Drawing.Point(9, 54)
        Me.lblProveedorHasta.Name = "lblProveedorHasta"
        Me.lblProveedorHasta.Size = New System.Drawing.Size(101, 13)
        Me.lblProveedorHasta.TabIndex = 11
        Me.lblProveedorHasta.Text = "Proveedor hasta"
        Me.lblProveedorHasta.Visible = False
        '
        'advIDProveedorHasta
        '
        Me.advIDProveedorHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProveedorHasta.EntityName = "Proveedor"
        Me.advIDProveedorHasta.Location = New System.Drawing.Point(116, 49)
        Me.advIDProveedorHasta.Name = "advIDProveedorHasta"
        Me.advIDProveedorHasta.SecondaryDataFields = "IDProveedor"
        Me.advIDProveedorHasta.Size = New System.Drawing.Size(105, 23)
        Me.advIDProveedorHasta.TabIndex = 10
        Me.advIDProveedorHasta.Visible = False
        '
        'lblEmpresaHasta
        '
        Me.lblEmpresaHasta.Location = New System.Drawing.Point(9, 54)
        Me.lblEmpresaHasta.Name = "lblEmpresaHasta"
        Me.lblEmpresaHasta.Size = New System.Drawing.Size(83, 13)
        Me.lblEmpresaHasta.TabIndex = 13
        Me.lblEmpresaHasta.Text = "Cuenta hasta"
        Me.lblEmpresaHasta.Visible = False
        '
        'advIDEmpresaHasta
        '
        Me.advIDEmpresaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEmpresaHasta.EntityName = "Empresa"
        Me.advIDEmpresaHasta.Location = New System.Drawing.Point(116, 49)
        Me.advIDEmpresaHasta.Name = "advIDEmpresaHasta"
        Me.advIDEmpresaHasta.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresaHasta.Size = New System.Drawing.Size(105, 23)
        Me.advIDEmpresaHasta.TabIndex = 12
        Me.advIDEmpresaHasta.Visible = False
        '
        'lblOperarioHasta
        '
        Me.lblOperarioHasta.Location = New System.Drawing.Point(9, 54)
        Me.lblOperarioHasta.Name = "lblOperarioHasta"
        Me.lblOperarioHasta.Size = New System.Drawing.Size(92, 13)
        Me.lblOperarioHasta.TabIndex = 15
        Me.lblOperarioHasta.Text = "Operario hasta"
        Me.lblOperarioHasta.Visible = False
        '
        'advIDOperarioHasta
        '
        Me.advIDOperarioHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperarioHasta.EntityName = "Operario"
        Me.advIDOperarioHasta.Location = New System.Drawing.Point(116, 49)
        Me.advIDOperarioHasta.Name = "advIDOperarioHasta"
        Me.advIDOperarioHasta.SecondaryDataFields = "IDOperario"
        Me.advIDOperarioHasta.Size = New System.Drawing.Size(105, 23)
        Me.advIDOperarioHasta.TabIndex = 14
        Me.advIDOperarioHasta.Visible = False
        '
        'CISeleccionOrigenEncuesta
        '
        Me.ClientSize = New System.Drawing.Size(792, 357)
        Me.Name = "CISeleccionOrigenEncuesta"
        Me.UseCheck = True
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblProveedorDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDProveedorDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblClienteDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDClienteDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEmpresaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEmpresaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOperarioDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDOperarioDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblObjetivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtObjetivo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNumEncuestas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNumEncuestas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblClienteHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDClienteHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblProveedorHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDProveedorHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEmpresaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEmpresaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOperarioHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDOperarioHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoEncuesta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDTipoEncuesta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ulDescTipoEncuesta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
End Class
