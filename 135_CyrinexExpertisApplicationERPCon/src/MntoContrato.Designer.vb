Partial Public Class MntoContrato
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PicTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridContrato As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblMoneda As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblContrato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescCentroGestion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblFechaContrato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescMoneda As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDMoneda As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxFechaContrato As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txtIDContrato As Cyrinex.Expertis.Engine.UI.CounterTextBox
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoContrato))
        Me.PicTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.AdvIDCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescCentroGestion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDMoneda = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxFechaContrato = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.txtIDContrato = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.GridContrato = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PicTop.suspendlayout()
        CType(Me.GridContrato, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(656, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.GridContrato)
        Me.MainPanel.Controls.Add(Me.PicTop)
        Me.MainPanel.Size = New System.Drawing.Size(648, 364)
        '
        'PicTop
        '
        Me.PicTop.Controls.Add(Me.AdvIDCentroGestion)
        Me.PicTop.Controls.Add(Me.lblMoneda)
        Me.PicTop.Controls.Add(Me.lblProveedor)
        Me.PicTop.Controls.Add(Me.lblCentroGestion)
        Me.PicTop.Controls.Add(Me.lblFechaContrato)
        Me.PicTop.Controls.Add(Me.lblContrato)
        Me.PicTop.Controls.Add(Me.ulDescMoneda)
        Me.PicTop.Controls.Add(Me.AdvIDMoneda)
        Me.PicTop.Controls.Add(Me.ulDescProveedor)
        Me.PicTop.Controls.Add(Me.AdvIDProveedor)
        Me.PicTop.Controls.Add(Me.ulDescCentroGestion)
        Me.PicTop.Controls.Add(Me.cbxFechaContrato)
        Me.PicTop.Controls.Add(Me.txtIDContrato)
        Me.PicTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicTop.Location = New System.Drawing.Point(0, 0)
        Me.PicTop.Name = "PicTop"
        Me.PicTop.Size = New System.Drawing.Size(648, 104)
        Me.PicTop.TabIndex = 16
        '
        'AdvIDCentroGestion
        '
        Me.AdvIDCentroGestion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCentroGestion", Me.ulDescCentroGestion)})
        Me.TryDataBinding(Me.AdvIDCentroGestion, New System.Windows.Forms.Binding("Text", Me, "IDCentroGestion", True))
        Me.AdvIDCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCentroGestion.EntityName = "CentroGestion"
        Me.AdvIDCentroGestion.Location = New System.Drawing.Point(104, 54)
        Me.AdvIDCentroGestion.Name = "AdvIDCentroGestion"
        Me.AdvIDCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.AdvIDCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.AdvIDCentroGestion.Size = New System.Drawing.Size(120, 23)
        Me.AdvIDCentroGestion.TabIndex = 3
        Me.AdvIDCentroGestion.ViewName = "tbMaestroCentroGestion"
        '
        'ulDescCentroGestion
        '
        Me.TryDataBinding(Me.ulDescCentroGestion, New System.Windows.Forms.Binding("Text", Me.AdvIDCentroGestion, "DescCentroGestion", True))
        Me.ulDescCentroGestion.Location = New System.Drawing.Point(228, 54)
        Me.ulDescCentroGestion.Name = "ulDescCentroGestion"
        Me.ulDescCentroGestion.Size = New System.Drawing.Size(412, 21)
        Me.ulDescCentroGestion.TabIndex = 23
        Me.ulDescCentroGestion.UseMnemonic = False
        '
        'lblMoneda
        '
        Me.lblMoneda.Location = New System.Drawing.Point(8, 78)
        Me.lblMoneda.Name = "lblMoneda"
        Me.lblMoneda.Size = New System.Drawing.Size(51, 13)
        Me.lblMoneda.TabIndex = 18
        Me.lblMoneda.Text = "Moneda"
        '
        'lblProveedor
        '
        Me.lblProveedor.Location = New System.Drawing.Point(8, 30)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblProveedor.TabIndex = 20
        Me.lblProveedor.Text = "Proveedor"
        '
        'lblCentroGestion
        '
        Me.lblCentroGestion.Location = New System.Drawing.Point(8, 54)
        Me.lblCentroGestion.Name = "lblCentroGestion"
        Me.lblCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.lblCentroGestion.TabIndex = 22
        Me.lblCentroGestion.Text = "Centro Gestión"
        '
        'lblFechaContrato
        '
        Me.lblFechaContrato.Location = New System.Drawing.Point(443, 6)
        Me.lblFechaContrato.Name = "lblFechaContrato"
        Me.lblFechaContrato.Size = New System.Drawing.Size(94, 13)
        Me.lblFechaContrato.TabIndex = 24
        Me.lblFechaContrato.Text = "Fecha Contrato"
        '
        'lblContrato
        '
        Me.lblContrato.Location = New System.Drawing.Point(8, 6)
        Me.lblContrato.Name = "lblContrato"
        Me.lblContrato.Size = New System.Drawing.Size(57, 13)
        Me.lblContrato.TabIndex = 25
        Me.lblContrato.Text = "Contrato"
        '
        'ulDescMoneda
        '
        Me.TryDataBinding(Me.ulDescMoneda, New System.Windows.Forms.Binding("Text", Me.AdvIDMoneda, "DescMoneda", True))
        Me.ulDescMoneda.Location = New System.Drawing.Point(228, 78)
        Me.ulDescMoneda.Name = "ulDescMoneda"
        Me.ulDescMoneda.Size = New System.Drawing.Size(412, 21)
        Me.ulDescMoneda.TabIndex = 19
        Me.ulDescMoneda.UseMnemonic = False
        '
        'AdvIDMoneda
        '
        Me.AdvIDMoneda.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMoneda", Me.ulDescMoneda)})
        Me.TryDataBinding(Me.AdvIDMoneda, New System.Windows.Forms.Binding("Text", Me, "IDMoneda", True))
        Me.AdvIDMoneda.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDMoneda.EntityName = "Moneda"
        Me.AdvIDMoneda.Location = New System.Drawing.Point(104, 78)
        Me.AdvIDMoneda.Name = "AdvIDMoneda"
        Me.AdvIDMoneda.PrimaryDataFields = "IDMoneda"
        Me.AdvIDMoneda.SecondaryDataFields = "IDMoneda"
        Me.AdvIDMoneda.Size = New System.Drawing.Size(120, 23)
        Me.AdvIDMoneda.TabIndex = 4
        Me.AdvIDMoneda.ViewName = "tbMaestroMoneda"
        '
        'ulDescProveedor
        '
        Me.TryDataBinding(Me.ulDescProveedor, New System.Windows.Forms.Binding("Text", Me.AdvIDProveedor, "DescProveedor", True))
        Me.ulDescProveedor.Location = New System.Drawing.Point(228, 30)
        Me.ulDescProveedor.Name = "ulDescProveedor"
        Me.ulDescProveedor.Size = New System.Drawing.Size(412, 21)
        Me.ulDescProveedor.TabIndex = 21
        Me.ulDescProveedor.UseMnemonic = False
        '
        'AdvIDProveedor
        '
        Me.AdvIDProveedor.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescProveedor", Me.ulDescProveedor)})
        Me.TryDataBinding(Me.AdvIDProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor", True))
        Me.AdvIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDProveedor.EntityName = "Proveedor"
        Me.AdvIDProveedor.Location = New System.Drawing.Point(104, 30)
        Me.AdvIDProveedor.Name = "AdvIDProveedor"
        Me.AdvIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.AdvIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvIDProveedor.Size = New System.Drawing.Size(120, 23)
        Me.AdvIDProveedor.TabIndex = 2
        Me.AdvIDProveedor.ViewName = "tbMaestroProveedor"
        '
        'cbxFechaContrato
        '
        Me.TryDataBinding(Me.cbxFechaContrato, New System.Windows.Forms.Binding("BindableValue", Me, "FechaContrato", True))
        Me.cbxFechaContrato.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaContrato.Location = New System.Drawing.Point(547, 6)
        Me.cbxFechaContrato.Name = "cbxFechaContrato"
        Me.cbxFechaContrato.Size = New System.Drawing.Size(94, 21)
        Me.cbxFechaContrato.TabIndex = 1
        '
        'txtIDContrato
        '
        Me.TryDataBinding(Me.txtIDContrato, New System.Windows.Forms.Binding("Text", Me, "IdContrato", True))
        Me.txtIDContrato.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDContrato.Location = New System.Drawing.Point(104, 6)
        Me.txtIDContrato.Name = "txtIDContrato"
        Me.txtIDContrato.Size = New System.Drawing.Size(120, 23)
        Me.txtIDContrato.TabIndex = 0
        '
        'GridContrato
        '
        Me.GridContrato.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUdCompra", "UdMedida", "IDUdCompra")})
        JanusLayoutReference1.Instance = resources.GetObject("GridContrato_DesignTimeLayout_Reference_0.Instance")
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridEXLayout1.LayoutString = resources.GetString("GridContrato_DesignTimeLayout.LayoutString")
        Me.GridContrato.DesignTimeLayout = GridEXLayout1
        Me.GridContrato.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridContrato.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridContrato.EntityName = "ContratoLinea"
        Me.GridContrato.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridContrato.FrozenColumns = 4
        Me.GridContrato.ImageList = Me.ImageList1
        Me.GridContrato.Location = New System.Drawing.Point(0, 104)
        Me.GridContrato.Name = "GridContrato"
        Me.GridContrato.PrimaryDataFields = "IdContrato"
        Me.GridContrato.SecondaryDataFields = "IdContrato"
        Me.GridContrato.Size = New System.Drawing.Size(648, 260)
        Me.GridContrato.TabIndex = 5
        Me.GridContrato.ViewName = "vFrmMntoContratoLinea"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        '
        'MntoContrato
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(656, 437)
        Me.EntityName = "ContratoCabecera"
        Me.Name = "MntoContrato"
        Me.NavigationFields = "IdContrato"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDContrato})
        Me.ViewName = "frmMntoContrato"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PicTop.ResumeLayout(False)
        Me.PicTop.PerformLayout()
        CType(Me.GridContrato, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
