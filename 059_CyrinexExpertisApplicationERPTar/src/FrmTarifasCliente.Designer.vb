<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTarifasCliente
    Inherits Cyrinex.expertis.Engine.UI.CIMntoBase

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTarifasCliente))
        Dim GridClientes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridClienteTarifa_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.Panel1 = New Cyrinex.expertis.Engine.UI.Panel()
        Me.FraCriteriosSeleccion = New Cyrinex.expertis.Engine.UI.Frame()
        Me.advPais = New Cyrinex.expertis.Engine.UI.AdvSearch()
        Me.lblPais = New Cyrinex.expertis.Engine.UI.Label()
        Me.advMercado = New Cyrinex.expertis.Engine.UI.AdvSearch()
        Me.lblMercado = New Cyrinex.expertis.Engine.UI.Label()
        Me.advZona = New Cyrinex.expertis.Engine.UI.AdvSearch()
        Me.lblZona = New Cyrinex.expertis.Engine.UI.Label()
        Me.advTarifa = New Cyrinex.expertis.Engine.UI.AdvSearch()
        Me.lblTarifa2 = New Cyrinex.expertis.Engine.UI.Label()
        Me.lblCliente = New Cyrinex.expertis.Engine.UI.Label()
        Me.advCliente = New Cyrinex.expertis.Engine.UI.AdvSearch()
        Me.Tab1 = New Cyrinex.expertis.Engine.UI.Tab()
        Me.UiTabClientes = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridClientes = New Cyrinex.expertis.Engine.UI.Grid()
        Me.UiTabClientesTarifa = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridClienteTarifa = New Cyrinex.expertis.Engine.UI.Grid()
        Me.Panel2 = New Cyrinex.expertis.Engine.UI.Panel()
        Me.AdvTarifaM = New Cyrinex.expertis.Engine.UI.AdvSearch()
        Me.lblTarifa = New Cyrinex.expertis.Engine.UI.Label()
        Me.ShowFilters = New Janus.Windows.UI.CommandBars.UICommand("ShowFilters")
        Me.ShowFilters1 = New Janus.Windows.UI.CommandBars.UICommand("ShowFilters")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.FraCriteriosSeleccion.SuspendLayout()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.UiTabClientes.SuspendLayout()
        CType(Me.GridClientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabClientesTarifa.SuspendLayout()
        CType(Me.GridClienteTarifa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ShowFilters})
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Text = ""
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Text = ""
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Text = ""
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Text = ""
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Text = ""
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Text = ""
        '
        'Toolbar
        '
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ShowFilters1})
        Me.Toolbar.Location = New System.Drawing.Point(49, 0)
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Tab1)
        Me.MainPanel.Controls.Add(Me.Panel2)
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Size = New System.Drawing.Size(536, 318)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(536, 318)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FraCriteriosSeleccion)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 236)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(536, 82)
        Me.Panel1.TabIndex = 0
        '
        'FraCriteriosSeleccion
        '
        Me.FraCriteriosSeleccion.Controls.Add(Me.advPais)
        Me.FraCriteriosSeleccion.Controls.Add(Me.lblPais)
        Me.FraCriteriosSeleccion.Controls.Add(Me.advMercado)
        Me.FraCriteriosSeleccion.Controls.Add(Me.lblMercado)
        Me.FraCriteriosSeleccion.Controls.Add(Me.advZona)
        Me.FraCriteriosSeleccion.Controls.Add(Me.lblZona)
        Me.FraCriteriosSeleccion.Controls.Add(Me.advTarifa)
        Me.FraCriteriosSeleccion.Controls.Add(Me.lblTarifa2)
        Me.FraCriteriosSeleccion.Controls.Add(Me.lblCliente)
        Me.FraCriteriosSeleccion.Controls.Add(Me.advCliente)
        Me.FraCriteriosSeleccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraCriteriosSeleccion.Location = New System.Drawing.Point(0, 0)
        Me.FraCriteriosSeleccion.Name = "FraCriteriosSeleccion"
        Me.FraCriteriosSeleccion.Size = New System.Drawing.Size(536, 82)
        Me.FraCriteriosSeleccion.TabIndex = 0
        Me.FraCriteriosSeleccion.TabStop = False
        Me.FraCriteriosSeleccion.Text = "Criterios de Selección"
        '
        'advPais
        '
        Me.advPais.DisabledBackColor = System.Drawing.Color.White
        Me.advPais.EntityName = "Pais"
        Me.advPais.Location = New System.Drawing.Point(420, 20)
        Me.advPais.Name = "advPais"
        Me.advPais.PrimaryDataFields = "IDPais"
        Me.advPais.SecondaryDataFields = "IDPais"
        Me.advPais.Size = New System.Drawing.Size(100, 23)
        Me.advPais.TabIndex = 14
        '
        'lblPais
        '
        Me.lblPais.Location = New System.Drawing.Point(385, 25)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(30, 13)
        Me.lblPais.TabIndex = 13
        Me.lblPais.Text = "Pais"
        '
        'advMercado
        '
        Me.advMercado.DisabledBackColor = System.Drawing.Color.White
        Me.advMercado.EntityName = "Mercado"
        Me.advMercado.Location = New System.Drawing.Point(257, 49)
        Me.advMercado.Name = "advMercado"
        Me.advMercado.PrimaryDataFields = "IDMercado"
        Me.advMercado.SecondaryDataFields = "IDMercado"
        Me.advMercado.Size = New System.Drawing.Size(100, 23)
        Me.advMercado.TabIndex = 12
        '
        'lblMercado
        '
        Me.lblMercado.Location = New System.Drawing.Point(196, 54)
        Me.lblMercado.Name = "lblMercado"
        Me.lblMercado.Size = New System.Drawing.Size(55, 13)
        Me.lblMercado.TabIndex = 11
        Me.lblMercado.Text = "Mercado"
        '
        'advZona
        '
        Me.advZona.DisabledBackColor = System.Drawing.Color.White
        Me.advZona.EntityName = "Zona"
        Me.advZona.Location = New System.Drawing.Point(257, 20)
        Me.advZona.Name = "advZona"
        Me.advZona.PrimaryDataFields = "IDZona"
        Me.advZona.SecondaryDataFields = "IDZona"
        Me.advZona.Size = New System.Drawing.Size(100, 23)
        Me.advZona.TabIndex = 8
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(196, 25)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 7
        Me.lblZona.Text = "Zona"
        '
        'advTarifa
        '
        Me.advTarifa.DisabledBackColor = System.Drawing.Color.White
        Me.advTarifa.EntityName = "Tarifa"
        Me.advTarifa.Location = New System.Drawing.Point(67, 49)
        Me.advTarifa.Name = "advTarifa"
        Me.advTarifa.PrimaryDataFields = "IDTarifa"
        Me.advTarifa.SecondaryDataFields = "IDTarifa"
        Me.advTarifa.Size = New System.Drawing.Size(100, 23)
        Me.advTarifa.TabIndex = 5
        '
        'lblTarifa2
        '
        Me.lblTarifa2.Location = New System.Drawing.Point(14, 54)
        Me.lblTarifa2.Name = "lblTarifa2"
        Me.lblTarifa2.Size = New System.Drawing.Size(39, 13)
        Me.lblTarifa2.TabIndex = 4
        Me.lblTarifa2.Text = "Tarifa"
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(14, 25)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 3
        Me.lblCliente.Text = "Cliente"
        '
        'advCliente
        '
        Me.advCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advCliente.EntityName = "Cliente"
        Me.advCliente.Location = New System.Drawing.Point(67, 20)
        Me.advCliente.Name = "advCliente"
        Me.advCliente.PrimaryDataFields = "IDCliente"
        Me.advCliente.SecondaryDataFields = "IDCliente"
        Me.advCliente.Size = New System.Drawing.Size(100, 23)
        Me.advCliente.TabIndex = 2
        '
        'Tab1
        '
        Me.Tab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 48)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Size = New System.Drawing.Size(536, 188)
        Me.Tab1.TabIndex = 1
        Me.Tab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabClientes, Me.UiTabClientesTarifa})
        Me.Tab1.UseThemes = True
        '
        'UiTabClientes
        '
        Me.UiTabClientes.Controls.Add(Me.GridClientes)
        Me.UiTabClientes.Key = "Principal"
        Me.UiTabClientes.Location = New System.Drawing.Point(1, 21)
        Me.UiTabClientes.Name = "UiTabClientes"
        Me.UiTabClientes.Size = New System.Drawing.Size(534, 166)
        Me.UiTabClientes.TabStop = True
        Me.UiTabClientes.Text = "Clientes"
        '
        'GridClientes
        '
        Me.GridClientes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridClientes.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridClientes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridClientes.ColumnAutoResize = True
        GridClientes_DesignTimeLayout.LayoutString = resources.GetString("GridClientes_DesignTimeLayout.LayoutString")
        Me.GridClientes.DesignTimeLayout = GridClientes_DesignTimeLayout
        Me.GridClientes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridClientes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridClientes.EntityName = "ClienteTarifa"
        Me.GridClientes.KeyField = "IDCliente"
        Me.GridClientes.Location = New System.Drawing.Point(0, 0)
        Me.GridClientes.Name = "GridClientes"
        Me.GridClientes.PrimaryDataFields = ""
        Me.GridClientes.SecondaryDataFields = ""
        Me.GridClientes.Size = New System.Drawing.Size(534, 166)
        Me.GridClientes.TabIndex = 0
        Me.GridClientes.UseCheck = True
        Me.GridClientes.ViewName = "vFrmAñadirTarifaCliente"
        '
        'UiTabClientesTarifa
        '
        Me.UiTabClientesTarifa.Controls.Add(Me.GridClienteTarifa)
        Me.UiTabClientesTarifa.Key = "Secundario"
        Me.UiTabClientesTarifa.Location = New System.Drawing.Point(1, 21)
        Me.UiTabClientesTarifa.Name = "UiTabClientesTarifa"
        Me.UiTabClientesTarifa.Size = New System.Drawing.Size(534, 166)
        Me.UiTabClientesTarifa.TabStop = True
        Me.UiTabClientesTarifa.Text = "Cliente Tarifa"
        '
        'GridClienteTarifa
        '
        Me.GridClienteTarifa.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridClienteTarifa.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridClienteTarifa.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridClienteTarifa.ColumnAutoResize = True
        GridClienteTarifa_DesignTimeLayout.LayoutString = resources.GetString("GridClienteTarifa_DesignTimeLayout.LayoutString")
        Me.GridClienteTarifa.DesignTimeLayout = GridClienteTarifa_DesignTimeLayout
        Me.GridClienteTarifa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridClienteTarifa.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridClienteTarifa.EntityName = "ClienteTarifa"
        Me.GridClienteTarifa.KeyField = "ID"
        Me.GridClienteTarifa.Location = New System.Drawing.Point(0, 0)
        Me.GridClienteTarifa.Name = "GridClienteTarifa"
        Me.GridClienteTarifa.PrimaryDataFields = ""
        Me.GridClienteTarifa.SecondaryDataFields = ""
        Me.GridClienteTarifa.Size = New System.Drawing.Size(534, 166)
        Me.GridClienteTarifa.TabIndex = 0
        Me.GridClienteTarifa.UseCheck = True
        Me.GridClienteTarifa.ViewName = "vFrmModificarClienteTarifa"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.AdvTarifaM)
        Me.Panel2.Controls.Add(Me.lblTarifa)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(536, 48)
        Me.Panel2.TabIndex = 2
        '
        'AdvTarifaM
        '
        Me.AdvTarifaM.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTarifaM.EntityName = "Tarifa"
        Me.AdvTarifaM.Location = New System.Drawing.Point(67, 12)
        Me.AdvTarifaM.Name = "AdvTarifaM"
        Me.AdvTarifaM.PrimaryDataFields = "IDTarifa"
        Me.AdvTarifaM.SecondaryDataFields = "IDTarifa"
        Me.AdvTarifaM.Size = New System.Drawing.Size(100, 23)
        Me.AdvTarifaM.TabIndex = 5
        '
        'lblTarifa
        '
        Me.lblTarifa.Location = New System.Drawing.Point(18, 17)
        Me.lblTarifa.Name = "lblTarifa"
        Me.lblTarifa.Size = New System.Drawing.Size(43, 13)
        Me.lblTarifa.TabIndex = 1
        Me.lblTarifa.Text = "Tarifa "
        '
        'ShowFilters
        '
        Me.ShowFilters.Key = "ShowFilters"
        Me.ShowFilters.Name = "ShowFilters"
        Me.ShowFilters.Text = "Ver Filtros"
        '
        'ShowFilters1
        '
        Me.ShowFilters1.Icon = CType(resources.GetObject("ShowFilters1.Icon"), System.Drawing.Icon)
        Me.ShowFilters1.Key = "ShowFilters"
        Me.ShowFilters1.Name = "ShowFilters1"
        '
        'FrmTarifasCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 406)
        Me.EntityName = "ClienteTarifa"
        Me.Name = "FrmTarifasCliente"
        Me.Text = "FrmTarifasCliente"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.FraCriteriosSeleccion.ResumeLayout(False)
        Me.FraCriteriosSeleccion.PerformLayout()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.UiTabClientes.ResumeLayout(False)
        CType(Me.GridClientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabClientesTarifa.ResumeLayout(False)
        CType(Me.GridClienteTarifa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Cyrinex.expertis.Engine.UI.Panel
    Friend WithEvents FraCriteriosSeleccion As Cyrinex.expertis.Engine.UI.Frame
    Friend WithEvents advCliente As Cyrinex.expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCliente As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents lblTarifa2 As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents lblZona As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents advZona As Cyrinex.expertis.Engine.UI.AdvSearch
    Friend WithEvents lblMercado As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents advMercado As Cyrinex.expertis.Engine.UI.AdvSearch
    Friend WithEvents lblPais As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents Tab1 As Cyrinex.expertis.Engine.UI.Tab
    Friend WithEvents UiTabClientes As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabClientesTarifa As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents advPais As Cyrinex.expertis.Engine.UI.AdvSearch
    Friend WithEvents Panel2 As Cyrinex.expertis.Engine.UI.Panel
    Friend WithEvents lblTarifa As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents AdvTarifaM As Cyrinex.expertis.Engine.UI.AdvSearch
    Friend WithEvents GridClientes As Cyrinex.expertis.engine.UI.Grid
    Friend WithEvents GridClienteTarifa As Cyrinex.expertis.Engine.UI.Grid
    Friend WithEvents advTarifa As Cyrinex.expertis.Engine.UI.AdvSearch
    Friend WithEvents ShowFilters As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ShowFilters1 As Janus.Windows.UI.CommandBars.UICommand
End Class
