Partial Class FrmMntoTareasPredefinidas
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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


    Friend WithEvents GridCabecera As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FrmCabecera As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblTipoTarea As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtDescTipoTarea As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtTipoTarea As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FrmTiposObras As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridTiposObras As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
    Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
    Dim ResManFrmTareasPredef As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMntoTareasPredefinidas))
    Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Me.FrmCabecera = New Cyrinex.Expertis.Engine.UI.Frame
    Me.GridCabecera = New Cyrinex.Expertis.Engine.UI.Grid
    Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
    Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
    Me.TxtDescTipoTarea = New Cyrinex.Expertis.Engine.UI.TextBox
    Me.TxtTipoTarea = New Cyrinex.Expertis.Engine.UI.TextBox
    Me.LblTipoTarea = New Cyrinex.Expertis.Engine.UI.Label
    Me.FrmTiposObras = New Cyrinex.Expertis.Engine.UI.Frame
    Me.GridTiposObras = New Cyrinex.Expertis.Engine.UI.Grid
    Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
    Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
    Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
    Me.Splitter1 = New System.Windows.Forms.Splitter
    Me.FrmCabecera.SuspendLayout()
    CType(Me.GridCabecera, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.PnlCabecera.suspendlayout()
    Me.FrmTiposObras.SuspendLayout()
    CType(Me.GridTiposObras, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.PnlButtons.suspendlayout()
    Me.SuspendLayout()
    '
    'FrmCabecera
    '
    Me.FrmCabecera.Controls.Add(Me.GridCabecera)
    Me.FrmCabecera.Controls.Add(Me.PnlCabecera)
    Me.FrmCabecera.Dock = System.Windows.Forms.DockStyle.Top
    Me.FrmCabecera.Location = New System.Drawing.Point(0, 0)
    Me.FrmCabecera.Name = "FrmCabecera"
    Me.FrmCabecera.Size = New System.Drawing.Size(864, 232)
    Me.FrmCabecera.TabIndex = 0
    Me.FrmCabecera.TabStop = False
    Me.FrmCabecera.Text = "Datos Cabecera"
    '
    'GridCabecera
    '
    Me.GridCabecera.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOficio", "IDOficio")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperarioSolicitante", "Operario", "IDOperario"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOficio", "Oficio", "IDOficio")})
    JanusLayoutReference1.Instance = ResManFrmTareasPredef.GetObject("GridCabecera_DesignTimeLayout_Reference_0.Instance")
    GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
    GridEXLayout1.LayoutString = resManFrmTareasPredef.GetString("GridCabecera_DesignTimeLayout.LayoutString")
    Me.GridCabecera.DesignTimeLayout = GridEXLayout1
    Me.GridCabecera.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridCabecera.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.GridCabecera.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
    Me.GridCabecera.EntityName = "TareaPredefinida"
    Me.GridCabecera.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.GridCabecera.ImageList = Me.ImageList1
    Me.GridCabecera.KeyField = "IDTareaPredefinida"
    Me.GridCabecera.Location = New System.Drawing.Point(3, 56)
    Me.GridCabecera.Name = "GridCabecera"
    Me.GridCabecera.PrimaryDataFields = ""
    Me.GridCabecera.RequeryManually = True
    Me.GridCabecera.SecondaryDataFields = ""
    Me.GridCabecera.Size = New System.Drawing.Size(858, 173)
    Me.GridCabecera.TabIndex = 0
    Me.GridCabecera.ViewName = "tbMaestroTarea"
    '
    'ImageList1
    '
    Me.ImageList1.ImageStream = CType(resManFrmTareasPredef.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
    '
    'PnlCabecera
    '
    Me.PnlCabecera.Controls.Add(Me.TxtDescTipoTarea)
    Me.PnlCabecera.Controls.Add(Me.TxtTipoTarea)
    Me.PnlCabecera.Controls.Add(Me.LblTipoTarea)
    Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
    Me.PnlCabecera.Location = New System.Drawing.Point(3, 17)
    Me.PnlCabecera.Name = "PnlCabecera"
    Me.PnlCabecera.Size = New System.Drawing.Size(858, 39)
    Me.PnlCabecera.TabIndex = 1
    '
    'TxtDescTipoTarea
    '
    Me.TxtDescTipoTarea.DisabledBackColor = System.Drawing.Color.White
    Me.TxtDescTipoTarea.Enabled = False
    Me.TxtDescTipoTarea.Location = New System.Drawing.Point(180, 8)
    Me.TxtDescTipoTarea.Name = "TxtDescTipoTarea"
    Me.TxtDescTipoTarea.Size = New System.Drawing.Size(675, 21)
    Me.TxtDescTipoTarea.TabIndex = 3
    '
    'TxtTipoTarea
    '
    Me.TxtTipoTarea.DisabledBackColor = System.Drawing.Color.White
    Me.TxtTipoTarea.Enabled = False
    Me.TxtTipoTarea.Location = New System.Drawing.Point(80, 8)
    Me.TxtTipoTarea.Name = "TxtTipoTarea"
    Me.TxtTipoTarea.Size = New System.Drawing.Size(94, 21)
    Me.TxtTipoTarea.TabIndex = 1
    '
    'LblTipoTarea
    '
    Me.LblTipoTarea.Location = New System.Drawing.Point(8, 12)
    Me.LblTipoTarea.Name = "LblTipoTarea"
    Me.LblTipoTarea.Size = New System.Drawing.Size(68, 13)
    Me.LblTipoTarea.TabIndex = 0
    Me.LblTipoTarea.Text = "Tipo Tarea"
    Me.LblTipoTarea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'FrmTiposObras
    '
    Me.FrmTiposObras.Controls.Add(Me.GridTiposObras)
    Me.FrmTiposObras.Dock = System.Windows.Forms.DockStyle.Fill
    Me.FrmTiposObras.Location = New System.Drawing.Point(0, 237)
    Me.FrmTiposObras.Name = "FrmTiposObras"
    Me.FrmTiposObras.Size = New System.Drawing.Size(864, 192)
    Me.FrmTiposObras.TabIndex = 1
    Me.FrmTiposObras.TabStop = False
    Me.FrmTiposObras.Text = "Tipos Obras"
    '
    'GridTiposObras
    '
    Me.GridTiposObras.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoObra", "ObraTipo", "IDTipoObra", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoObra", "DescTipoObra")}))})
    Me.GridTiposObras.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GridTiposObras.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GridTiposObras.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    GridEXLayout2.LayoutString = resManFrmTareasPredef.GetString("GridTiposObras_DesignTimeLayout.LayoutString")
    Me.GridTiposObras.DesignTimeLayout = GridEXLayout2
    Me.GridTiposObras.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridTiposObras.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.GridTiposObras.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
    Me.GridTiposObras.EntityName = "TareaTipoObra"
    Me.GridTiposObras.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.GridTiposObras.KeyField = "IDTareaTipoObra"
    Me.GridTiposObras.Location = New System.Drawing.Point(3, 17)
    Me.GridTiposObras.Name = "GridTiposObras"
    Me.GridTiposObras.PrimaryDataFields = Nothing
    Me.GridTiposObras.RequeryManually = True
    Me.GridTiposObras.SecondaryDataFields = Nothing
    Me.GridTiposObras.Size = New System.Drawing.Size(858, 172)
    Me.GridTiposObras.TabIndex = 3
    Me.GridTiposObras.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.GridTiposObras.ViewName = "vFrmTareaTipoObra"
    '
    'PnlButtons
    '
    Me.PnlButtons.Controls.Add(Me.BtnCancelar)
    Me.PnlButtons.Controls.Add(Me.BtnAceptar)
    Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.PnlButtons.Location = New System.Drawing.Point(0, 429)
    Me.PnlButtons.Name = "PnlButtons"
    Me.PnlButtons.Size = New System.Drawing.Size(864, 56)
    Me.PnlButtons.TabIndex = 2
    '
    'BtnCancelar
    '
    Me.BtnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.BtnCancelar.Location = New System.Drawing.Point(440, 12)
    Me.BtnCancelar.Name = "BtnCancelar"
    Me.BtnCancelar.Size = New System.Drawing.Size(96, 32)
    Me.BtnCancelar.TabIndex = 1
    Me.BtnCancelar.Text = "&Cancelar"
    '
    'BtnAceptar
    '
    Me.BtnAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.BtnAceptar.Location = New System.Drawing.Point(328, 12)
    Me.BtnAceptar.Name = "BtnAceptar"
    Me.BtnAceptar.Size = New System.Drawing.Size(96, 32)
    Me.BtnAceptar.TabIndex = 0
    Me.BtnAceptar.Text = "&Aceptar"
    '
    'Splitter1
    '
    Me.Splitter1.BackColor = System.Drawing.Color.DodgerBlue
    Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
    Me.Splitter1.Location = New System.Drawing.Point(0, 232)
    Me.Splitter1.Name = "Splitter1"
    Me.Splitter1.Size = New System.Drawing.Size(864, 5)
    Me.Splitter1.TabIndex = 3
    Me.Splitter1.TabStop = False
    '
    'FrmMntoTareasPredefinidas
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(864, 485)
    Me.Controls.Add(Me.FrmTiposObras)
    Me.Controls.Add(Me.Splitter1)
    Me.Controls.Add(Me.PnlButtons)
    Me.Controls.Add(Me.FrmCabecera)
    Me.HelpButton = False
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FrmMntoTareasPredefinidas"
    Me.NavigationFields = ""
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Tareas Predefinidas"
    Me.FrmCabecera.ResumeLayout(False)
    CType(Me.GridCabecera, System.ComponentModel.ISupportInitialize).EndInit()
    Me.PnlCabecera.ResumeLayout(False)
    Me.PnlCabecera.PerformLayout()
    Me.FrmTiposObras.ResumeLayout(False)
    CType(Me.GridTiposObras, System.ComponentModel.ISupportInitialize).EndInit()
    Me.PnlButtons.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
