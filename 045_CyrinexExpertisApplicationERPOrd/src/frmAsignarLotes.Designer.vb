Option Strict Off
Option Explicit On
Partial Class frmAsignarLotes
#Region "Código generado por el Diseñador de Windows Forms "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub
    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxQNecesaria As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxQAsignada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents ulDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulIDArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents lblQAsignada As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblQNecesaria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmbTodosLosLotes As Cyrinex.Expertis.Engine.UI.Button
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAsignarLotes))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbTodosLosLotes = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblQAsignada = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxQAsignada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblQNecesaria = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxQNecesaria = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ulDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulIDArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel1.suspendlayout()
        Me.Panel2.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.controls.Add(Me.cmbTodosLosLotes)
        Me.Panel1.controls.Add(Me.lblLote)
        Me.Panel1.controls.Add(Me.txtLote)
        Me.Panel1.controls.Add(Me.lblQAsignada)
        Me.Panel1.controls.Add(Me.ntxQAsignada)
        Me.Panel1.controls.Add(Me.lblQNecesaria)
        Me.Panel1.controls.Add(Me.ntxQNecesaria)
        Me.Panel1.controls.Add(Me.ulDescArticulo)
        Me.Panel1.controls.Add(Me.ulIDArticulo)
        Me.Panel1.controls.Add(Me.lblArticulo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.size = New System.Drawing.Size(546, 66)
        Me.Panel1.TabIndex = 0
        '
        'cmbTodosLosLotes
        '
        Me.cmbTodosLosLotes.ImageIndex = 0
        Me.cmbTodosLosLotes.ImageList = Me.ImageList1
        Me.cmbTodosLosLotes.location = New System.Drawing.Point(63, 36)
        Me.cmbTodosLosLotes.Name = "cmbTodosLosLotes"
        Me.cmbTodosLosLotes.size = New System.Drawing.Size(21, 21)
        Me.cmbTodosLosLotes.TabIndex = 180
        Me.cmbTodosLosLotes.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'lblLote
        '
        Me.lblLote.location = New System.Drawing.Point(9, 40)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.size = New System.Drawing.Size(31, 13)
        Me.lblLote.TabIndex = 176
        Me.lblLote.Tag = ""
        Me.lblLote.Text = "Lote"
        Me.lblLote.Visible = False
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.location = New System.Drawing.Point(87, 36)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.size = New System.Drawing.Size(128, 21)
        Me.txtLote.TabIndex = 0
        Me.txtLote.Visible = False
        '
        'lblQAsignada
        '
        Me.lblQAsignada.location = New System.Drawing.Point(386, 40)
        Me.lblQAsignada.Name = "lblQAsignada"
        Me.lblQAsignada.size = New System.Drawing.Size(76, 13)
        Me.lblQAsignada.TabIndex = 11
        Me.lblQAsignada.Text = "C. Asignada"
        '
        'ntxQAsignada
        '
        Me.ntxQAsignada.DisabledBackColor = System.Drawing.Color.White
        Me.ntxQAsignada.Enabled = False
        Me.ntxQAsignada.location = New System.Drawing.Point(463, 36)
        Me.ntxQAsignada.Name = "ntxQAsignada"
        Me.ntxQAsignada.size = New System.Drawing.Size(75, 21)
        Me.ntxQAsignada.TabIndex = 2
        '
        'lblQNecesaria
        '
        Me.lblQNecesaria.location = New System.Drawing.Point(221, 40)
        Me.lblQNecesaria.Name = "lblQNecesaria"
        Me.lblQNecesaria.size = New System.Drawing.Size(80, 13)
        Me.lblQNecesaria.TabIndex = 9
        Me.lblQNecesaria.Text = "C. Necesaria"
        '
        'ntxQNecesaria
        '
        Me.ntxQNecesaria.DisabledBackColor = System.Drawing.Color.White
        Me.ntxQNecesaria.Enabled = False
        Me.ntxQNecesaria.location = New System.Drawing.Point(304, 36)
        Me.ntxQNecesaria.Name = "ntxQNecesaria"
        Me.ntxQNecesaria.size = New System.Drawing.Size(75, 21)
        Me.ntxQNecesaria.TabIndex = 1
        '
        'ulDescArticulo
        '
        Me.ulDescArticulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.ulDescArticulo.location = New System.Drawing.Point(193, 7)
        Me.ulDescArticulo.Name = "ulDescArticulo"
        Me.ulDescArticulo.size = New System.Drawing.Size(345, 24)
        Me.ulDescArticulo.TabIndex = 7
        '
        'ulIDArticulo
        '
        Me.ulIDArticulo.ForeColor = System.Drawing.Color.MediumBlue
        Me.ulIDArticulo.location = New System.Drawing.Point(63, 11)
        Me.ulIDArticulo.Name = "ulIDArticulo"
        Me.ulIDArticulo.size = New System.Drawing.Size(127, 20)
        Me.ulIDArticulo.TabIndex = 6
        '
        'lblArticulo
        '
        Me.lblArticulo.location = New System.Drawing.Point(9, 13)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 5
        Me.lblArticulo.Text = "Artículo"
        '
        'Panel2
        '
        Me.Panel2.controls.Add(Me.cmbCancelar)
        Me.Panel2.controls.Add(Me.cmbAceptar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.location = New System.Drawing.Point(0, 317)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.size = New System.Drawing.Size(546, 40)
        Me.Panel2.TabIndex = 1
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.location = New System.Drawing.Point(274, 6)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.size = New System.Drawing.Size(106, 29)
        Me.cmbCancelar.TabIndex = 4
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.location = New System.Drawing.Point(165, 6)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.size = New System.Drawing.Size(105, 29)
        Me.cmbAceptar.TabIndex = 3
        Me.cmbAceptar.Text = "Aceptar"
        '
        'Grid
        '
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid.EntityName = Nothing
        Me.Grid.KeyField = "IDArticulo;IDAlmacen;Lote;Ubicacion"
        Me.Grid.location = New System.Drawing.Point(0, 66)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.size = New System.Drawing.Size(546, 251)
        Me.Grid.TabIndex = 2
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.RowUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = Nothing
        '
        'frmAsignarLotes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(546, 357)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAsignarLotes"
        Me.Text = "Selección de Lotes"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
