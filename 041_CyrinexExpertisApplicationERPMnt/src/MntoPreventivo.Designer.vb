Partial Class MntoPreventivo

#Region " Windows Form Designer generated code "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Panel3 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Operaciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Activos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents ULblDescRutaOT As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvRutaOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents TxtDescPreventivo As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents CntPreventivo As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents LblPreventivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblRutaOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridOperaciones As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlOperaciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblSumaTiempo As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents GridActivos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TabPreventivo As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents NtbTiempoOperario As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents NtbTiempoParada As Cyrinex.Expertis.Engine.UI.NumericTextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPreventivo))
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ULblDescRutaOT = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvRutaOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TxtDescPreventivo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.CntPreventivo = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.LblPreventivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblRutaOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPreventivo = New Cyrinex.Expertis.Engine.UI.Tab
        Me.Operaciones = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridOperaciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlOperaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NtbTiempoParada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbTiempoOperario = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblSumaTiempo = New Cyrinex.Expertis.Engine.UI.Label
        Me.Activos = New Janus.Windows.UI.Tab.UITabPage
        Me.GridActivos = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.PnlCabecera.SuspendLayout()
        CType(Me.TabPreventivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPreventivo.SuspendLayout()
        Me.Operaciones.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.GridOperaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlOperaciones.SuspendLayout()
        Me.Activos.SuspendLayout()
        CType(Me.GridActivos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Duplicate
        '
        Me.Duplicate.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(672, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabPreventivo)
        Me.MainPanel.Controls.Add(Me.PnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(664, 332)
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.ULblDescRutaOT)
        Me.PnlCabecera.Controls.Add(Me.AdvRutaOT)
        Me.PnlCabecera.Controls.Add(Me.TxtDescPreventivo)
        Me.PnlCabecera.Controls.Add(Me.CntPreventivo)
        Me.PnlCabecera.Controls.Add(Me.LblPreventivo)
        Me.PnlCabecera.Controls.Add(Me.LblRutaOT)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(664, 64)
        Me.PnlCabecera.TabIndex = 0
        '
        'ULblDescRutaOT
        '
        Me.TryDataBinding(Me.ULblDescRutaOT, New System.Windows.Forms.Binding("Text", Me.AdvRutaOT, "DescRutaOT", True))
        Me.ULblDescRutaOT.Location = New System.Drawing.Point(216, 32)
        Me.ULblDescRutaOT.Name = "ULblDescRutaOT"
        Me.ULblDescRutaOT.Size = New System.Drawing.Size(440, 21)
        Me.ULblDescRutaOT.TabIndex = 6
        Me.ULblDescRutaOT.UseMnemonic = False
        '
        'AdvRutaOT
        '
        Me.TryDataBinding(Me.AdvRutaOT, New System.Windows.Forms.Binding("Text", Me, "IDRutaOT", True))
        Me.AdvRutaOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvRutaOT.EntityName = "MntoOTRuta"
        Me.AdvRutaOT.Location = New System.Drawing.Point(88, 32)
        Me.AdvRutaOT.Name = "AdvRutaOT"
        Me.AdvRutaOT.PrimaryDataFields = "IDRutaOT"
        Me.AdvRutaOT.SecondaryDataFields = "IDRutaOT"
        Me.AdvRutaOT.Size = New System.Drawing.Size(121, 23)
        Me.AdvRutaOT.TabIndex = 2
        '
        'TxtDescPreventivo
        '
        Me.TryDataBinding(Me.TxtDescPreventivo, New System.Windows.Forms.Binding("Text", Me, "DescPreventivo", True))
        Me.TxtDescPreventivo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescPreventivo.Location = New System.Drawing.Point(216, 8)
        Me.TxtDescPreventivo.Name = "TxtDescPreventivo"
        Me.TxtDescPreventivo.Size = New System.Drawing.Size(440, 21)
        Me.TxtDescPreventivo.TabIndex = 1
        '
        'CntPreventivo
        '
        Me.TryDataBinding(Me.CntPreventivo, New System.Windows.Forms.Binding("Text", Me, "IDPreventivo", True))
        Me.CntPreventivo.DisabledBackColor = System.Drawing.Color.White
        Me.CntPreventivo.Location = New System.Drawing.Point(88, 8)
        Me.CntPreventivo.Name = "CntPreventivo"
        Me.CntPreventivo.Size = New System.Drawing.Size(121, 23)
        Me.CntPreventivo.TabIndex = 0
        '
        'LblPreventivo
        '
        Me.LblPreventivo.Location = New System.Drawing.Point(8, 8)
        Me.LblPreventivo.Name = "LblPreventivo"
        Me.LblPreventivo.Size = New System.Drawing.Size(68, 13)
        Me.LblPreventivo.TabIndex = 0
        Me.LblPreventivo.Text = "Preventivo"
        Me.LblPreventivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRutaOT
        '
        Me.LblRutaOT.Location = New System.Drawing.Point(8, 32)
        Me.LblRutaOT.Name = "LblRutaOT"
        Me.LblRutaOT.Size = New System.Drawing.Size(33, 13)
        Me.LblRutaOT.TabIndex = 4
        Me.LblRutaOT.Text = "Ruta"
        Me.LblRutaOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPreventivo
        '
        Me.TabPreventivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabPreventivo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPreventivo.Location = New System.Drawing.Point(0, 64)
        Me.TabPreventivo.Name = "TabPreventivo"
        Me.TabPreventivo.Size = New System.Drawing.Size(664, 268)
        Me.TabPreventivo.TabIndex = 3
        Me.TabPreventivo.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.Operaciones, Me.Activos})
        Me.TabPreventivo.UseThemes = True
        '
        'Operaciones
        '
        Me.Operaciones.AccessibleName = "TbOperaciones"
        Me.Operaciones.Controls.Add(Me.Panel3)
        Me.Operaciones.Key = "Operaciones"
        Me.Operaciones.Location = New System.Drawing.Point(1, 21)
        Me.Operaciones.Name = "Operaciones"
        Me.Operaciones.Size = New System.Drawing.Size(662, 246)
        Me.Operaciones.TabStop = True
        Me.Operaciones.Text = "Operaciones"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GridOperaciones)
        Me.Panel3.Controls.Add(Me.PnlOperaciones)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(662, 246)
        Me.Panel3.TabIndex = 2
        '
        'GridOperaciones
        '
        Me.GridOperaciones.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOficio", "Oficio", "IDOficio", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOficio", "DescOficio")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCategoria", "Categoria", "IDCategoria", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCategoria", "DescCategoria")}))})
        JanusLayoutReference1.Instance = CType(resources.GetObject("GridOperaciones_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridEXLayout1.LayoutString = resources.GetString("GridOperaciones_DesignTimeLayout.LayoutString")
        Me.GridOperaciones.DesignTimeLayout = GridEXLayout1
        Me.GridOperaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOperaciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridOperaciones.EntityName = "PreventivoLinea"
        Me.GridOperaciones.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridOperaciones.FrozenColumns = 4
        Me.GridOperaciones.ImageList = Me.ImageList1
        Me.GridOperaciones.Location = New System.Drawing.Point(0, 0)
        Me.GridOperaciones.Name = "GridOperaciones"
        Me.GridOperaciones.PrimaryDataFields = "IDPreventivo"
        Me.GridOperaciones.SecondaryDataFields = "IDPreventivo"
        Me.GridOperaciones.Size = New System.Drawing.Size(662, 198)
        Me.GridOperaciones.TabIndex = 4
        Me.GridOperaciones.ViewName = "vFrmMntoPreventivoLineas"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(1, "cubes.ico")
        Me.ImageList1.Images.SetKeyName(2, "press.ico")
        '
        'PnlOperaciones
        '
        Me.PnlOperaciones.Controls.Add(Me.NtbTiempoParada)
        Me.PnlOperaciones.Controls.Add(Me.NtbTiempoOperario)
        Me.PnlOperaciones.Controls.Add(Me.LblSumaTiempo)
        Me.PnlOperaciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlOperaciones.Location = New System.Drawing.Point(0, 198)
        Me.PnlOperaciones.Name = "PnlOperaciones"
        Me.PnlOperaciones.Size = New System.Drawing.Size(662, 48)
        Me.PnlOperaciones.TabIndex = 10
        '
        'NtbTiempoParada
        '
        Me.NtbTiempoParada.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTiempoParada.Enabled = False
        Me.NtbTiempoParada.Location = New System.Drawing.Point(512, 16)
        Me.NtbTiempoParada.Name = "NtbTiempoParada"
        Me.NtbTiempoParada.Size = New System.Drawing.Size(144, 21)
        Me.NtbTiempoParada.TabIndex = 7
        '
        'NtbTiempoOperario
        '
        Me.NtbTiempoOperario.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTiempoOperario.Enabled = False
        Me.NtbTiempoOperario.Location = New System.Drawing.Point(368, 16)
        Me.NtbTiempoOperario.Name = "NtbTiempoOperario"
        Me.NtbTiempoOperario.Size = New System.Drawing.Size(136, 21)
        Me.NtbTiempoOperario.TabIndex = 6
        '
        'LblSumaTiempo
        '
        Me.LblSumaTiempo.Location = New System.Drawing.Point(128, 16)
        Me.LblSumaTiempo.Name = "LblSumaTiempo"
        Me.LblSumaTiempo.Size = New System.Drawing.Size(238, 13)
        Me.LblSumaTiempo.TabIndex = 2
        Me.LblSumaTiempo.Text = "Suma Tiempo Operario Parada en horas"
        '
        'Activos
        '
        Me.Activos.AccessibleName = "TbActivos"
        Me.Activos.Controls.Add(Me.GridActivos)
        Me.Activos.Key = "Activos"
        Me.Activos.Location = New System.Drawing.Point(1, 21)
        Me.Activos.Name = "Activos"
        Me.Activos.Size = New System.Drawing.Size(662, 246)
        Me.Activos.TabStop = True
        Me.Activos.Text = "Activos Afectados"
        '
        'GridActivos
        '
        Me.GridActivos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDActivo", "Activo", "IDActivo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescActivo", "DescActivo")}))})
        JanusLayoutReference2.Instance = CType(resources.GetObject("GridActivos_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout2.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference2})
        GridEXLayout2.LayoutString = resources.GetString("GridActivos_DesignTimeLayout.LayoutString")
        Me.GridActivos.DesignTimeLayout = GridEXLayout2
        Me.GridActivos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridActivos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridActivos.EntityName = "PreventivoActivo"
        Me.GridActivos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridActivos.FrozenColumns = 3
        Me.GridActivos.ImageList = Me.ImageList1
        Me.GridActivos.Location = New System.Drawing.Point(0, 0)
        Me.GridActivos.Name = "GridActivos"
        Me.GridActivos.PrimaryDataFields = "IDPreventivo"
        Me.GridActivos.SecondaryDataFields = "IDPreventivo"
        Me.GridActivos.Size = New System.Drawing.Size(662, 246)
        Me.GridActivos.TabIndex = 5
        Me.GridActivos.ViewName = "vFrmMntoPreventivoActivos"
        '
        'MntoPreventivo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(672, 405)
        Me.EntityName = "PreventivoCabecera"
        Me.Name = "MntoPreventivo"
        Me.NavigationFields = "IDPreventivo"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.CntPreventivo})
        Me.Text = "Form2"
        Me.ViewName = "frmMntoPreventivo"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        CType(Me.TabPreventivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPreventivo.ResumeLayout(False)
        Me.Operaciones.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.GridOperaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlOperaciones.ResumeLayout(False)
        Me.PnlOperaciones.PerformLayout()
        Me.Activos.ResumeLayout(False)
        CType(Me.GridActivos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
