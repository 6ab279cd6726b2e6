<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoEncuestasSatisfaccion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEncuesta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridDimension_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridResultadoEncuesta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoEncuestasSatisfaccion))
        Me.pnlCliente = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.pnlProveedor = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulDescProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.pnlCuenta = New Cyrinex.Expertis.Engine.UI.Panel
        Me.UnderLineLabel2 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblCuenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.pnlEncuesta = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridEncuesta = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnllblEncuesta = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblEncuesta = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.pnlDimensiones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridDimension = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnllblDimensiones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblDimensiones = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pnlResultadoEncuesta = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridResultadoEncuesta = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnllblResultadoEncuesta = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblResultadoEncuesta = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.pnlCliente.SuspendLayout()
        Me.pnlProveedor.SuspendLayout()
        Me.pnlCuenta.SuspendLayout()
        Me.pnlEncuesta.SuspendLayout()
        CType(Me.GridEncuesta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnllblEncuesta.SuspendLayout()
        Me.pnlDimensiones.SuspendLayout()
        CType(Me.GridDimension, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnllblDimensiones.SuspendLayout()
        Me.pnlResultadoEncuesta.SuspendLayout()
        CType(Me.GridResultadoEncuesta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnllblResultadoEncuesta.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(669, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlResultadoEncuesta)
        Me.MainPanel.Controls.Add(Me.Splitter4)
        Me.MainPanel.Controls.Add(Me.pnlDimensiones)
        Me.MainPanel.Controls.Add(Me.Splitter3)
        Me.MainPanel.Controls.Add(Me.pnlEncuesta)
        Me.MainPanel.Controls.Add(Me.pnlCuenta)
        Me.MainPanel.Controls.Add(Me.pnlProveedor)
        Me.MainPanel.Controls.Add(Me.pnlCliente)
        Me.MainPanel.Size = New System.Drawing.Size(784, 605)
        '
        'pnlCliente
        '
        Me.pnlCliente.Controls.Add(Me.ulDescCliente)
        Me.pnlCliente.Controls.Add(Me.lblCliente)
        Me.pnlCliente.Controls.Add(Me.advIDCliente)
        Me.pnlCliente.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCliente.Location = New System.Drawing.Point(0, 0)
        Me.pnlCliente.Name = "pnlCliente"
        Me.pnlCliente.Size = New System.Drawing.Size(784, 32)
        Me.pnlCliente.TabIndex = 0
        Me.pnlCliente.Visible = False
        '
        'ulDescCliente
        '
        Me.TryDataBinding(Me.ulDescCliente, New System.Windows.Forms.Binding("Text", Me.advIDCliente, "DescCliente", True))
        Me.ulDescCliente.Location = New System.Drawing.Point(179, 6)
        Me.ulDescCliente.Name = "ulDescCliente"
        Me.ulDescCliente.Size = New System.Drawing.Size(597, 23)
        Me.ulDescCliente.TabIndex = 2
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(4, 11)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 1
        Me.lblCliente.Text = "Cliente"
        '
        'advIDCliente
        '
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.Enabled = False
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(57, 6)
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.PrimaryDataFields = "IDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(118, 23)
        Me.advIDCliente.TabIndex = 0
        '
        'pnlProveedor
        '
        Me.pnlProveedor.Controls.Add(Me.ulDescProveedor)
        Me.pnlProveedor.Controls.Add(Me.lblProveedor)
        Me.pnlProveedor.Controls.Add(Me.advIDProveedor)
        Me.pnlProveedor.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlProveedor.Location = New System.Drawing.Point(0, 32)
        Me.pnlProveedor.Name = "pnlProveedor"
        Me.pnlProveedor.Size = New System.Drawing.Size(784, 32)
        Me.pnlProveedor.TabIndex = 1
        Me.pnlProveedor.Visible = False
        '
        'ulDescProveedor
        '
        Me.TryDataBinding(Me.ulDescProveedor, New System.Windows.Forms.Binding("Text", Me.advIDProveedor, "DescProveedor", True))
        Me.ulDescProveedor.Location = New System.Drawing.Point(195, 5)
        Me.ulDescProveedor.Name = "ulDescProveedor"
        Me.ulDescProveedor.Size = New System.Drawing.Size(581, 23)
        Me.ulDescProveedor.TabIndex = 5
        '
        'lblProveedor
        '
        Me.lblProveedor.Location = New System.Drawing.Point(4, 10)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblProveedor.TabIndex = 4
        Me.lblProveedor.Text = "Proveedor"
        '
        'advIDProveedor
        '
        Me.advIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProveedor.Enabled = False
        Me.advIDProveedor.EntityName = "Proveedor"
        Me.advIDProveedor.Location = New System.Drawing.Point(73, 5)
        Me.advIDProveedor.Name = "advIDProveedor"
        Me.advIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.advIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIDProveedor.Size = New System.Drawing.Size(118, 23)
        Me.advIDProveedor.TabIndex = 3
        '
        'pnlCuenta
        '
        Me.pnlCuenta.Controls.Add(Me.UnderLineLabel2)
        Me.pnlCuenta.Controls.Add(Me.lblCuenta)
        Me.pnlCuenta.Controls.Add(Me.AdvIDEmpresa)
        Me.pnlCuenta.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCuenta.Location = New System.Drawing.Point(0, 64)
        Me.pnlCuenta.Name = "pnlCuenta"
        Me.pnlCuenta.Size = New System.Drawing.Size(784, 32)
        Me.pnlCuenta.TabIndex = 2
        Me.pnlCuenta.Visible = False
        '
        'UnderLineLabel2
        '
        Me.TryDataBinding(Me.UnderLineLabel2, New System.Windows.Forms.Binding("Text", Me.AdvIDEmpresa, "DescEmpresa", True))
        Me.UnderLineLabel2.Location = New System.Drawing.Point(179, 5)
        Me.UnderLineLabel2.Name = "UnderLineLabel2"
        Me.UnderLineLabel2.Size = New System.Drawing.Size(597, 23)
        Me.UnderLineLabel2.TabIndex = 5
        '
        'lblCuenta
        '
        Me.lblCuenta.Location = New System.Drawing.Point(4, 10)
        Me.lblCuenta.Name = "lblCuenta"
        Me.lblCuenta.Size = New System.Drawing.Size(48, 13)
        Me.lblCuenta.TabIndex = 4
        Me.lblCuenta.Text = "Cuenta"
        '
        'AdvIDEmpresa
        '
        Me.AdvIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEmpresa.Enabled = False
        Me.AdvIDEmpresa.EntityName = "Empresa"
        Me.AdvIDEmpresa.Location = New System.Drawing.Point(57, 5)
        Me.AdvIDEmpresa.Name = "AdvIDEmpresa"
        Me.AdvIDEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.AdvIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.AdvIDEmpresa.Size = New System.Drawing.Size(118, 23)
        Me.AdvIDEmpresa.TabIndex = 3
        '
        'pnlEncuesta
        '
        Me.pnlEncuesta.Controls.Add(Me.GridEncuesta)
        Me.pnlEncuesta.Controls.Add(Me.pnllblEncuesta)
        Me.pnlEncuesta.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEncuesta.Location = New System.Drawing.Point(0, 96)
        Me.pnlEncuesta.Name = "pnlEncuesta"
        Me.pnlEncuesta.Size = New System.Drawing.Size(784, 184)
        Me.pnlEncuesta.TabIndex = 3
        '
        'GridEncuesta
        '
        Me.GridEncuesta.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        GridEncuesta_DesignTimeLayout.LayoutString = resources.GetString("GridEncuesta_DesignTimeLayout.LayoutString")
        Me.GridEncuesta.DesignTimeLayout = GridEncuesta_DesignTimeLayout
        Me.GridEncuesta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEncuesta.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEncuesta.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEncuesta.EntityName = "RHEncuesta"
        Me.GridEncuesta.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEncuesta.FrozenColumns = 4
        Me.GridEncuesta.Location = New System.Drawing.Point(0, 24)
        Me.GridEncuesta.Name = "GridEncuesta"
        Me.GridEncuesta.PrimaryDataFields = ""
        Me.GridEncuesta.SecondaryDataFields = ""
        Me.GridEncuesta.Size = New System.Drawing.Size(784, 160)
        Me.GridEncuesta.TabIndex = 1
        Me.GridEncuesta.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridEncuesta.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridEncuesta.ViewName = "frmMntoEncuestaSatisfaccion"
        '
        'pnllblEncuesta
        '
        Me.pnllblEncuesta.Controls.Add(Me.lblEncuesta)
        Me.pnllblEncuesta.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnllblEncuesta.Location = New System.Drawing.Point(0, 0)
        Me.pnllblEncuesta.Name = "pnllblEncuesta"
        Me.pnllblEncuesta.Size = New System.Drawing.Size(784, 24)
        Me.pnllblEncuesta.TabIndex = 0
        '
        'lblEncuesta
        '
        Me.lblEncuesta.Location = New System.Drawing.Point(4, 4)
        Me.lblEncuesta.Name = "lblEncuesta"
        Me.lblEncuesta.Size = New System.Drawing.Size(58, 13)
        Me.lblEncuesta.TabIndex = 0
        Me.lblEncuesta.Text = "Encuesta"
        '
        'Splitter3
        '
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter3.Location = New System.Drawing.Point(0, 280)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(784, 5)
        Me.Splitter3.TabIndex = 11
        Me.Splitter3.TabStop = False
        '
        'pnlDimensiones
        '
        Me.pnlDimensiones.Controls.Add(Me.GridDimension)
        Me.pnlDimensiones.Controls.Add(Me.pnllblDimensiones)
        Me.pnlDimensiones.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDimensiones.Location = New System.Drawing.Point(0, 285)
        Me.pnlDimensiones.Name = "pnlDimensiones"
        Me.pnlDimensiones.Size = New System.Drawing.Size(784, 191)
        Me.pnlDimensiones.TabIndex = 14
        '
        'GridDimension
        '
        Me.GridDimension.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridDimension.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridDimension.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridDimension_DesignTimeLayout.LayoutString = resources.GetString("GridDimension_DesignTimeLayout.LayoutString")
        Me.GridDimension.DesignTimeLayout = GridDimension_DesignTimeLayout
        Me.GridDimension.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDimension.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDimension.EntityName = "RHEncuestaDimension"
        Me.GridDimension.Location = New System.Drawing.Point(0, 24)
        Me.GridDimension.Name = "GridDimension"
        Me.GridDimension.PrimaryDataFields = Nothing
        Me.GridDimension.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridDimension.RequeryManually = True
        Me.GridDimension.SecondaryDataFields = Nothing
        Me.GridDimension.Size = New System.Drawing.Size(784, 167)
        Me.GridDimension.TabIndex = 1
        Me.GridDimension.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridDimension.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridDimension.ViewName = "frmMntoEncuestaSatisfaccionDimensiones"
        '
        'pnllblDimensiones
        '
        Me.pnllblDimensiones.Controls.Add(Me.lblDimensiones)
        Me.pnllblDimensiones.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnllblDimensiones.Location = New System.Drawing.Point(0, 0)
        Me.pnllblDimensiones.Name = "pnllblDimensiones"
        Me.pnllblDimensiones.Size = New System.Drawing.Size(784, 24)
        Me.pnllblDimensiones.TabIndex = 0
        '
        'lblDimensiones
        '
        Me.lblDimensiones.Location = New System.Drawing.Point(4, 4)
        Me.lblDimensiones.Name = "lblDimensiones"
        Me.lblDimensiones.Size = New System.Drawing.Size(80, 13)
        Me.lblDimensiones.TabIndex = 0
        Me.lblDimensiones.Text = "Dimensiones"
        '
        'Splitter4
        '
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 476)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(784, 5)
        Me.Splitter4.TabIndex = 16
        Me.Splitter4.TabStop = False
        '
        'pnlResultadoEncuesta
        '
        Me.pnlResultadoEncuesta.Controls.Add(Me.GridResultadoEncuesta)
        Me.pnlResultadoEncuesta.Controls.Add(Me.pnllblResultadoEncuesta)
        Me.pnlResultadoEncuesta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlResultadoEncuesta.Location = New System.Drawing.Point(0, 481)
        Me.pnlResultadoEncuesta.Name = "pnlResultadoEncuesta"
        Me.pnlResultadoEncuesta.Size = New System.Drawing.Size(784, 124)
        Me.pnlResultadoEncuesta.TabIndex = 17
        '
        'GridResultadoEncuesta
        '
        Me.GridResultadoEncuesta.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridResultadoEncuesta.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        GridResultadoEncuesta_DesignTimeLayout.LayoutString = resources.GetString("GridResultadoEncuesta_DesignTimeLayout.LayoutString")
        Me.GridResultadoEncuesta.DesignTimeLayout = GridResultadoEncuesta_DesignTimeLayout
        Me.GridResultadoEncuesta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridResultadoEncuesta.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridResultadoEncuesta.EntityName = "RHEncuestaRespuestas"
        Me.GridResultadoEncuesta.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridResultadoEncuesta.FrozenColumns = 4
        Me.GridResultadoEncuesta.ImageList = Me.ImageList1
        Me.GridResultadoEncuesta.Location = New System.Drawing.Point(0, 24)
        Me.GridResultadoEncuesta.Name = "GridResultadoEncuesta"
        Me.GridResultadoEncuesta.PrimaryDataFields = Nothing
        Me.GridResultadoEncuesta.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridResultadoEncuesta.RequeryManually = True
        Me.GridResultadoEncuesta.SecondaryDataFields = Nothing
        Me.GridResultadoEncuesta.Size = New System.Drawing.Size(784, 100)
        Me.GridResultadoEncuesta.TabIndex = 1
        Me.GridResultadoEncuesta.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridResultadoEncuesta.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridResultadoEncuesta.ViewName = "frmMntoEncuestaSatisfaccionResultados"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        '
        'pnllblResultadoEncuesta
        '
        Me.pnllblResultadoEncuesta.Controls.Add(Me.lblResultadoEncuesta)
        Me.pnllblResultadoEncuesta.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnllblResultadoEncuesta.Location = New System.Drawing.Point(0, 0)
        Me.pnllblResultadoEncuesta.Name = "pnllblResultadoEncuesta"
        Me.pnllblResultadoEncuesta.Size = New System.Drawing.Size(784, 24)
        Me.pnllblResultadoEncuesta.TabIndex = 0
        '
        'lblResultadoEncuesta
        '
        Me.lblResultadoEncuesta.Location = New System.Drawing.Point(4, 4)
        Me.lblResultadoEncuesta.Name = "lblResultadoEncuesta"
        Me.lblResultadoEncuesta.Size = New System.Drawing.Size(118, 13)
        Me.lblResultadoEncuesta.TabIndex = 0
        Me.lblResultadoEncuesta.Text = "Resultado Encuesta"
        '
        'MntoEncuestasSatisfaccion
        '
        Me.ClientSize = New System.Drawing.Size(792, 678)
        Me.Name = "MntoEncuestasSatisfaccion"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlCliente.ResumeLayout(False)
        Me.pnlCliente.PerformLayout()
        Me.pnlProveedor.ResumeLayout(False)
        Me.pnlProveedor.PerformLayout()
        Me.pnlCuenta.ResumeLayout(False)
        Me.pnlCuenta.PerformLayout()
        Me.pnlEncuesta.ResumeLayout(False)
        CType(Me.GridEncuesta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnllblEncuesta.ResumeLayout(False)
        Me.pnllblEncuesta.PerformLayout()
        Me.pnlDimensiones.ResumeLayout(False)
        CType(Me.GridDimension, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnllblDimensiones.ResumeLayout(False)
        Me.pnllblDimensiones.PerformLayout()
        Me.pnlResultadoEncuesta.ResumeLayout(False)
        CType(Me.GridResultadoEncuesta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnllblResultadoEncuesta.ResumeLayout(False)
        Me.pnllblResultadoEncuesta.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlCuenta As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlProveedor As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlCliente As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents pnlEncuesta As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridEncuesta As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnllblEncuesta As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblEncuesta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pnlDimensiones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridDimension As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnllblDimensiones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblDimensiones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents pnlResultadoEncuesta As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridResultadoEncuesta As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnllblResultadoEncuesta As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblResultadoEncuesta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UnderLineLabel2 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblCuenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
