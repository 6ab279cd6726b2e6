<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoProveedorAuditoria
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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
    Friend WithEvents PicGrid As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFwDescripcion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridProveedorAuditoria As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtProveedor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TxtDescripcion As Cyrinex.Expertis.Engine.UI.TextBox
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridProveedorAuditoria_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoProveedorAuditoria))
        Me.PicGrid = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridProveedorAuditoria = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtProveedor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwDescripcion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDescripcion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PicGrid.suspendlayout()
        CType(Me.GridProveedorAuditoria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicCabecera.suspendlayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(696, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PicGrid)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(688, 436)
        '
        'PicGrid
        '
        Me.PicGrid.Controls.Add(Me.GridProveedorAuditoria)
        Me.PicGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicGrid.Location = New System.Drawing.Point(0, 40)
        Me.PicGrid.Name = "PicGrid"
        Me.PicGrid.Size = New System.Drawing.Size(688, 396)
        Me.PicGrid.TabIndex = 0
        '
        'GridProveedorAuditoria
        '
        Me.GridProveedorAuditoria.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDMetodo", "Metodo", "IDMetodo", "tbMaestroMetodo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDemerito", "Demerito", "IDDemerito", "tbMaestroDemerito"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAuditor", "Auditor", "IDAuditor", "tbMaestroAuditor")})
        JanusLayoutReference1.Instance = CType(resources.GetObject("GridProveedorAuditoria_DesignTimeLayout_Reference_0.Instance"), Object)
        GridProveedorAuditoria_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridProveedorAuditoria_DesignTimeLayout.LayoutString = resources.GetString("GridProveedorAuditoria_DesignTimeLayout.LayoutString")
        Me.GridProveedorAuditoria.DesignTimeLayout = GridProveedorAuditoria_DesignTimeLayout
        Me.GridProveedorAuditoria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridProveedorAuditoria.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridProveedorAuditoria.EntityName = "ProveedorAuditoria"
        Me.GridProveedorAuditoria.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridProveedorAuditoria.ImageList = Me.ImageList1
        Me.GridProveedorAuditoria.KeyField = "IDAuditoria"
        Me.GridProveedorAuditoria.Location = New System.Drawing.Point(0, 0)
        Me.GridProveedorAuditoria.Name = "GridProveedorAuditoria"
        Me.GridProveedorAuditoria.PrimaryDataFields = "IDProveedor"
        Me.GridProveedorAuditoria.SecondaryDataFields = "IDProveedor"
        Me.GridProveedorAuditoria.Size = New System.Drawing.Size(688, 396)
        Me.GridProveedorAuditoria.TabIndex = 0
        Me.GridProveedorAuditoria.ViewName = "vfrmProveedorAuditoria"
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.LblProveedor)
        Me.PicCabecera.Controls.Add(Me.TxtProveedor)
        Me.PicCabecera.Controls.Add(Me.lblFwDescripcion)
        Me.PicCabecera.Controls.Add(Me.TxtDescripcion)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(688, 40)
        Me.PicCabecera.TabIndex = 1
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(7, 8)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.LblProveedor.TabIndex = 0
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtProveedor
        '
        Me.TryDataBinding(Me.TxtProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor", True))
        Me.TxtProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.TxtProveedor.Enabled = False
        Me.TxtProveedor.Location = New System.Drawing.Point(74, 8)
        Me.TxtProveedor.Name = "TxtProveedor"
        Me.TxtProveedor.Size = New System.Drawing.Size(100, 21)
        Me.TxtProveedor.TabIndex = 3
        '
        'lblFwDescripcion
        '
        Me.lblFwDescripcion.Location = New System.Drawing.Point(175, 8)
        Me.lblFwDescripcion.Name = "lblFwDescripcion"
        Me.lblFwDescripcion.Size = New System.Drawing.Size(0, 13)
        Me.lblFwDescripcion.TabIndex = 4
        '
        'TxtDescripcion
        '
        Me.TryDataBinding(Me.TxtDescripcion, New System.Windows.Forms.Binding("Text", Me, "DescProveedor", True))
        Me.TxtDescripcion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescripcion.Enabled = False
        Me.TxtDescripcion.Location = New System.Drawing.Point(177, 8)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(506, 21)
        Me.TxtDescripcion.TabIndex = 2
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(1, "graphics-tablet.ico")
        '
        'MntoProveedorAuditoria
        '
        Me.AllowDeleteCommand = False
        Me.AllowNewCommand = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "Proveedor"
        Me.Name = "MntoProveedorAuditoria"
        Me.NavigationFields = "IDProveedor"
        Me.ViewName = "tbMaestroProveedor"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PicGrid.ResumeLayout(False)
        CType(Me.GridProveedorAuditoria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
