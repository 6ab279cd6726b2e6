Partial Class EvolucionDisponibilidad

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

    Friend WithEvents Panel1 As Engine.UI.Panel
    Friend WithEvents Label1 As Engine.UI.Label
    Friend WithEvents lblArticulo As Engine.UI.Label
    Friend WithEvents ulDescArticulo As Engine.UI.UnderLineLabel
    Friend WithEvents grxDatos As Engine.UI.Grid
    Friend WithEvents lblStockFisico As Engine.UI.Label
    Friend WithEvents Label3 As Engine.UI.Label
    Friend WithEvents ullinfo As Engine.UI.UnderLineLabel
    Friend WithEvents ulAlmacen As Engine.UI.UnderLineLabel
    Friend WithEvents cboAlmacen As Engine.UI.ComboBox
    Friend WithEvents Label2 As Engine.UI.Label
    Friend WithEvents clbFecha As Engine.UI.CalendarBox
    Friend WithEvents Label4 As Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim cboAlmacen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grxDatos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EvolucionDisponibilidad))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.clbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.ulAlmacen = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.cboAlmacen = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ullinfo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblStockFisico = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.grxDatos = New Cyrinex.Expertis.Engine.UI.Grid()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.Panel1.suspendlayout()
        CType(Me.cboAlmacen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grxDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(298, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.grxDatos)
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Size = New System.Drawing.Size(872, 342)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(872, 342)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.clbFecha)
        Me.Panel1.Controls.Add(Me.ulAlmacen)
        Me.Panel1.Controls.Add(Me.cboAlmacen)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ullinfo)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblStockFisico)
        Me.Panel1.Controls.Add(Me.ulDescArticulo)
        Me.Panel1.Controls.Add(Me.lblArticulo)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(872, 128)
        Me.Panel1.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Fecha:"
        '
        'clbFecha
        '
        Me.clbFecha.DisabledBackColor = System.Drawing.Color.White
        Me.clbFecha.Location = New System.Drawing.Point(96, 96)
        Me.clbFecha.Name = "clbFecha"
        Me.clbFecha.Size = New System.Drawing.Size(96, 21)
        Me.clbFecha.TabIndex = 11
        '
        'ulAlmacen
        '
        Me.ulAlmacen.Location = New System.Drawing.Point(200, 40)
        Me.ulAlmacen.Name = "ulAlmacen"
        Me.ulAlmacen.Size = New System.Drawing.Size(664, 23)
        Me.ulAlmacen.TabIndex = 10
        '
        'cboAlmacen
        '
        cboAlmacen_DesignTimeLayout.LayoutString = resources.GetString("cboAlmacen_DesignTimeLayout.LayoutString")
        Me.cboAlmacen.DesignTimeLayout = cboAlmacen_DesignTimeLayout
        Me.cboAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.cboAlmacen.DisplayMember = "IDAlmacen"
        Me.cboAlmacen.Location = New System.Drawing.Point(96, 40)
        Me.cboAlmacen.Name = "cboAlmacen"
        Me.cboAlmacen.SelectedIndex = -1
        Me.cboAlmacen.SelectedItem = Nothing
        Me.cboAlmacen.Size = New System.Drawing.Size(96, 21)
        Me.cboAlmacen.TabIndex = 9
        Me.cboAlmacen.ValueMember = "IDAlmacen"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Almacén:"
        '
        'ullinfo
        '
        Me.ullinfo.Location = New System.Drawing.Point(200, 88)
        Me.ullinfo.Name = "ullinfo"
        Me.ullinfo.Size = New System.Drawing.Size(664, 32)
        Me.ullinfo.TabIndex = 7
        Me.ullinfo.Text = "<informacion sobre la entidad que que se utiliza como base para el cálculo: pedid" & _
            "os de venta, pedidos de compra, obras>"
        Me.ullinfo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Stock físico:"
        '
        'lblStockFisico
        '
        Me.lblStockFisico.Location = New System.Drawing.Point(96, 72)
        Me.lblStockFisico.Name = "lblStockFisico"
        Me.lblStockFisico.Size = New System.Drawing.Size(88, 13)
        Me.lblStockFisico.TabIndex = 4
        Me.lblStockFisico.Text = "<StockFisico>"
        '
        'ulDescArticulo
        '
        Me.ulDescArticulo.Location = New System.Drawing.Point(200, 8)
        Me.ulDescArticulo.Name = "ulDescArticulo"
        Me.ulDescArticulo.Size = New System.Drawing.Size(664, 23)
        Me.ulDescArticulo.TabIndex = 3
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(96, 8)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(82, 13)
        Me.lblArticulo.TabIndex = 2
        Me.lblArticulo.Text = "<IDArticulo>"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Artículo:"
        '
        'grxDatos
        '
        Me.grxDatos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grxDatos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grxDatos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grxDatos.CellSelectionMode = Janus.Windows.GridEX.CellSelectionMode.SingleCell
        grxDatos_DesignTimeLayout.LayoutString = resources.GetString("grxDatos_DesignTimeLayout.LayoutString")
        Me.grxDatos.DesignTimeLayout = grxDatos_DesignTimeLayout
        Me.grxDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxDatos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grxDatos.EntityName = Nothing
        Me.grxDatos.Location = New System.Drawing.Point(0, 128)
        Me.grxDatos.Name = "grxDatos"
        Me.grxDatos.PrimaryDataFields = Nothing
        Me.grxDatos.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grxDatos.SecondaryDataFields = Nothing
        Me.grxDatos.Size = New System.Drawing.Size(872, 214)
        Me.grxDatos.TabIndex = 2
        Me.grxDatos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxDatos.ViewName = Nothing
        '
        'EvolucionDisponibilidad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(880, 430)
        Me.Name = "EvolucionDisponibilidad"
        Me.Text = "Evolución de la disponibilidad"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cboAlmacen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grxDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
