<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoModificaOf
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridOpReal_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoModificaOf))
        Dim GridOpTeorico_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridOpTeorico_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.FrameBottom = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridOpReal = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrameMiddle = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridOpTeorico = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblQFabricar = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbQFabricar = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblNOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNOrden = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ClbFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblQFabricada = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblIDArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.TxtQFabricada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.SplProceso = New System.Windows.Forms.Splitter
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.FrameBottom.SuspendLayout()
        CType(Me.GridOpReal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameMiddle.SuspendLayout()
        CType(Me.GridOpTeorico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.suspendlayout()
        Me.SuspendLayout()
        '
        'Duplicate
        '
        Me.Duplicate.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(669, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'Delete
        '
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'NewRow
        '
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.SplProceso)
        Me.MainPanel.Controls.Add(Me.FrameBottom)
        Me.MainPanel.Controls.Add(Me.FrameMiddle)
        Me.MainPanel.Controls.Add(Me.PanelTop)
        Me.MainPanel.Size = New System.Drawing.Size(688, 436)
        '
        'FrameBottom
        '
        Me.FrameBottom.Controls.Add(Me.GridOpReal)
        Me.FrameBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameBottom.Location = New System.Drawing.Point(0, 268)
        Me.FrameBottom.Name = "FrameBottom"
        Me.FrameBottom.Size = New System.Drawing.Size(688, 168)
        Me.FrameBottom.TabIndex = 21
        Me.FrameBottom.TabStop = False
        Me.FrameBottom.Text = "Imputaciones reales del Proceso"
        '
        'GridOpReal
        '
        Me.GridOpReal.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridOpReal.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridOpReal.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridOpReal_DesignTimeLayout.LayoutString = resources.GetString("GridOpReal_DesignTimeLayout.LayoutString")
        Me.GridOpReal.DesignTimeLayout = GridOpReal_DesignTimeLayout
        Me.GridOpReal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOpReal.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridOpReal.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridOpReal.EntityName = "OfControl"
        Me.GridOpReal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridOpReal.Location = New System.Drawing.Point(3, 17)
        Me.GridOpReal.Name = "GridOpReal"
        Me.GridOpReal.PrimaryDataFields = "IDOrden"
        Me.GridOpReal.RequeryManually = True
        Me.GridOpReal.SecondaryDataFields = "IDOrden"
        Me.GridOpReal.Size = New System.Drawing.Size(682, 148)
        Me.GridOpReal.TabIndex = 3
        Me.GridOpReal.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridOpReal.ViewName = "vMntoModificaOfControlOf"
        '
        'FrameMiddle
        '
        Me.FrameMiddle.Controls.Add(Me.GridOpTeorico)
        Me.FrameMiddle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrameMiddle.Location = New System.Drawing.Point(0, 88)
        Me.FrameMiddle.Name = "FrameMiddle"
        Me.FrameMiddle.Size = New System.Drawing.Size(688, 348)
        Me.FrameMiddle.TabIndex = 22
        Me.FrameMiddle.TabStop = False
        Me.FrameMiddle.Text = "Proceso Teórico"
        '
        'GridOpTeorico
        '
        Me.GridOpTeorico.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdCentro", "Centro", "IdCentro", "tbMaestroCentro"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdOperacion", "Operacion", "IdOperacion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperacion", "DescOperacion")}), "tbMaestroOperacion")})
        Me.GridOpTeorico.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        GridOpTeorico_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridOpTeorico_DesignTimeLayout_Reference_0.Instance"), Object)
        GridOpTeorico_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridOpTeorico_DesignTimeLayout_Reference_0})
        GridOpTeorico_DesignTimeLayout.LayoutString = resources.GetString("GridOpTeorico_DesignTimeLayout.LayoutString")
        Me.GridOpTeorico.DesignTimeLayout = GridOpTeorico_DesignTimeLayout
        Me.GridOpTeorico.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOpTeorico.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridOpTeorico.EntityName = "OrdenRuta"
        Me.GridOpTeorico.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridOpTeorico.ImageList = Me.ImageList1
        Me.GridOpTeorico.Location = New System.Drawing.Point(3, 17)
        Me.GridOpTeorico.Name = "GridOpTeorico"
        Me.GridOpTeorico.PrimaryDataFields = "IDOrden"
        Me.GridOpTeorico.SecondaryDataFields = "IDOrden"
        Me.GridOpTeorico.Size = New System.Drawing.Size(682, 328)
        Me.GridOpTeorico.TabIndex = 2
        Me.GridOpTeorico.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridOpTeorico.ViewName = "VFrmOrdenFabricacionOperaciones"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "clock.ico")
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.AdvIDArticulo)
        Me.PanelTop.Controls.Add(Me.LblQFabricar)
        Me.PanelTop.Controls.Add(Me.NtbQFabricar)
        Me.PanelTop.Controls.Add(Me.LblIDArticulo)
        Me.PanelTop.Controls.Add(Me.LblFechaInicio)
        Me.PanelTop.Controls.Add(Me.LblNOrden)
        Me.PanelTop.Controls.Add(Me.TxtNOrden)
        Me.PanelTop.Controls.Add(Me.ClbFechaInicio)
        Me.PanelTop.Controls.Add(Me.LblFechaFin)
        Me.PanelTop.Controls.Add(Me.ClbFechaFin)
        Me.PanelTop.Controls.Add(Me.LblQFabricada)
        Me.PanelTop.Controls.Add(Me.ULblIDArticulo)
        Me.PanelTop.Controls.Add(Me.TxtQFabricada)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(688, 88)
        Me.PanelTop.TabIndex = 20
        '
        'AdvIDArticulo
        '
        Me.TryDataBinding(Me.AdvIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.DisplayField = "IDArticulo"
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(248, 8)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(88, 23)
        Me.AdvIDArticulo.TabIndex = 15
        Me.AdvIDArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblQFabricar
        '
        Me.LblQFabricar.Location = New System.Drawing.Point(8, 32)
        Me.LblQFabricar.Name = "LblQFabricar"
        Me.LblQFabricar.Size = New System.Drawing.Size(64, 13)
        Me.LblQFabricar.TabIndex = 11
        Me.LblQFabricar.Text = "A Fabricar"
        Me.LblQFabricar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQFabricar
        '
        Me.TryDataBinding(Me.NtbQFabricar, New System.Windows.Forms.Binding("Value", Me, "QFabricar", True))
        Me.NtbQFabricar.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQFabricar.Location = New System.Drawing.Point(88, 32)
        Me.NtbQFabricar.Name = "NtbQFabricar"
        Me.NtbQFabricar.Size = New System.Drawing.Size(74, 21)
        Me.NtbQFabricar.TabIndex = 9
        '
        'LblIDArticulo
        '
        Me.LblIDArticulo.Location = New System.Drawing.Point(184, 8)
        Me.LblIDArticulo.Name = "LblIDArticulo"
        Me.LblIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblIDArticulo.TabIndex = 12
        Me.LblIDArticulo.Text = "Artículo"
        Me.LblIDArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaInicio
        '
        Me.LblFechaInicio.Location = New System.Drawing.Point(248, 32)
        Me.LblFechaInicio.Name = "LblFechaInicio"
        Me.LblFechaInicio.Size = New System.Drawing.Size(75, 13)
        Me.LblFechaInicio.TabIndex = 6
        Me.LblFechaInicio.Text = "Fecha Inicio"
        Me.LblFechaInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblNOrden
        '
        Me.LblNOrden.Location = New System.Drawing.Point(8, 8)
        Me.LblNOrden.Name = "LblNOrden"
        Me.LblNOrden.Size = New System.Drawing.Size(76, 13)
        Me.LblNOrden.TabIndex = 14
        Me.LblNOrden.Text = "Num. Orden"
        Me.LblNOrden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtNOrden
        '
        Me.TryDataBinding(Me.TxtNOrden, New System.Windows.Forms.Binding("Text", Me, "NOrden", True))
        Me.TxtNOrden.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNOrden.Enabled = False
        Me.TxtNOrden.Location = New System.Drawing.Point(96, 8)
        Me.TxtNOrden.Name = "TxtNOrden"
        Me.TxtNOrden.Size = New System.Drawing.Size(67, 21)
        Me.TxtNOrden.TabIndex = 7
        '
        'ClbFechaInicio
        '
        Me.TryDataBinding(Me.ClbFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicio", True))
        Me.ClbFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicio.Location = New System.Drawing.Point(336, 32)
        Me.ClbFechaInicio.Name = "ClbFechaInicio"
        Me.ClbFechaInicio.Size = New System.Drawing.Size(81, 21)
        Me.ClbFechaInicio.TabIndex = 0
        '
        'LblFechaFin
        '
        Me.LblFechaFin.Location = New System.Drawing.Point(248, 56)
        Me.LblFechaFin.Name = "LblFechaFin"
        Me.LblFechaFin.Size = New System.Drawing.Size(60, 13)
        Me.LblFechaFin.TabIndex = 7
        Me.LblFechaFin.Text = "Fecha Fin"
        Me.LblFechaFin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaFin
        '
        Me.TryDataBinding(Me.ClbFechaFin, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFin", True))
        Me.ClbFechaFin.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFin.Location = New System.Drawing.Point(336, 56)
        Me.ClbFechaFin.Name = "ClbFechaFin"
        Me.ClbFechaFin.Size = New System.Drawing.Size(81, 21)
        Me.ClbFechaFin.TabIndex = 1
        '
        'LblQFabricada
        '
        Me.LblQFabricada.Location = New System.Drawing.Point(8, 56)
        Me.LblQFabricada.Name = "LblQFabricada"
        Me.LblQFabricada.Size = New System.Drawing.Size(61, 13)
        Me.LblQFabricada.TabIndex = 8
        Me.LblQFabricada.Text = "Fabricada"
        Me.LblQFabricada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblIDArticulo
        '
        Me.TryDataBinding(Me.ULblIDArticulo, New System.Windows.Forms.Binding("Text", Me.AdvIDArticulo, "DescArticulo", True))
        Me.ULblIDArticulo.Location = New System.Drawing.Point(344, 8)
        Me.ULblIDArticulo.Name = "ULblIDArticulo"
        Me.ULblIDArticulo.Size = New System.Drawing.Size(336, 21)
        Me.ULblIDArticulo.TabIndex = 13
        Me.ULblIDArticulo.UseMnemonic = False
        '
        'TxtQFabricada
        '
        Me.TryDataBinding(Me.TxtQFabricada, New System.Windows.Forms.Binding("Value", Me, "QFabricada", True))
        Me.TxtQFabricada.DisabledBackColor = System.Drawing.Color.White
        Me.TxtQFabricada.Enabled = False
        Me.TxtQFabricada.Location = New System.Drawing.Point(88, 56)
        Me.TxtQFabricada.Name = "TxtQFabricada"
        Me.TxtQFabricada.Size = New System.Drawing.Size(74, 21)
        Me.TxtQFabricada.TabIndex = 10
        '
        'SplProceso
        '
        Me.SplProceso.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplProceso.Location = New System.Drawing.Point(0, 263)
        Me.SplProceso.Name = "SplProceso"
        Me.SplProceso.Size = New System.Drawing.Size(688, 5)
        Me.SplProceso.TabIndex = 23
        Me.SplProceso.TabStop = False
        '
        'MntoModificaOf
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "OrdenFabricacion"
        Me.Name = "MntoModificaOf"
        Me.NavigationFields = "IDOrden"
        Me.ViewName = "frmMntoModificaOf"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.FrameBottom.ResumeLayout(False)
        CType(Me.GridOpReal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameMiddle.ResumeLayout(False)
        CType(Me.GridOpTeorico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FrameBottom As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridOpReal As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FrameMiddle As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridOpTeorico As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PanelTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblQFabricar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbQFabricar As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNOrden As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtNOrden As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ClbFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblQFabricada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblIDArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents TxtQFabricada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents SplProceso As System.Windows.Forms.Splitter
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
