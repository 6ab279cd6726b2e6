<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCambioArticulo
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
    Friend WithEvents txtArticuloAnterior As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblArticuloAnterior As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ulDescArticuloAnterior As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblArticuloNuevo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescArticuloNuevo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents cbxNuevoArticulo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents AdvNuevoArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblLoteAnterior As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblLoteNuevo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLoteAnterior As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtNuevoLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblBarrica As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDBarrica As Cyrinex.Expertis.Engine.UI.AdvSearch

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cbxNuevoArticulo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCambioArticulo))
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.txtArticuloAnterior = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblArticuloAnterior = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulDescArticuloAnterior = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblArticuloNuevo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulDescArticuloNuevo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.cbxNuevoArticulo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.AdvNuevoArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblLoteAnterior = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblLoteNuevo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtLoteAnterior = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtNuevoLote = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblBarrica = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDBarrica = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.pnlBottom.SuspendLayout()
        CType(Me.cbxNuevoArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmbCancelar)
        Me.pnlBottom.Controls.Add(Me.CmbAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 116)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(473, 39)
        Me.pnlBottom.TabIndex = 7
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(239, 5)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 3
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(139, 5)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 2
        Me.CmbAceptar.Text = "Aceptar"
        '
        'txtArticuloAnterior
        '
        Me.txtArticuloAnterior.DisabledBackColor = System.Drawing.Color.White
        Me.txtArticuloAnterior.Enabled = False
        Me.txtArticuloAnterior.Location = New System.Drawing.Point(116, 16)
        Me.txtArticuloAnterior.Name = "txtArticuloAnterior"
        Me.txtArticuloAnterior.Size = New System.Drawing.Size(102, 21)
        Me.txtArticuloAnterior.TabIndex = 0
        '
        'lblArticuloAnterior
        '
        Me.lblArticuloAnterior.Location = New System.Drawing.Point(9, 18)
        Me.lblArticuloAnterior.Name = "lblArticuloAnterior"
        Me.lblArticuloAnterior.Size = New System.Drawing.Size(100, 13)
        Me.lblArticuloAnterior.TabIndex = 9
        Me.lblArticuloAnterior.Text = "Artículo Anterior"
        '
        'ulDescArticuloAnterior
        '
        Me.ulDescArticuloAnterior.Location = New System.Drawing.Point(223, 17)
        Me.ulDescArticuloAnterior.Name = "ulDescArticuloAnterior"
        Me.ulDescArticuloAnterior.Size = New System.Drawing.Size(237, 21)
        Me.ulDescArticuloAnterior.TabIndex = 10
        Me.ulDescArticuloAnterior.UseMnemonic = False
        '
        'lblArticuloNuevo
        '
        Me.lblArticuloNuevo.Location = New System.Drawing.Point(9, 41)
        Me.lblArticuloNuevo.Name = "lblArticuloNuevo"
        Me.lblArticuloNuevo.Size = New System.Drawing.Size(90, 13)
        Me.lblArticuloNuevo.TabIndex = 12
        Me.lblArticuloNuevo.Text = "Artículo Nuevo"
        '
        'ulDescArticuloNuevo
        '
        Me.ulDescArticuloNuevo.Location = New System.Drawing.Point(223, 40)
        Me.ulDescArticuloNuevo.Name = "ulDescArticuloNuevo"
        Me.ulDescArticuloNuevo.Size = New System.Drawing.Size(237, 21)
        Me.ulDescArticuloNuevo.TabIndex = 13
        Me.ulDescArticuloNuevo.UseMnemonic = False
        '
        'cbxNuevoArticulo
        '
        Me.cbxNuevoArticulo.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxNuevoArticulo_DesignTimeLayout.LayoutString = resources.GetString("cbxNuevoArticulo_DesignTimeLayout.LayoutString")
        Me.cbxNuevoArticulo.DesignTimeLayout = cbxNuevoArticulo_DesignTimeLayout
        Me.cbxNuevoArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxNuevoArticulo.DisplayMember = "IDArticulo"
        Me.cbxNuevoArticulo.Location = New System.Drawing.Point(116, 40)
        Me.cbxNuevoArticulo.Name = "cbxNuevoArticulo"
        Me.cbxNuevoArticulo.SelectedIndex = -1
        Me.cbxNuevoArticulo.SelectedItem = Nothing
        Me.cbxNuevoArticulo.Size = New System.Drawing.Size(102, 21)
        Me.cbxNuevoArticulo.TabIndex = 1
        Me.cbxNuevoArticulo.ValueMember = "IDArticulo"
        '
        'AdvNuevoArticulo
        '
        Me.AdvNuevoArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvNuevoArticulo.EntityName = "Articulo"
        Me.AdvNuevoArticulo.Location = New System.Drawing.Point(247, 2)
        Me.AdvNuevoArticulo.Name = "AdvNuevoArticulo"
        Me.AdvNuevoArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvNuevoArticulo.Size = New System.Drawing.Size(102, 23)
        Me.AdvNuevoArticulo.TabIndex = 14
        '
        'lblLoteAnterior
        '
        Me.lblLoteAnterior.Location = New System.Drawing.Point(9, 66)
        Me.lblLoteAnterior.Name = "lblLoteAnterior"
        Me.lblLoteAnterior.Size = New System.Drawing.Size(81, 13)
        Me.lblLoteAnterior.TabIndex = 15
        Me.lblLoteAnterior.Text = "Lote Anterior"
        '
        'lblLoteNuevo
        '
        Me.lblLoteNuevo.Location = New System.Drawing.Point(9, 90)
        Me.lblLoteNuevo.Name = "lblLoteNuevo"
        Me.lblLoteNuevo.Size = New System.Drawing.Size(71, 13)
        Me.lblLoteNuevo.TabIndex = 16
        Me.lblLoteNuevo.Text = "Lote Nuevo"
        '
        'txtLoteAnterior
        '
        Me.txtLoteAnterior.DisabledBackColor = System.Drawing.Color.White
        Me.txtLoteAnterior.Enabled = False
        Me.txtLoteAnterior.Location = New System.Drawing.Point(116, 64)
        Me.txtLoteAnterior.Name = "txtLoteAnterior"
        Me.txtLoteAnterior.Size = New System.Drawing.Size(102, 21)
        Me.txtLoteAnterior.TabIndex = 17
        '
        'txtNuevoLote
        '
        Me.txtNuevoLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtNuevoLote.Location = New System.Drawing.Point(116, 88)
        Me.txtNuevoLote.Name = "txtNuevoLote"
        Me.txtNuevoLote.Size = New System.Drawing.Size(102, 21)
        Me.txtNuevoLote.TabIndex = 21
        '
        'lblBarrica
        '
        Me.lblBarrica.Location = New System.Drawing.Point(248, 90)
        Me.lblBarrica.Name = "lblBarrica"
        Me.lblBarrica.Size = New System.Drawing.Size(88, 13)
        Me.lblBarrica.TabIndex = 22
        Me.lblBarrica.Text = "Barrica Nueva"
        '
        'AdvIDBarrica
        '
        Me.AdvIDBarrica.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDBarrica.EntityName = "BdgBarrica"
        Me.AdvIDBarrica.Location = New System.Drawing.Point(344, 86)
        Me.AdvIDBarrica.Name = "AdvIDBarrica"
        Me.AdvIDBarrica.SecondaryDataFields = "IDBarrica"
        Me.AdvIDBarrica.Size = New System.Drawing.Size(119, 23)
        Me.AdvIDBarrica.TabIndex = 23
        '
        'frmCambioArticulo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(473, 155)
        Me.Controls.Add(Me.AdvIDBarrica)
        Me.Controls.Add(Me.lblBarrica)
        Me.Controls.Add(Me.txtNuevoLote)
        Me.Controls.Add(Me.txtLoteAnterior)
        Me.Controls.Add(Me.lblLoteNuevo)
        Me.Controls.Add(Me.lblLoteAnterior)
        Me.Controls.Add(Me.AdvNuevoArticulo)
        Me.Controls.Add(Me.cbxNuevoArticulo)
        Me.Controls.Add(Me.ulDescArticuloNuevo)
        Me.Controls.Add(Me.lblArticuloNuevo)
        Me.Controls.Add(Me.lblArticuloAnterior)
        Me.Controls.Add(Me.ulDescArticuloAnterior)
        Me.Controls.Add(Me.txtArticuloAnterior)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmCambioArticulo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cambio de Artículo y/o Lote"
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.cbxNuevoArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
