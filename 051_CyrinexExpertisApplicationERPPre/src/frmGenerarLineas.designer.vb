<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerarLineas
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Frame3 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Frame5 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label16 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents rbtFacturas As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtPrevisiones As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtAñadir As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtSobreescribir As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiPrincipalDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblPrincipalDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiPrevision As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiPrincipalHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblPrincipalHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiSubfamiliaHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiSubfamiliaDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiFamiliaHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiFamiliaDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiTipoHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiTipoDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiSubfamiliaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiSubfamiliaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiFamiliaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiFamiliaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiTipoHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblSubfamiliaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSubfamiliaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFamiliaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFamiliaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTipoDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCalcImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiCalcCantidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiCalcPrecio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiCalcAños As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblcfwiArticuloHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiArticuloDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiArticuloHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiArticuloDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticuloHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticuloDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents fwiClienteHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblcfwiClienteHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiZonaHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiZonaDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiClienteDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiZonaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiZonaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZonaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblZonaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiClienteDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblClienteHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblClienteDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlClienteZona As System.Windows.Forms.Panel
    Friend WithEvents lblCalcImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCalcCantidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCalcPrecio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    'NOTA: El Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.rbtFacturas = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPrevisiones = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.rbtAñadir = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtSobreescribir = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.Frame3 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcfwiArticuloHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiArticuloDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiArticuloHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiArticuloDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblArticuloHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblArticuloDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPrincipalHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPrincipalHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcFwiPrevision = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiSubfamiliaHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiSubfamiliaDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiFamiliaHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiFamiliaDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiTipoHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiTipoDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiSubfamiliaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiSubfamiliaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblSubfamiliaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSubfamiliaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFamiliaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiFamiliaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFamiliaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFamiliaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTipoHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiTipoDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPrincipalDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblPrincipalDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlClienteZona = New System.Windows.Forms.Panel
        Me.fwiClienteHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcfwiClienteHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiZonaHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiZonaDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiClienteDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiZonaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiZonaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblZonaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblZonaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiClienteDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblClienteHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblClienteDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame5 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiCalcImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCalcImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCalcCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCalcCantidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCalcPrecio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCalcPrecio = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCalcAños = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label16 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.pnlClienteZona.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(416, 440)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(80, 32)
        Me.btnAceptar.TabIndex = 4
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Location = New System.Drawing.Point(512, 440)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(88, 32)
        Me.btnCancelar.TabIndex = 5
        Me.btnCancelar.Text = "Cancelar"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.rbtFacturas)
        Me.Frame1.Controls.Add(Me.rbtPrevisiones)
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(272, 56)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Generar líneas en base a..."
        '
        'rbtFacturas
        '
        Me.rbtFacturas.Location = New System.Drawing.Point(120, 24)
        Me.rbtFacturas.Name = "rbtFacturas"
        Me.rbtFacturas.Size = New System.Drawing.Size(152, 23)
        Me.rbtFacturas.TabIndex = 1
        Me.rbtFacturas.Text = "Facturas de Venta"
        '
        'rbtPrevisiones
        '
        Me.rbtPrevisiones.Location = New System.Drawing.Point(8, 24)
        Me.rbtPrevisiones.Name = "rbtPrevisiones"
        Me.rbtPrevisiones.Size = New System.Drawing.Size(104, 23)
        Me.rbtPrevisiones.TabIndex = 0
        Me.rbtPrevisiones.Text = "Previsiones"
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.rbtAñadir)
        Me.Frame2.Controls.Add(Me.rbtSobreescribir)
        Me.Frame2.Location = New System.Drawing.Point(288, 8)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(328, 56)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Acción"
        '
        'rbtAñadir
        '
        Me.rbtAñadir.Location = New System.Drawing.Point(224, 24)
        Me.rbtAñadir.Name = "rbtAñadir"
        Me.rbtAñadir.Size = New System.Drawing.Size(96, 23)
        Me.rbtAñadir.TabIndex = 1
        Me.rbtAñadir.Text = "Añadir líneas"
        '
        'rbtSobreescribir
        '
        Me.rbtSobreescribir.Location = New System.Drawing.Point(8, 24)
        Me.rbtSobreescribir.Name = "rbtSobreescribir"
        Me.rbtSobreescribir.Size = New System.Drawing.Size(200, 23)
        Me.rbtSobreescribir.TabIndex = 0
        Me.rbtSobreescribir.Text = "Sobreescribir líneas existentes"
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.AdvFacturaDesde)
        Me.Frame3.Controls.Add(Me.lblcfwiArticuloHasta)
        Me.Frame3.Controls.Add(Me.lblcfwiArticuloDesde)
        Me.Frame3.Controls.Add(Me.fwiArticuloHasta)
        Me.Frame3.Controls.Add(Me.fwiArticuloDesde)
        Me.Frame3.Controls.Add(Me.lblArticuloHasta)
        Me.Frame3.Controls.Add(Me.lblArticuloDesde)
        Me.Frame3.Controls.Add(Me.lblPrincipalHasta)
        Me.Frame3.Controls.Add(Me.fwiPrincipalHasta)
        Me.Frame3.Controls.Add(Me.lblcFwiPrevision)
        Me.Frame3.Controls.Add(Me.lblcfwiSubfamiliaHasta)
        Me.Frame3.Controls.Add(Me.lblcfwiSubfamiliaDesde)
        Me.Frame3.Controls.Add(Me.lblcfwiFamiliaHasta)
        Me.Frame3.Controls.Add(Me.lblcfwiFamiliaDesde)
        Me.Frame3.Controls.Add(Me.lblcfwiTipoHasta)
        Me.Frame3.Controls.Add(Me.lblcfwiTipoDesde)
        Me.Frame3.Controls.Add(Me.fwiSubfamiliaHasta)
        Me.Frame3.Controls.Add(Me.fwiSubfamiliaDesde)
        Me.Frame3.Controls.Add(Me.lblSubfamiliaHasta)
        Me.Frame3.Controls.Add(Me.lblSubfamiliaDesde)
        Me.Frame3.Controls.Add(Me.fwiFamiliaHasta)
        Me.Frame3.Controls.Add(Me.fwiFamiliaDesde)
        Me.Frame3.Controls.Add(Me.lblFamiliaHasta)
        Me.Frame3.Controls.Add(Me.lblFamiliaDesde)
        Me.Frame3.Controls.Add(Me.fwiTipoHasta)
        Me.Frame3.Controls.Add(Me.fwiTipoDesde)
        Me.Frame3.Controls.Add(Me.lblTipoHasta)
        Me.Frame3.Controls.Add(Me.lblTipoDesde)
        Me.Frame3.Controls.Add(Me.fwiFechaDesde)
        Me.Frame3.Controls.Add(Me.fwiFechaHasta)
        Me.Frame3.Controls.Add(Me.Label3)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Controls.Add(Me.fwiPrincipalDesde)
        Me.Frame3.Controls.Add(Me.lblPrincipalDesde)
        Me.Frame3.Controls.Add(Me.pnlClienteZona)
        Me.Frame3.Location = New System.Drawing.Point(8, 80)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(608, 256)
        Me.Frame3.TabIndex = 2
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Criterios"
        '
        'AdvFacturaDesde
        '
        Me.AdvFacturaDesde.DisplayField = "NFactura"
        Me.AdvFacturaDesde.EntityName = "FacturaVentaCabecera"
        Me.AdvFacturaDesde.Location = New System.Drawing.Point(112, 8)
        Me.AdvFacturaDesde.Name = "AdvFacturaDesde"
        Me.AdvFacturaDesde.PrimaryDataFields = "IDFactura"
        Me.AdvFacturaDesde.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaDesde.Size = New System.Drawing.Size(88, 21)
        Me.AdvFacturaDesde.TabIndex = 67
        Me.AdvFacturaDesde.ViewName = "tbFacturaVentaCabecera"
        '
        'lblcfwiArticuloHasta
        '
        Me.lblcfwiArticuloHasta.Location = New System.Drawing.Point(464, 160)
        Me.lblcfwiArticuloHasta.Name = "lblcfwiArticuloHasta"
        Me.lblcfwiArticuloHasta.Size = New System.Drawing.Size(128, 21)
        Me.lblcfwiArticuloHasta.TabIndex = 51
        Me.lblcfwiArticuloHasta.Visible = False
        '
        'lblcfwiArticuloDesde
        '
        Me.lblcfwiArticuloDesde.Location = New System.Drawing.Point(200, 160)
        Me.lblcfwiArticuloDesde.Name = "lblcfwiArticuloDesde"
        Me.lblcfwiArticuloDesde.Size = New System.Drawing.Size(128, 21)
        Me.lblcfwiArticuloDesde.TabIndex = 50
        Me.lblcfwiArticuloDesde.Visible = False
        '
        'fwiArticuloHasta
        '
        Me.fwiArticuloHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.lblcfwiArticuloHasta)})
        Me.fwiArticuloHasta.EntityName = "Articulo"
        Me.fwiArticuloHasta.Location = New System.Drawing.Point(376, 160)
        Me.fwiArticuloHasta.Name = "fwiArticuloHasta"
        Me.fwiArticuloHasta.PrimaryDataFields = "IDArticulo"
        Me.fwiArticuloHasta.SecondaryDataFields = "IDArticulo"
        Me.fwiArticuloHasta.Size = New System.Drawing.Size(88, 21)
        Me.fwiArticuloHasta.TabIndex = 11
        Me.fwiArticuloHasta.ViewName = "tbMaestroArticulo"
        Me.fwiArticuloHasta.Visible = False
        '
        'fwiArticuloDesde
        '
        Me.fwiArticuloDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.lblcfwiArticuloDesde)})
        Me.fwiArticuloDesde.EntityName = "Articulo"
        Me.fwiArticuloDesde.Location = New System.Drawing.Point(112, 160)
        Me.fwiArticuloDesde.Name = "fwiArticuloDesde"
        Me.fwiArticuloDesde.PrimaryDataFields = "IDArticulo"
        Me.fwiArticuloDesde.SecondaryDataFields = "IDArticulo"
        Me.fwiArticuloDesde.Size = New System.Drawing.Size(88, 21)
        Me.fwiArticuloDesde.TabIndex = 10
        Me.fwiArticuloDesde.ViewName = "tbMaestroArticulo"
        Me.fwiArticuloDesde.Visible = False
        '
        'lblArticuloHasta
        '
        Me.lblArticuloHasta.Location = New System.Drawing.Point(336, 162)
        Me.lblArticuloHasta.Name = "lblArticuloHasta"
        Me.lblArticuloHasta.Size = New System.Drawing.Size(35, 17)
        Me.lblArticuloHasta.TabIndex = 47
        Me.lblArticuloHasta.Text = "hasta"
        Me.lblArticuloHasta.Visible = False
        '
        'lblArticuloDesde
        '
        Me.lblArticuloDesde.Location = New System.Drawing.Point(8, 162)
        Me.lblArticuloDesde.Name = "lblArticuloDesde"
        Me.lblArticuloDesde.Size = New System.Drawing.Size(85, 17)
        Me.lblArticuloDesde.TabIndex = 46
        Me.lblArticuloDesde.Text = "Artículo desde"
        Me.lblArticuloDesde.Visible = False
        '
        'lblPrincipalHasta
        '
        Me.lblPrincipalHasta.Location = New System.Drawing.Point(208, 34)
        Me.lblPrincipalHasta.Name = "lblPrincipalHasta"
        Me.lblPrincipalHasta.Size = New System.Drawing.Size(35, 17)
        Me.lblPrincipalHasta.TabIndex = 42
        Me.lblPrincipalHasta.Text = "hasta"
        '
        'fwiPrincipalHasta
        '
        Me.fwiPrincipalHasta.DisplayField = "NFactura"
        Me.fwiPrincipalHasta.EntityName = "FacturaVentaCabecera"
        Me.fwiPrincipalHasta.Location = New System.Drawing.Point(256, 32)
        Me.fwiPrincipalHasta.Name = "fwiPrincipalHasta"
        Me.fwiPrincipalHasta.PrimaryDataFields = "IDFactura"
        Me.fwiPrincipalHasta.SecondaryDataFields = "IDFactura"
        Me.fwiPrincipalHasta.Size = New System.Drawing.Size(88, 21)
        Me.fwiPrincipalHasta.TabIndex = 1
        Me.fwiPrincipalHasta.ViewName = "tbFacturaVentaCabecera"
        '
        'lblcFwiPrevision
        '
        Me.lblcFwiPrevision.Location = New System.Drawing.Point(200, 32)
        Me.lblcFwiPrevision.Name = "lblcFwiPrevision"
        Me.lblcFwiPrevision.Size = New System.Drawing.Size(128, 21)
        Me.lblcFwiPrevision.TabIndex = 44
        '
        'lblcfwiSubfamiliaHasta
        '
        Me.lblcfwiSubfamiliaHasta.Location = New System.Drawing.Point(464, 136)
        Me.lblcfwiSubfamiliaHasta.Name = "lblcfwiSubfamiliaHasta"
        Me.lblcfwiSubfamiliaHasta.Size = New System.Drawing.Size(128, 21)
        Me.lblcfwiSubfamiliaHasta.TabIndex = 37
        Me.lblcfwiSubfamiliaHasta.Visible = False
        '
        'lblcfwiSubfamiliaDesde
        '
        Me.lblcfwiSubfamiliaDesde.Location = New System.Drawing.Point(200, 136)
        Me.lblcfwiSubfamiliaDesde.Name = "lblcfwiSubfamiliaDesde"
        Me.lblcfwiSubfamiliaDesde.Size = New System.Drawing.Size(128, 21)
        Me.lblcfwiSubfamiliaDesde.TabIndex = 36
        Me.lblcfwiSubfamiliaDesde.Visible = False
        '
        'lblcfwiFamiliaHasta
        '
        Me.lblcfwiFamiliaHasta.Location = New System.Drawing.Point(464, 112)
        Me.lblcfwiFamiliaHasta.Name = "lblcfwiFamiliaHasta"
        Me.lblcfwiFamiliaHasta.Size = New System.Drawing.Size(128, 21)
        Me.lblcfwiFamiliaHasta.TabIndex = 35
        Me.lblcfwiFamiliaHasta.Visible = False
        '
        'lblcfwiFamiliaDesde
        '
        Me.lblcfwiFamiliaDesde.Location = New System.Drawing.Point(200, 112)
        Me.lblcfwiFamiliaDesde.Name = "lblcfwiFamiliaDesde"
        Me.lblcfwiFamiliaDesde.Size = New System.Drawing.Size(128, 21)
        Me.lblcfwiFamiliaDesde.TabIndex = 34
        Me.lblcfwiFamiliaDesde.Visible = False
        '
        'lblcfwiTipoHasta
        '
        Me.lblcfwiTipoHasta.Location = New System.Drawing.Point(464, 88)
        Me.lblcfwiTipoHasta.Name = "lblcfwiTipoHasta"
        Me.lblcfwiTipoHasta.Size = New System.Drawing.Size(128, 21)
        Me.lblcfwiTipoHasta.TabIndex = 33
        Me.lblcfwiTipoHasta.Visible = False
        '
        'lblcfwiTipoDesde
        '
        Me.lblcfwiTipoDesde.Location = New System.Drawing.Point(200, 88)
        Me.lblcfwiTipoDesde.Name = "lblcfwiTipoDesde"
        Me.lblcfwiTipoDesde.Size = New System.Drawing.Size(128, 21)
        Me.lblcfwiTipoDesde.TabIndex = 32
        Me.lblcfwiTipoDesde.Visible = False
        '
        'fwiSubfamiliaHasta
        '
        Me.fwiSubfamiliaHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSubfamilia", Me.lblcfwiSubfamiliaHasta)})
        Me.fwiSubfamiliaHasta.EntityName = "Subfamilia"
        Me.fwiSubfamiliaHasta.Location = New System.Drawing.Point(376, 136)
        Me.fwiSubfamiliaHasta.Name = "fwiSubfamiliaHasta"
        Me.fwiSubfamiliaHasta.PrimaryDataFields = "IDSubfamilia"
        Me.fwiSubfamiliaHasta.SecondaryDataFields = "IDSubfamilia"
        Me.fwiSubfamiliaHasta.Size = New System.Drawing.Size(88, 21)
        Me.fwiSubfamiliaHasta.TabIndex = 9
        Me.fwiSubfamiliaHasta.ViewName = "tbMaestroSubfamilia"
        Me.fwiSubfamiliaHasta.Visible = False
        '
        'fwiSubfamiliaDesde
        '
        Me.fwiSubfamiliaDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSubfamilia", Me.lblcfwiSubfamiliaDesde)})
        Me.fwiSubfamiliaDesde.EntityName = "Subfamilia"
        Me.fwiSubfamiliaDesde.Location = New System.Drawing.Point(112, 136)
        Me.fwiSubfamiliaDesde.Name = "fwiSubfamiliaDesde"
        Me.fwiSubfamiliaDesde.PrimaryDataFields = "IDSubfamilia"
        Me.fwiSubfamiliaDesde.SecondaryDataFields = "IDSubfamilia"
        Me.fwiSubfamiliaDesde.Size = New System.Drawing.Size(88, 21)
        Me.fwiSubfamiliaDesde.TabIndex = 8
        Me.fwiSubfamiliaDesde.ViewName = "tbMaestroSubfamilia"
        Me.fwiSubfamiliaDesde.Visible = False
        '
        'lblSubfamiliaHasta
        '
        Me.lblSubfamiliaHasta.Location = New System.Drawing.Point(336, 138)
        Me.lblSubfamiliaHasta.Name = "lblSubfamiliaHasta"
        Me.lblSubfamiliaHasta.Size = New System.Drawing.Size(35, 17)
        Me.lblSubfamiliaHasta.TabIndex = 19
        Me.lblSubfamiliaHasta.Text = "hasta"
        Me.lblSubfamiliaHasta.Visible = False
        '
        'lblSubfamiliaDesde
        '
        Me.lblSubfamiliaDesde.Location = New System.Drawing.Point(8, 138)
        Me.lblSubfamiliaDesde.Name = "lblSubfamiliaDesde"
        Me.lblSubfamiliaDesde.Size = New System.Drawing.Size(102, 17)
        Me.lblSubfamiliaDesde.TabIndex = 18
        Me.lblSubfamiliaDesde.Text = "Subfamilia desde"
        Me.lblSubfamiliaDesde.Visible = False
        '
        'fwiFamiliaHasta
        '
        Me.fwiFamiliaHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFamilia", Me.lblcfwiFamiliaHasta)})
        Me.fwiFamiliaHasta.EntityName = "Familia"
        Me.fwiFamiliaHasta.Location = New System.Drawing.Point(376, 112)
        Me.fwiFamiliaHasta.Name = "fwiFamiliaHasta"
        Me.fwiFamiliaHasta.PrimaryDataFields = "IDFamilia"
        Me.fwiFamiliaHasta.SecondaryDataFields = "IDFamilia"
        Me.fwiFamiliaHasta.Size = New System.Drawing.Size(88, 21)
        Me.fwiFamiliaHasta.TabIndex = 7
        Me.fwiFamiliaHasta.ViewName = "tbMaestroFamilia"
        Me.fwiFamiliaHasta.Visible = False
        '
        'fwiFamiliaDesde
        '
        Me.fwiFamiliaDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFamilia", Me.lblcfwiFamiliaDesde)})
        Me.fwiFamiliaDesde.EntityName = "Familia"
        Me.fwiFamiliaDesde.Location = New System.Drawing.Point(112, 112)
        Me.fwiFamiliaDesde.Name = "fwiFamiliaDesde"
        Me.fwiFamiliaDesde.PrimaryDataFields = "IDFamilia"
        Me.fwiFamiliaDesde.SecondaryDataFields = "IDFamilia"
        Me.fwiFamiliaDesde.Size = New System.Drawing.Size(88, 21)
        Me.fwiFamiliaDesde.TabIndex = 6
        Me.fwiFamiliaDesde.ViewName = "tbMaestroFamilia"
        Me.fwiFamiliaDesde.Visible = False
        '
        'lblFamiliaHasta
        '
        Me.lblFamiliaHasta.Location = New System.Drawing.Point(336, 114)
        Me.lblFamiliaHasta.Name = "lblFamiliaHasta"
        Me.lblFamiliaHasta.Size = New System.Drawing.Size(35, 17)
        Me.lblFamiliaHasta.TabIndex = 15
        Me.lblFamiliaHasta.Text = "hasta"
        Me.lblFamiliaHasta.Visible = False
        '
        'lblFamiliaDesde
        '
        Me.lblFamiliaDesde.Location = New System.Drawing.Point(8, 114)
        Me.lblFamiliaDesde.Name = "lblFamiliaDesde"
        Me.lblFamiliaDesde.Size = New System.Drawing.Size(82, 17)
        Me.lblFamiliaDesde.TabIndex = 14
        Me.lblFamiliaDesde.Text = "Familia desde"
        Me.lblFamiliaDesde.Visible = False
        '
        'fwiTipoHasta
        '
        Me.fwiTipoHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipo", Me.lblcfwiTipoHasta)})
        Me.fwiTipoHasta.EntityName = "TipoArticulo"
        Me.fwiTipoHasta.Location = New System.Drawing.Point(376, 88)
        Me.fwiTipoHasta.Name = "fwiTipoHasta"
        Me.fwiTipoHasta.PrimaryDataFields = "IDTipo"
        Me.fwiTipoHasta.SecondaryDataFields = "IDTipo"
        Me.fwiTipoHasta.Size = New System.Drawing.Size(88, 21)
        Me.fwiTipoHasta.TabIndex = 5
        Me.fwiTipoHasta.ViewName = "tbMaestroTipoArticulo"
        Me.fwiTipoHasta.Visible = False
        '
        'fwiTipoDesde
        '
        Me.fwiTipoDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipo", Me.lblcfwiTipoDesde)})
        Me.fwiTipoDesde.EntityName = "TipoArticulo"
        Me.fwiTipoDesde.Location = New System.Drawing.Point(112, 88)
        Me.fwiTipoDesde.Name = "fwiTipoDesde"
        Me.fwiTipoDesde.PrimaryDataFields = "IDTipo"
        Me.fwiTipoDesde.SecondaryDataFields = "IDTipo"
        Me.fwiTipoDesde.Size = New System.Drawing.Size(88, 21)
        Me.fwiTipoDesde.TabIndex = 4
        Me.fwiTipoDesde.ViewName = "tbMaestroTipoArticulo"
        Me.fwiTipoDesde.Visible = False
        '
        'lblTipoHasta
        '
        Me.lblTipoHasta.Location = New System.Drawing.Point(336, 90)
        Me.lblTipoHasta.Name = "lblTipoHasta"
        Me.lblTipoHasta.Size = New System.Drawing.Size(35, 17)
        Me.lblTipoHasta.TabIndex = 11
        Me.lblTipoHasta.Text = "hasta"
        Me.lblTipoHasta.Visible = False
        '
        'lblTipoDesde
        '
        Me.lblTipoDesde.Location = New System.Drawing.Point(8, 90)
        Me.lblTipoDesde.Name = "lblTipoDesde"
        Me.lblTipoDesde.Size = New System.Drawing.Size(66, 17)
        Me.lblTipoDesde.TabIndex = 10
        Me.lblTipoDesde.Text = "Tipo desde"
        Me.lblTipoDesde.Visible = False
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.Location = New System.Drawing.Point(112, 64)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(88, 21)
        Me.fwiFechaDesde.TabIndex = 2
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.Location = New System.Drawing.Point(256, 64)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(88, 21)
        Me.fwiFechaHasta.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(208, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 17)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "hasta"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Fecha desde"
        '
        'fwiPrincipalDesde
        '
        Me.fwiPrincipalDesde.EntityName = "PrevisionCabecera"
        Me.fwiPrincipalDesde.Location = New System.Drawing.Point(112, 32)
        Me.fwiPrincipalDesde.Name = "fwiPrincipalDesde"
        Me.fwiPrincipalDesde.PrimaryDataFields = "IDPrevision"
        Me.fwiPrincipalDesde.SecondaryDataFields = "IDPrevision"
        Me.fwiPrincipalDesde.Size = New System.Drawing.Size(88, 21)
        Me.fwiPrincipalDesde.TabIndex = 0
        Me.fwiPrincipalDesde.ViewName = "tbPrevisionCabecera"
        '
        'lblPrincipalDesde
        '
        Me.lblPrincipalDesde.Location = New System.Drawing.Point(8, 34)
        Me.lblPrincipalDesde.Name = "lblPrincipalDesde"
        Me.lblPrincipalDesde.Size = New System.Drawing.Size(55, 17)
        Me.lblPrincipalDesde.TabIndex = 0
        Me.lblPrincipalDesde.Text = "Previsión"
        '
        'pnlClienteZona
        '
        Me.pnlClienteZona.Controls.Add(Me.fwiClienteHasta)
        Me.pnlClienteZona.Controls.Add(Me.lblcfwiClienteHasta)
        Me.pnlClienteZona.Controls.Add(Me.lblcfwiZonaHasta)
        Me.pnlClienteZona.Controls.Add(Me.lblcfwiZonaDesde)
        Me.pnlClienteZona.Controls.Add(Me.lblcfwiClienteDesde)
        Me.pnlClienteZona.Controls.Add(Me.fwiZonaHasta)
        Me.pnlClienteZona.Controls.Add(Me.fwiZonaDesde)
        Me.pnlClienteZona.Controls.Add(Me.lblZonaHasta)
        Me.pnlClienteZona.Controls.Add(Me.lblZonaDesde)
        Me.pnlClienteZona.Controls.Add(Me.fwiClienteDesde)
        Me.pnlClienteZona.Controls.Add(Me.lblClienteHasta)
        Me.pnlClienteZona.Controls.Add(Me.lblClienteDesde)
        Me.pnlClienteZona.Location = New System.Drawing.Point(2, 184)
        Me.pnlClienteZona.Name = "pnlClienteZona"
        Me.pnlClienteZona.Size = New System.Drawing.Size(597, 64)
        Me.pnlClienteZona.TabIndex = 66
        '
        'fwiClienteHasta
        '
        Me.fwiClienteHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.lblcfwiClienteHasta)})
        Me.fwiClienteHasta.EntityName = "Cliente"
        Me.fwiClienteHasta.Location = New System.Drawing.Point(374, 1)
        Me.fwiClienteHasta.Name = "fwiClienteHasta"
        Me.fwiClienteHasta.PrimaryDataFields = "IDCliente"
        Me.fwiClienteHasta.SecondaryDataFields = "IDCliente"
        Me.fwiClienteHasta.Size = New System.Drawing.Size(88, 21)
        Me.fwiClienteHasta.TabIndex = 67
        Me.fwiClienteHasta.ViewName = "tbMaestroCliente"
        Me.fwiClienteHasta.Visible = False
        '
        'lblcfwiClienteHasta
        '
        Me.lblcfwiClienteHasta.Location = New System.Drawing.Point(462, 1)
        Me.lblcfwiClienteHasta.Name = "lblcfwiClienteHasta"
        Me.lblcfwiClienteHasta.Size = New System.Drawing.Size(128, 21)
        Me.lblcfwiClienteHasta.TabIndex = 75
        Me.lblcfwiClienteHasta.Visible = False
        '
        'lblcfwiZonaHasta
        '
        Me.lblcfwiZonaHasta.Location = New System.Drawing.Point(462, 25)
        Me.lblcfwiZonaHasta.Name = "lblcfwiZonaHasta"
        Me.lblcfwiZonaHasta.Size = New System.Drawing.Size(128, 21)
        Me.lblcfwiZonaHasta.TabIndex = 77
        Me.lblcfwiZonaHasta.Visible = False
        '
        'lblcfwiZonaDesde
        '
        Me.lblcfwiZonaDesde.Location = New System.Drawing.Point(198, 25)
        Me.lblcfwiZonaDesde.Name = "lblcfwiZonaDesde"
        Me.lblcfwiZonaDesde.Size = New System.Drawing.Size(128, 21)
        Me.lblcfwiZonaDesde.TabIndex = 76
        Me.lblcfwiZonaDesde.Visible = False
        '
        'lblcfwiClienteDesde
        '
        Me.lblcfwiClienteDesde.Location = New System.Drawing.Point(198, 1)
        Me.lblcfwiClienteDesde.Name = "lblcfwiClienteDesde"
        Me.lblcfwiClienteDesde.Size = New System.Drawing.Size(128, 21)
        Me.lblcfwiClienteDesde.TabIndex = 74
        Me.lblcfwiClienteDesde.Visible = False
        '
        'fwiZonaHasta
        '
        Me.fwiZonaHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescZona", Me.lblcfwiZonaHasta)})
        Me.fwiZonaHasta.EntityName = "Zona"
        Me.fwiZonaHasta.Location = New System.Drawing.Point(374, 25)
        Me.fwiZonaHasta.Name = "fwiZonaHasta"
        Me.fwiZonaHasta.PrimaryDataFields = "IDZona"
        Me.fwiZonaHasta.SecondaryDataFields = "IDZona"
        Me.fwiZonaHasta.Size = New System.Drawing.Size(88, 21)
        Me.fwiZonaHasta.TabIndex = 69
        Me.fwiZonaHasta.ViewName = "tbMaestroZona"
        Me.fwiZonaHasta.Visible = False
        '
        'fwiZonaDesde
        '
        Me.fwiZonaDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescZona", Me.lblcfwiZonaDesde)})
        Me.fwiZonaDesde.EntityName = "Zona"
        Me.fwiZonaDesde.Location = New System.Drawing.Point(110, 25)
        Me.fwiZonaDesde.Name = "fwiZonaDesde"
        Me.fwiZonaDesde.PrimaryDataFields = "IDZona"
        Me.fwiZonaDesde.SecondaryDataFields = "IDZona"
        Me.fwiZonaDesde.Size = New System.Drawing.Size(88, 21)
        Me.fwiZonaDesde.TabIndex = 68
        Me.fwiZonaDesde.ViewName = "tbMaestroZona"
        Me.fwiZonaDesde.Visible = False
        '
        'lblZonaHasta
        '
        Me.lblZonaHasta.Location = New System.Drawing.Point(334, 27)
        Me.lblZonaHasta.Name = "lblZonaHasta"
        Me.lblZonaHasta.Size = New System.Drawing.Size(35, 17)
        Me.lblZonaHasta.TabIndex = 73
        Me.lblZonaHasta.Text = "hasta"
        Me.lblZonaHasta.Visible = False
        '
        'lblZonaDesde
        '
        Me.lblZonaDesde.Location = New System.Drawing.Point(6, 27)
        Me.lblZonaDesde.Name = "lblZonaDesde"
        Me.lblZonaDesde.Size = New System.Drawing.Size(70, 17)
        Me.lblZonaDesde.TabIndex = 72
        Me.lblZonaDesde.Text = "Zona desde"
        Me.lblZonaDesde.Visible = False
        '
        'fwiClienteDesde
        '
        Me.fwiClienteDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.lblcfwiClienteDesde)})
        Me.fwiClienteDesde.EntityName = "Cliente"
        Me.fwiClienteDesde.Location = New System.Drawing.Point(110, 1)
        Me.fwiClienteDesde.Name = "fwiClienteDesde"
        Me.fwiClienteDesde.PrimaryDataFields = "IDCliente"
        Me.fwiClienteDesde.SecondaryDataFields = "IDCliente"
        Me.fwiClienteDesde.Size = New System.Drawing.Size(88, 21)
        Me.fwiClienteDesde.TabIndex = 66
        Me.fwiClienteDesde.ViewName = "tbMaestroCliente"
        Me.fwiClienteDesde.Visible = False
        '
        'lblClienteHasta
        '
        Me.lblClienteHasta.Location = New System.Drawing.Point(334, 3)
        Me.lblClienteHasta.Name = "lblClienteHasta"
        Me.lblClienteHasta.Size = New System.Drawing.Size(35, 17)
        Me.lblClienteHasta.TabIndex = 71
        Me.lblClienteHasta.Text = "hasta"
        Me.lblClienteHasta.Visible = False
        '
        'lblClienteDesde
        '
        Me.lblClienteDesde.Location = New System.Drawing.Point(6, 3)
        Me.lblClienteDesde.Name = "lblClienteDesde"
        Me.lblClienteDesde.Size = New System.Drawing.Size(81, 17)
        Me.lblClienteDesde.TabIndex = 70
        Me.lblClienteDesde.Text = "Cliente desde"
        Me.lblClienteDesde.Visible = False
        '
        'Frame5
        '
        Me.Frame5.Controls.Add(Me.fwiCalcImporte)
        Me.Frame5.Controls.Add(Me.lblCalcImporte)
        Me.Frame5.Controls.Add(Me.fwiCalcCantidad)
        Me.Frame5.Controls.Add(Me.lblCalcCantidad)
        Me.Frame5.Controls.Add(Me.fwiCalcPrecio)
        Me.Frame5.Controls.Add(Me.lblCalcPrecio)
        Me.Frame5.Controls.Add(Me.fwiCalcAños)
        Me.Frame5.Controls.Add(Me.Label16)
        Me.Frame5.Location = New System.Drawing.Point(8, 344)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(608, 80)
        Me.Frame5.TabIndex = 3
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Criterios de cálculo"
        '
        'fwiCalcImporte
        '
        Me.fwiCalcImporte.Location = New System.Drawing.Point(480, 48)
        Me.fwiCalcImporte.Name = "fwiCalcImporte"
        Me.fwiCalcImporte.Size = New System.Drawing.Size(75, 21)
        Me.fwiCalcImporte.TabIndex = 3
        '
        'lblCalcImporte
        '
        Me.lblCalcImporte.Location = New System.Drawing.Point(304, 50)
        Me.lblCalcImporte.Name = "lblCalcImporte"
        Me.lblCalcImporte.Size = New System.Drawing.Size(166, 17)
        Me.lblCalcImporte.TabIndex = 29
        Me.lblCalcImporte.Text = "Incremento/Dec. Importe %"
        '
        'fwiCalcCantidad
        '
        Me.fwiCalcCantidad.Location = New System.Drawing.Point(480, 24)
        Me.fwiCalcCantidad.Name = "fwiCalcCantidad"
        Me.fwiCalcCantidad.Size = New System.Drawing.Size(75, 21)
        Me.fwiCalcCantidad.TabIndex = 1
        '
        'lblCalcCantidad
        '
        Me.lblCalcCantidad.Location = New System.Drawing.Point(304, 26)
        Me.lblCalcCantidad.Name = "lblCalcCantidad"
        Me.lblCalcCantidad.Size = New System.Drawing.Size(171, 17)
        Me.lblCalcCantidad.TabIndex = 27
        Me.lblCalcCantidad.Text = "Incremento/Dec. Cantidad %"
        '
        'fwiCalcPrecio
        '
        Me.fwiCalcPrecio.Location = New System.Drawing.Point(207, 48)
        Me.fwiCalcPrecio.Name = "fwiCalcPrecio"
        Me.fwiCalcPrecio.Size = New System.Drawing.Size(75, 21)
        Me.fwiCalcPrecio.TabIndex = 2
        '
        'lblCalcPrecio
        '
        Me.lblCalcPrecio.Location = New System.Drawing.Point(48, 50)
        Me.lblCalcPrecio.Name = "lblCalcPrecio"
        Me.lblCalcPrecio.Size = New System.Drawing.Size(155, 17)
        Me.lblCalcPrecio.TabIndex = 25
        Me.lblCalcPrecio.Text = "Incremento/Dec. Precio %"
        '
        'fwiCalcAños
        '
        Me.fwiCalcAños.Location = New System.Drawing.Point(208, 24)
        Me.fwiCalcAños.Name = "fwiCalcAños"
        Me.fwiCalcAños.Size = New System.Drawing.Size(75, 21)
        Me.fwiCalcAños.TabIndex = 0
        Me.fwiCalcAños.ValueType = CType(9, Janus.Windows.GridEX.NumericEditValueType)
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(48, 26)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(82, 17)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "Años a sumar"
        '
        'frmGenerarLineas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(624, 485)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.Frame5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerarLineas"
        Me.Text = "Generar líneas de previsión"
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.pnlClienteZona.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
