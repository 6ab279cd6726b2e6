Partial Class CIHistPedProgEDI
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblPedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDPedido As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPedidoCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPedidoCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFechaEDI As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaEDI1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents frmFechaEDI As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents clbFechaEDID As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents clbFechaEDIH As Cyrinex.Expertis.Engine.UI.CalendarBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIHistPedProgEDI))
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDPedido = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPedidoCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPedidoCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFechaEDI = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaEDID = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaEDI1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaEDIH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.frmFechaEDI = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.frmFechaEDI.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.frmFechaEDI)
        Me.FilterPanel.Controls.Add(Me.txtPedidoCliente)
        Me.FilterPanel.Controls.Add(Me.txtIDPedido)
        Me.FilterPanel.Controls.Add(Me.advIDArticulo)
        Me.FilterPanel.Controls.Add(Me.advIDCliente)
        Me.FilterPanel.Controls.Add(Me.lblCliente)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Controls.Add(Me.lblPedido)
        Me.FilterPanel.Controls.Add(Me.lblPedidoCliente)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 325)
        Me.FilterPanel.Size = New System.Drawing.Size(736, 96)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(736, 325)
        '
        'Grid
        '
        JanusLayoutReference1.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "EDIHistoricoCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDPedidoEDI"
        Me.Grid.Size = New System.Drawing.Size(736, 325)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCTLCIConsultaHistoricoCabecera"
        '
        'Toolbar
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(736, 421)
        '
        'UiCommandManager1
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(736, 421)
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(32, 35)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 0
        Me.lblCliente.Text = "Cliente"
        '
        'advIDCliente
        '
        Me.TryDataBinding(Me.advIDCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "ArticuloCliente"
        Me.advIDCliente.Location = New System.Drawing.Point(88, 30)
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.PrimaryDataFields = "IDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(121, 23)
        Me.advIDCliente.TabIndex = 1
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(32, 61)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 3
        Me.lblArticulo.Text = "Articulo"
        '
        'advIDArticulo
        '
        Me.TryDataBinding(Me.advIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.EntityName = "ArticuloCliente"
        Me.advIDArticulo.Location = New System.Drawing.Point(88, 56)
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(121, 23)
        Me.advIDArticulo.TabIndex = 4
        '
        'lblPedido
        '
        Me.lblPedido.Location = New System.Drawing.Point(256, 61)
        Me.lblPedido.Name = "lblPedido"
        Me.lblPedido.Size = New System.Drawing.Size(63, 13)
        Me.lblPedido.TabIndex = 5
        Me.lblPedido.Text = "Nº Pedido"
        '
        'txtIDPedido
        '
        Me.TryDataBinding(Me.txtIDPedido, New System.Windows.Forms.Binding("Text", Me, "IDPedido", True))
        Me.txtIDPedido.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDPedido.Location = New System.Drawing.Point(328, 57)
        Me.txtIDPedido.Name = "txtIDPedido"
        Me.txtIDPedido.Size = New System.Drawing.Size(121, 21)
        Me.txtIDPedido.TabIndex = 6
        '
        'lblPedidoCliente
        '
        Me.lblPedidoCliente.Location = New System.Drawing.Point(256, 35)
        Me.lblPedidoCliente.Name = "lblPedidoCliente"
        Me.lblPedidoCliente.Size = New System.Drawing.Size(64, 13)
        Me.lblPedidoCliente.TabIndex = 7
        Me.lblPedidoCliente.Text = "Su Pedido"
        '
        'txtPedidoCliente
        '
        Me.TryDataBinding(Me.txtPedidoCliente, New System.Windows.Forms.Binding("Text", Me, "PedidoCliente", True))
        Me.txtPedidoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.txtPedidoCliente.Location = New System.Drawing.Point(328, 31)
        Me.txtPedidoCliente.Name = "txtPedidoCliente"
        Me.txtPedidoCliente.Size = New System.Drawing.Size(121, 21)
        Me.txtPedidoCliente.TabIndex = 8
        '
        'lblFechaEDI
        '
        Me.lblFechaEDI.Location = New System.Drawing.Point(16, 24)
        Me.lblFechaEDI.Name = "lblFechaEDI"
        Me.lblFechaEDI.Size = New System.Drawing.Size(43, 13)
        Me.lblFechaEDI.TabIndex = 9
        Me.lblFechaEDI.Text = "Desde"
        '
        'clbFechaEDID
        '
        Me.TryDataBinding(Me.clbFechaEDID, New System.Windows.Forms.Binding("BindableValue", Me, "FechaEDI", True))
        Me.clbFechaEDID.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaEDID.Location = New System.Drawing.Point(80, 24)
        Me.clbFechaEDID.Name = "clbFechaEDID"
        Me.clbFechaEDID.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaEDID.TabIndex = 10
        '
        'lblFechaEDI1
        '
        Me.lblFechaEDI1.Location = New System.Drawing.Point(16, 48)
        Me.lblFechaEDI1.Name = "lblFechaEDI1"
        Me.lblFechaEDI1.Size = New System.Drawing.Size(39, 13)
        Me.lblFechaEDI1.TabIndex = 11
        Me.lblFechaEDI1.Text = "Hasta"
        '
        'clbFechaEDIH
        '
        Me.TryDataBinding(Me.clbFechaEDIH, New System.Windows.Forms.Binding("BindableValue", Me, "FechaEDI", True))
        Me.clbFechaEDIH.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaEDIH.Location = New System.Drawing.Point(80, 48)
        Me.clbFechaEDIH.Name = "clbFechaEDIH"
        Me.clbFechaEDIH.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaEDIH.TabIndex = 12
        '
        'frmFechaEDI
        '
        Me.frmFechaEDI.Controls.Add(Me.lblFechaEDI)
        Me.frmFechaEDI.Controls.Add(Me.lblFechaEDI1)
        Me.frmFechaEDI.Controls.Add(Me.clbFechaEDID)
        Me.frmFechaEDI.Controls.Add(Me.clbFechaEDIH)
        Me.frmFechaEDI.Location = New System.Drawing.Point(480, 8)
        Me.frmFechaEDI.Name = "frmFechaEDI"
        Me.frmFechaEDI.Size = New System.Drawing.Size(224, 80)
        Me.frmFechaEDI.TabIndex = 13
        Me.frmFechaEDI.TabStop = False
        Me.frmFechaEDI.Text = "Fecha EDI"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "data_view.ico")
        '
        'CIHistPedProgEDI
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(744, 509)
        Me.EntityName = "EDIHistoricoCabecera"
        Me.KeyField = "IDPedidoEDI"
        Me.Name = "CIHistPedProgEDI"
        Me.ViewName = "vCTLCIConsultaHistoricoCabecera"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.frmFechaEDI.ResumeLayout(False)
        Me.frmFechaEDI.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
