<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNuevoAnalisis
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNuevoAnalisis))
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FraDatosAnalisis = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.AdvIDContador = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraVino = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.clbFechaVino = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaVino = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cmdBuscarVino = New Cyrinex.Expertis.Engine.UI.Button()
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtAlmacen = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtArticulo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtDeposito = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblAlmacen = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDeposito = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblAnalisis = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.clbFechaAnalisis = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaAnalisis = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblNAnalisis = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNAnalisis = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.pnlBottom.SuspendLayout()
        Me.FraDatosAnalisis.SuspendLayout()
        Me.FraVino.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 200)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(697, 53)
        Me.pnlBottom.TabIndex = 1
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(368, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(98, 34)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(233, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(98, 34)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'FraDatosAnalisis
        '
        Me.FraDatosAnalisis.Controls.Add(Me.AdvIDContador)
        Me.FraDatosAnalisis.Controls.Add(Me.lblContador)
        Me.FraDatosAnalisis.Controls.Add(Me.FraVino)
        Me.FraDatosAnalisis.Controls.Add(Me.lblAnalisis)
        Me.FraDatosAnalisis.Controls.Add(Me.AdvIDAnalisis)
        Me.FraDatosAnalisis.Controls.Add(Me.clbFechaAnalisis)
        Me.FraDatosAnalisis.Controls.Add(Me.lblFechaAnalisis)
        Me.FraDatosAnalisis.Controls.Add(Me.lblNAnalisis)
        Me.FraDatosAnalisis.Controls.Add(Me.txtNAnalisis)
        Me.FraDatosAnalisis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraDatosAnalisis.Location = New System.Drawing.Point(0, 0)
        Me.FraDatosAnalisis.Name = "FraDatosAnalisis"
        Me.FraDatosAnalisis.Size = New System.Drawing.Size(697, 200)
        Me.FraDatosAnalisis.TabIndex = 0
        Me.FraDatosAnalisis.TabStop = False
        Me.FraDatosAnalisis.Text = "Datos para el Nuevo Análisis"
        '
        'AdvIDContador
        '
        Me.TryDataBinding(Me.AdvIDContador, New System.Windows.Forms.Binding("Value", Me, "IDContador", True))
        Me.TryDataBinding(Me.AdvIDContador, New System.Windows.Forms.Binding("Text", Me, "IDContador", True))
        Me.AdvIDContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDContador.EntityName = "EntidadContador"
        Me.AdvIDContador.Location = New System.Drawing.Point(311, 26)
        Me.AdvIDContador.Name = "AdvIDContador"
        Me.AdvIDContador.SecondaryDataFields = "IDContador"
        Me.AdvIDContador.Size = New System.Drawing.Size(119, 23)
        Me.AdvIDContador.TabIndex = 1
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(240, 31)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(60, 13)
        Me.lblContador.TabIndex = 7
        Me.lblContador.Text = "Contador"
        '
        'FraVino
        '
        Me.FraVino.Controls.Add(Me.clbFechaVino)
        Me.FraVino.Controls.Add(Me.lblFechaVino)
        Me.FraVino.Controls.Add(Me.cmdBuscarVino)
        Me.FraVino.Controls.Add(Me.txtLote)
        Me.FraVino.Controls.Add(Me.txtAlmacen)
        Me.FraVino.Controls.Add(Me.txtArticulo)
        Me.FraVino.Controls.Add(Me.txtDeposito)
        Me.FraVino.Controls.Add(Me.lblLote)
        Me.FraVino.Controls.Add(Me.lblAlmacen)
        Me.FraVino.Controls.Add(Me.lblArticulo)
        Me.FraVino.Controls.Add(Me.lblDeposito)
        Me.FraVino.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraVino.Location = New System.Drawing.Point(3, 86)
        Me.FraVino.Name = "FraVino"
        Me.FraVino.Size = New System.Drawing.Size(691, 111)
        Me.FraVino.TabIndex = 4
        Me.FraVino.TabStop = False
        Me.FraVino.Text = "Vino a analizar"
        '
        'clbFechaVino
        '
        Me.clbFechaVino.DateFormat = CType(3, Janus.Windows.CalendarCombo.DateFormat)
        Me.clbFechaVino.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaVino.Enabled = False
        Me.clbFechaVino.Location = New System.Drawing.Point(541, 27)
        Me.clbFechaVino.Name = "clbFechaVino"
        Me.clbFechaVino.ReadOnly = True
        Me.clbFechaVino.Size = New System.Drawing.Size(135, 21)
        Me.clbFechaVino.TabIndex = 8
        '
        'lblFechaVino
        '
        Me.lblFechaVino.Location = New System.Drawing.Point(447, 31)
        Me.lblFechaVino.Name = "lblFechaVino"
        Me.lblFechaVino.Size = New System.Drawing.Size(69, 13)
        Me.lblFechaVino.TabIndex = 11
        Me.lblFechaVino.Text = "Fecha Vino"
        '
        'cmdBuscarVino
        '
        Me.cmdBuscarVino.Icon = CType(resources.GetObject("cmdBuscarVino.Icon"), System.Drawing.Icon)
        Me.cmdBuscarVino.Location = New System.Drawing.Point(100, 54)
        Me.cmdBuscarVino.Name = "cmdBuscarVino"
        Me.cmdBuscarVino.Size = New System.Drawing.Size(29, 23)
        Me.cmdBuscarVino.TabIndex = 4
        Me.cmdBuscarVino.ToolTipText = "Seleccionar Vino"
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Enabled = False
        Me.txtLote.Location = New System.Drawing.Point(311, 77)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.ReadOnly = True
        Me.txtLote.Size = New System.Drawing.Size(119, 21)
        Me.txtLote.TabIndex = 7
        '
        'txtAlmacen
        '
        Me.txtAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.txtAlmacen.Enabled = False
        Me.txtAlmacen.Location = New System.Drawing.Point(311, 52)
        Me.txtAlmacen.Name = "txtAlmacen"
        Me.txtAlmacen.ReadOnly = True
        Me.txtAlmacen.Size = New System.Drawing.Size(119, 21)
        Me.txtAlmacen.TabIndex = 6
        '
        'txtArticulo
        '
        Me.txtArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtArticulo.Enabled = False
        Me.txtArticulo.Location = New System.Drawing.Point(311, 27)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.ReadOnly = True
        Me.txtArticulo.Size = New System.Drawing.Size(119, 21)
        Me.txtArticulo.TabIndex = 5
        '
        'txtDeposito
        '
        Me.txtDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.txtDeposito.Enabled = False
        Me.txtDeposito.Location = New System.Drawing.Point(100, 27)
        Me.txtDeposito.Name = "txtDeposito"
        Me.txtDeposito.ReadOnly = True
        Me.txtDeposito.Size = New System.Drawing.Size(127, 21)
        Me.txtDeposito.TabIndex = 3
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(250, 81)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(31, 13)
        Me.lblLote.TabIndex = 5
        Me.lblLote.Text = "Lote"
        '
        'lblAlmacen
        '
        Me.lblAlmacen.Location = New System.Drawing.Point(250, 56)
        Me.lblAlmacen.Name = "lblAlmacen"
        Me.lblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblAlmacen.TabIndex = 4
        Me.lblAlmacen.Text = "Almacén"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(250, 31)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 3
        Me.lblArticulo.Text = "Artículo"
        '
        'lblDeposito
        '
        Me.lblDeposito.Location = New System.Drawing.Point(20, 31)
        Me.lblDeposito.Name = "lblDeposito"
        Me.lblDeposito.Size = New System.Drawing.Size(57, 13)
        Me.lblDeposito.TabIndex = 2
        Me.lblDeposito.Text = "Depósito"
        '
        'lblAnalisis
        '
        Me.lblAnalisis.Location = New System.Drawing.Point(450, 31)
        Me.lblAnalisis.Name = "lblAnalisis"
        Me.lblAnalisis.Size = New System.Drawing.Size(50, 13)
        Me.lblAnalisis.TabIndex = 5
        Me.lblAnalisis.Text = "Análisis"
        '
        'AdvIDAnalisis
        '
        Me.TryDataBinding(Me.AdvIDAnalisis, New System.Windows.Forms.Binding("Value", Me, "IDAnalisis", True))
        Me.AdvIDAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAnalisis.EntityName = "BdgAnalisis"
        Me.AdvIDAnalisis.Location = New System.Drawing.Point(541, 26)
        Me.AdvIDAnalisis.Name = "AdvIDAnalisis"
        Me.AdvIDAnalisis.SecondaryDataFields = "IDAnalisis"
        Me.AdvIDAnalisis.Size = New System.Drawing.Size(135, 23)
        Me.AdvIDAnalisis.TabIndex = 2
        '
        'clbFechaAnalisis
        '
        Me.TryDataBinding(Me.clbFechaAnalisis, New System.Windows.Forms.Binding("BindableValue", Me, "Fecha", True))
        Me.clbFechaAnalisis.DateFormat = CType(3, Janus.Windows.CalendarCombo.DateFormat)
        Me.clbFechaAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaAnalisis.Location = New System.Drawing.Point(541, 55)
        Me.clbFechaAnalisis.Name = "clbFechaAnalisis"
        Me.clbFechaAnalisis.Size = New System.Drawing.Size(135, 21)
        Me.clbFechaAnalisis.TabIndex = 3
        '
        'lblFechaAnalisis
        '
        Me.lblFechaAnalisis.Location = New System.Drawing.Point(450, 59)
        Me.lblFechaAnalisis.Name = "lblFechaAnalisis"
        Me.lblFechaAnalisis.Size = New System.Drawing.Size(87, 13)
        Me.lblFechaAnalisis.TabIndex = 2
        Me.lblFechaAnalisis.Text = "Fecha Análisis"
        '
        'lblNAnalisis
        '
        Me.lblNAnalisis.Location = New System.Drawing.Point(20, 33)
        Me.lblNAnalisis.Name = "lblNAnalisis"
        Me.lblNAnalisis.Size = New System.Drawing.Size(68, 13)
        Me.lblNAnalisis.TabIndex = 1
        Me.lblNAnalisis.Text = "Nº Análisis"
        '
        'txtNAnalisis
        '
        Me.TryDataBinding(Me.txtNAnalisis, New System.Windows.Forms.Binding("Text", Me, "NVinoAnalisis", True))
        Me.txtNAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.txtNAnalisis.Enabled = False
        Me.txtNAnalisis.Location = New System.Drawing.Point(100, 28)
        Me.txtNAnalisis.Name = "txtNAnalisis"
        Me.txtNAnalisis.ReadOnly = True
        Me.txtNAnalisis.Size = New System.Drawing.Size(127, 21)
        Me.txtNAnalisis.TabIndex = 0
        '
        'frmNuevoAnalisis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(697, 253)
        Me.Controls.Add(Me.FraDatosAnalisis)
        Me.Controls.Add(Me.pnlBottom)
        Me.EntityName = "BdgVinoAnalisis"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmNuevoAnalisis"
        Me.Text = "Nuevo Análisis"
        Me.pnlBottom.ResumeLayout(False)
        Me.FraDatosAnalisis.ResumeLayout(False)
        Me.FraDatosAnalisis.PerformLayout()
        Me.FraVino.ResumeLayout(False)
        Me.FraVino.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents FraDatosAnalisis As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents clbFechaAnalisis As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblNAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtNAnalisis As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblDeposito As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraVino As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents txtDeposito As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAlmacen As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents cmdBuscarVino As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents clbFechaVino As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaVino As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
End Class
