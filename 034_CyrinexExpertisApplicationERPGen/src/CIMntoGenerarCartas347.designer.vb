<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIMntoGenerarCartas347
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridClientes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridProveedores_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIMntoGenerarCartas347))
        Dim cboAnioDeclaracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FraCriteriosSeleccion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.Tab1 = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiTabClientes = New Janus.Windows.UI.Tab.UITabPage
        Me.GridClientes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabProveedores = New Janus.Windows.UI.Tab.UITabPage
        Me.GridProveedores = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ShowFilter = New Janus.Windows.UI.CommandBars.UICommand("ShowFilter")
        Me.ShowFilter1 = New Janus.Windows.UI.CommandBars.UICommand("ShowFilter")
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraTop = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvIDTipoFichero = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cboAnioDeclaracion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoFichero = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAnioDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FraCriteriosSeleccion.SuspendLayout()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.UiTabClientes.SuspendLayout()
        CType(Me.GridClientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabProveedores.SuspendLayout()
        CType(Me.GridProveedores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        Me.pnlTop.suspendlayout()
        Me.FraTop.SuspendLayout()
        CType(Me.cboAnioDeclaracion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ShowFilter})
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Toolbar
        '
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ShowFilter1})
        Me.Toolbar.Size = New System.Drawing.Size(363, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Tab1)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Size = New System.Drawing.Size(795, 452)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(795, 452)
        '
        'FraCriteriosSeleccion
        '
        Me.FraCriteriosSeleccion.Controls.Add(Me.lblCliente)
        Me.FraCriteriosSeleccion.Controls.Add(Me.advCliente)
        Me.FraCriteriosSeleccion.Controls.Add(Me.AdvProveedor)
        Me.FraCriteriosSeleccion.Controls.Add(Me.lblProveedor)
        Me.FraCriteriosSeleccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraCriteriosSeleccion.Location = New System.Drawing.Point(0, 0)
        Me.FraCriteriosSeleccion.Name = "FraCriteriosSeleccion"
        Me.FraCriteriosSeleccion.Size = New System.Drawing.Size(795, 61)
        Me.FraCriteriosSeleccion.TabIndex = 0
        Me.FraCriteriosSeleccion.TabStop = False
        Me.FraCriteriosSeleccion.Text = "Criterios de Selección "
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(11, 30)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(27, 13)
        Me.lblCliente.TabIndex = 5
        Me.lblCliente.Text = "CIF"
        '
        'advCliente
        '
        Me.advCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advCliente.EntityName = "Cliente"
        Me.advCliente.Location = New System.Drawing.Point(75, 25)
        Me.advCliente.Name = "advCliente"
        Me.advCliente.PrimaryDataFields = " "
        Me.advCliente.SecondaryDataFields = "CIFCliente"
        Me.advCliente.Size = New System.Drawing.Size(100, 23)
        Me.advCliente.TabIndex = 4
        '
        'AdvProveedor
        '
        Me.AdvProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(75, 25)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.PrimaryDataFields = " "
        Me.AdvProveedor.SecondaryDataFields = "CIFProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(100, 23)
        Me.AdvProveedor.TabIndex = 7
        Me.AdvProveedor.Visible = False
        '
        'lblProveedor
        '
        Me.lblProveedor.Location = New System.Drawing.Point(12, 30)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(27, 13)
        Me.lblProveedor.TabIndex = 6
        Me.lblProveedor.Text = "CIF"
        Me.lblProveedor.Visible = False
        '
        'Tab1
        '
        Me.Tab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 53)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Size = New System.Drawing.Size(795, 338)
        Me.Tab1.TabIndex = 1
        Me.Tab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabClientes, Me.UiTabProveedores})
        Me.Tab1.UseThemes = True
        '
        'UiTabClientes
        '
        Me.UiTabClientes.Controls.Add(Me.GridClientes)
        Me.UiTabClientes.Key = "Principal"
        Me.UiTabClientes.Location = New System.Drawing.Point(1, 21)
        Me.UiTabClientes.Name = "UiTabClientes"
        Me.UiTabClientes.Size = New System.Drawing.Size(793, 316)
        Me.UiTabClientes.TabStop = True
        Me.UiTabClientes.Text = "Clientes"
        '
        'GridClientes
        '
        Me.GridClientes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridClientes_DesignTimeLayout.LayoutString = resources.GetString("GridClientes_DesignTimeLayout.LayoutString")
        Me.GridClientes.DesignTimeLayout = GridClientes_DesignTimeLayout
        Me.GridClientes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridClientes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridClientes.EntityName = ""
        Me.GridClientes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridClientes.KeyField = "Identificador"
        Me.GridClientes.Location = New System.Drawing.Point(0, 0)
        Me.GridClientes.Name = "GridClientes"
        Me.GridClientes.PrimaryDataFields = ""
        Me.GridClientes.RequeryManually = True
        Me.GridClientes.SecondaryDataFields = Nothing
        Me.GridClientes.Size = New System.Drawing.Size(793, 316)
        Me.GridClientes.TabIndex = 0
        Me.GridClientes.UseCheck = True
        Me.GridClientes.ViewName = Nothing
        '
        'UiTabProveedores
        '
        Me.UiTabProveedores.Controls.Add(Me.GridProveedores)
        Me.UiTabProveedores.Key = "Secundario"
        Me.UiTabProveedores.Location = New System.Drawing.Point(1, 21)
        Me.UiTabProveedores.Name = "UiTabProveedores"
        Me.UiTabProveedores.Size = New System.Drawing.Size(793, 316)
        Me.UiTabProveedores.TabStop = True
        Me.UiTabProveedores.Text = "Proveedores"
        '
        'GridProveedores
        '
        Me.GridProveedores.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridProveedores_DesignTimeLayout.LayoutString = resources.GetString("GridProveedores_DesignTimeLayout.LayoutString")
        Me.GridProveedores.DesignTimeLayout = GridProveedores_DesignTimeLayout
        Me.GridProveedores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridProveedores.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridProveedores.EntityName = ""
        Me.GridProveedores.KeyField = "Identificador"
        Me.GridProveedores.Location = New System.Drawing.Point(0, 0)
        Me.GridProveedores.Name = "GridProveedores"
        Me.GridProveedores.PrimaryDataFields = ""
        Me.GridProveedores.RequeryManually = True
        Me.GridProveedores.SecondaryDataFields = Nothing
        Me.GridProveedores.Size = New System.Drawing.Size(793, 316)
        Me.GridProveedores.TabIndex = 0
        Me.GridProveedores.UseCheck = True
        Me.GridProveedores.ViewName = Nothing
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FraCriteriosSeleccion)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 391)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(795, 61)
        Me.Panel1.TabIndex = 2
        '
        'ShowFilter
        '
        Me.ShowFilter.Image = CType(resources.GetObject("ShowFilter.Image"), System.Drawing.Image)
        Me.ShowFilter.Key = "ShowFilter"
        Me.ShowFilter.Name = "ShowFilter"
        Me.ShowFilter.Text = "Ver Filtros"
        '
        'ShowFilter1
        '
        Me.ShowFilter1.Key = "ShowFilter"
        Me.ShowFilter1.Name = "ShowFilter1"
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.FraTop)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(795, 53)
        Me.pnlTop.TabIndex = 3
        '
        'FraTop
        '
        Me.FraTop.Controls.Add(Me.AdvIDTipoFichero)
        Me.FraTop.Controls.Add(Me.cboAnioDeclaracion)
        Me.FraTop.Controls.Add(Me.lblTipoFichero)
        Me.FraTop.Controls.Add(Me.lblAnioDeclaracion)
        Me.FraTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraTop.Location = New System.Drawing.Point(0, 0)
        Me.FraTop.Name = "FraTop"
        Me.FraTop.Size = New System.Drawing.Size(795, 53)
        Me.FraTop.TabIndex = 9
        Me.FraTop.TabStop = False
        '
        'AdvIDTipoFichero
        '
        Me.AdvIDTipoFichero.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoFichero.EntityName = "FicherosModelo"
        Me.AdvIDTipoFichero.Location = New System.Drawing.Point(89, 20)
        Me.AdvIDTipoFichero.Name = "AdvIDTipoFichero"
        Me.AdvIDTipoFichero.SecondaryDataFields = "IDModelo"
        Me.AdvIDTipoFichero.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDTipoFichero.TabIndex = 5
        '
        'cboAnioDeclaracion
        '
        cboAnioDeclaracion_DesignTimeLayout.LayoutString = resources.GetString("cboAnioDeclaracion_DesignTimeLayout.LayoutString")
        Me.cboAnioDeclaracion.DesignTimeLayout = cboAnioDeclaracion_DesignTimeLayout
        Me.cboAnioDeclaracion.DisabledBackColor = System.Drawing.Color.White
        Me.cboAnioDeclaracion.Location = New System.Drawing.Point(347, 20)
        Me.cboAnioDeclaracion.Name = "cboAnioDeclaracion"
        Me.cboAnioDeclaracion.SelectedIndex = -1
        Me.cboAnioDeclaracion.SelectedItem = Nothing
        Me.cboAnioDeclaracion.Size = New System.Drawing.Size(100, 21)
        Me.cboAnioDeclaracion.TabIndex = 8
        '
        'lblTipoFichero
        '
        Me.lblTipoFichero.Location = New System.Drawing.Point(10, 25)
        Me.lblTipoFichero.Name = "lblTipoFichero"
        Me.lblTipoFichero.Size = New System.Drawing.Size(76, 13)
        Me.lblTipoFichero.TabIndex = 6
        Me.lblTipoFichero.Text = "Tipo Fichero"
        '
        'lblAnioDeclaracion
        '
        Me.lblAnioDeclaracion.Location = New System.Drawing.Point(243, 24)
        Me.lblAnioDeclaracion.Name = "lblAnioDeclaracion"
        Me.lblAnioDeclaracion.Size = New System.Drawing.Size(100, 13)
        Me.lblAnioDeclaracion.TabIndex = 7
        Me.lblAnioDeclaracion.Text = "Año Declaración"
        '
        'CIMntoGenerarCartas347
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(803, 540)
        Me.Name = "CIMntoGenerarCartas347"
        Me.Text = "CIMntoGenerarCartas347"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FraCriteriosSeleccion.ResumeLayout(False)
        Me.FraCriteriosSeleccion.PerformLayout()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.UiTabClientes.ResumeLayout(False)
        CType(Me.GridClientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabProveedores.ResumeLayout(False)
        CType(Me.GridProveedores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.FraTop.ResumeLayout(False)
        Me.FraTop.PerformLayout()
        CType(Me.cboAnioDeclaracion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Tab1 As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UiTabClientes As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FraCriteriosSeleccion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents UiTabProveedores As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ShowFilter As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GridClientes As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridProveedores As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ShowFilter1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTipoFichero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDTipoFichero As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cboAnioDeclaracion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAnioDeclaracion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraTop As Cyrinex.Expertis.Engine.UI.Frame
End Class
