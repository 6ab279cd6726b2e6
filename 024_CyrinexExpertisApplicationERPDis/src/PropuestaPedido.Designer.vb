Partial Class PropuestaPedido
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Grid1 As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents cmdOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents icons As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescContador As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents cboContador As Cyrinex.Expertis.Engine.UI.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cboContador_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PropuestaPedido))
        Dim Grid1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulDescContador = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cboContador = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.Grid1 = New Cyrinex.Expertis.Engine.UI.Grid
        Me.icons = New System.Windows.Forms.ImageList(Me.components)
        Me.Frame1.SuspendLayout()
        CType(Me.cboContador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.ulDescContador)
        Me.Frame1.Controls.Add(Me.cboContador)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(968, 48)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'ulDescContador
        '
        Me.ulDescContador.Location = New System.Drawing.Point(184, 16)
        Me.ulDescContador.Name = "ulDescContador"
        Me.ulDescContador.Size = New System.Drawing.Size(328, 21)
        Me.ulDescContador.TabIndex = 10
        '
        'cboContador
        '
        cboContador_DesignTimeLayout.LayoutString = resources.GetString("cboContador_DesignTimeLayout.LayoutString")
        Me.cboContador.DesignTimeLayout = cboContador_DesignTimeLayout
        Me.cboContador.DisabledBackColor = System.Drawing.Color.White
        Me.cboContador.EntityName = "Contador"
        Me.cboContador.Location = New System.Drawing.Point(80, 16)
        Me.cboContador.Name = "cboContador"
        Me.cboContador.PrimaryDataFields = "IDContador"
        Me.cboContador.SecondaryDataFields = "IDContador"
        Me.cboContador.SelectedIndex = -1
        Me.cboContador.SelectedItem = Nothing
        Me.cboContador.Size = New System.Drawing.Size(100, 21)
        Me.cboContador.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Contador"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.cmdOk)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 382)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(968, 48)
        Me.Panel1.TabIndex = 1
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(496, 8)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(112, 32)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancelar"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(360, 8)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(112, 32)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "Aceptar"
        '
        'Grid1
        '
        Me.Grid1.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("BaseDatos", "BaseDatos")}))})
        Me.Grid1.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid1.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid1_DesignTimeLayout.LayoutString = resources.GetString("Grid1_DesignTimeLayout.LayoutString")
        Me.Grid1.DesignTimeLayout = Grid1_DesignTimeLayout
        Me.Grid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid1.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid1.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid1.EntityName = "PedidoCompraLinea"
        Me.Grid1.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid1.ImageList = Me.icons
        Me.Grid1.Location = New System.Drawing.Point(0, 48)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.PrimaryDataFields = Nothing
        Me.Grid1.SecondaryDataFields = Nothing
        Me.Grid1.Size = New System.Drawing.Size(968, 334)
        Me.Grid1.TabIndex = 2
        Me.Grid1.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid1.ViewName = Nothing
        '
        'icons
        '
        Me.icons.ImageStream = CType(resources.GetObject("icons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.icons.TransparentColor = System.Drawing.Color.Transparent
        Me.icons.Images.SetKeyName(0, "")
        Me.icons.Images.SetKeyName(1, "")
        '
        'PropuestaPedido
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(968, 430)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Frame1)
        Me.Name = "PropuestaPedido"
        Me.Text = "Propuesta de Pedidos de Compra"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.cboContador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
