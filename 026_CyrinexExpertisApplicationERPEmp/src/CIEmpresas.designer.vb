Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CIEmpresas
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents txtDescEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbliVentasMayor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDCategoria As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lbEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblActividad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescActividad As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblCNAE As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDCNAE As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents nbxNumEtiquetas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblNumEtiquetas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmbIDFacturacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents GridCategoria As Cyrinex.Expertis.Engine.UI.Grid

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridCategoria_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridCategoria_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cmbIDFacturacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIEmpresas))
        Me.lbliVentasMayor = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lbEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescActividad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCNAE = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDCNAE = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.nbxNumEtiquetas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblNumEtiquetas = New Cyrinex.Expertis.Engine.UI.Label
        Me.GridCategoria = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmbIDFacturacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.GridCategoria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDFacturacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cmbIDFacturacion)
        Me.FilterPanel.Controls.Add(Me.nbxNumEtiquetas)
        Me.FilterPanel.Controls.Add(Me.lblNumEtiquetas)
        Me.FilterPanel.Controls.Add(Me.lblCNAE)
        Me.FilterPanel.Controls.Add(Me.AdvIDCNAE)
        Me.FilterPanel.Controls.Add(Me.txtDescActividad)
        Me.FilterPanel.Controls.Add(Me.txtProvincia)
        Me.FilterPanel.Controls.Add(Me.txtPoblacion)
        Me.FilterPanel.Controls.Add(Me.lblDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.txtDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.lbliVentasMayor)
        Me.FilterPanel.Controls.Add(Me.lblCategoria)
        Me.FilterPanel.Controls.Add(Me.lblProvincia)
        Me.FilterPanel.Controls.Add(Me.lblPoblacion)
        Me.FilterPanel.Controls.Add(Me.lbEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblActividad)
        Me.FilterPanel.Controls.Add(Me.AdvIDCategoria)
        Me.FilterPanel.Controls.Add(Me.AdvIDEmpresa)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 197)
        Me.FilterPanel.Size = New System.Drawing.Size(656, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.GridCategoria)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(656, 197)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.GridCategoria, 0)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("NEtiquetas", "Nº Etiquetas", Cyrinex.Expertis.Engine.UI.CheckFieldType.MixedNotSaveReserve, "")})
        Grid_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "Empresa"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDEmpresa"
        Me.Grid.Size = New System.Drawing.Size(656, 197)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "CICtlEmpresas"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(656, 317)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(656, 317)
        '
        'lbliVentasMayor
        '
        Me.lbliVentasMayor.Location = New System.Drawing.Point(216, 67)
        Me.lbliVentasMayor.Name = "lbliVentasMayor"
        Me.lbliVentasMayor.Size = New System.Drawing.Size(94, 13)
        Me.lbliVentasMayor.TabIndex = 6
        Me.lbliVentasMayor.Text = "Ventas anuales"
        '
        'AdvIDCategoria
        '
        Me.AdvIDCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCategoria.EntityName = "CategoriaEmpresa"
        Me.AdvIDCategoria.Location = New System.Drawing.Point(80, 67)
        Me.AdvIDCategoria.Name = "AdvIDCategoria"
        Me.AdvIDCategoria.SecondaryDataFields = "IDCategoriaEmpresa"
        Me.AdvIDCategoria.Size = New System.Drawing.Size(123, 23)
        Me.AdvIDCategoria.TabIndex = 2
        Me.AdvIDCategoria.ViewName = "tbMaestroCategoriaEmpresa"
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(8, 67)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 8
        Me.lblCategoria.Text = "Categoría"
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(456, 91)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 10
        Me.lblProvincia.Text = "Provincia"
        '
        'lblPoblacion
        '
        Me.lblPoblacion.Location = New System.Drawing.Point(456, 67)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.lblPoblacion.TabIndex = 11
        Me.lblPoblacion.Text = "Población"
        '
        'AdvIDEmpresa
        '
        Me.AdvIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEmpresa.EntityName = "Empresa"
        Me.AdvIDEmpresa.Location = New System.Drawing.Point(80, 43)
        Me.AdvIDEmpresa.Name = "AdvIDEmpresa"
        Me.AdvIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.AdvIDEmpresa.Size = New System.Drawing.Size(123, 23)
        Me.AdvIDEmpresa.TabIndex = 0
        Me.AdvIDEmpresa.ViewName = "tbMaestroEmpresa"
        '
        'lbEmpresa
        '
        Me.lbEmpresa.Location = New System.Drawing.Point(8, 43)
        Me.lbEmpresa.Name = "lbEmpresa"
        Me.lbEmpresa.Size = New System.Drawing.Size(48, 13)
        Me.lbEmpresa.TabIndex = 14
        Me.lbEmpresa.Text = "Cuenta"
        '
        'lblActividad
        '
        Me.lblActividad.Location = New System.Drawing.Point(8, 91)
        Me.lblActividad.Name = "lblActividad"
        Me.lblActividad.Size = New System.Drawing.Size(59, 13)
        Me.lblActividad.TabIndex = 16
        Me.lblActividad.Text = "Actividad"
        '
        'txtDescEmpresa
        '
        Me.txtDescEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescEmpresa.Location = New System.Drawing.Point(316, 43)
        Me.txtDescEmpresa.Name = "txtDescEmpresa"
        Me.txtDescEmpresa.Size = New System.Drawing.Size(176, 21)
        Me.txtDescEmpresa.TabIndex = 1
        '
        'lblDescEmpresa
        '
        Me.lblDescEmpresa.Location = New System.Drawing.Point(216, 43)
        Me.lblDescEmpresa.Name = "lblDescEmpresa"
        Me.lblDescEmpresa.Size = New System.Drawing.Size(93, 13)
        Me.lblDescEmpresa.TabIndex = 19
        Me.lblDescEmpresa.Text = "Desc. Empresa"
        '
        'txtProvincia
        '
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Location = New System.Drawing.Point(520, 91)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(128, 21)
        Me.txtProvincia.TabIndex = 8
        '
        'txtPoblacion
        '
        Me.txtPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacion.Location = New System.Drawing.Point(520, 67)
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(128, 21)
        Me.txtPoblacion.TabIndex = 7
        '
        'txtDescActividad
        '
        Me.txtDescActividad.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescActividad.Location = New System.Drawing.Point(80, 91)
        Me.txtDescActividad.Name = "txtDescActividad"
        Me.txtDescActividad.Size = New System.Drawing.Size(123, 21)
        Me.txtDescActividad.TabIndex = 3
        '
        'lblCNAE
        '
        Me.lblCNAE.Location = New System.Drawing.Point(512, 43)
        Me.lblCNAE.Name = "lblCNAE"
        Me.lblCNAE.Size = New System.Drawing.Size(55, 13)
        Me.lblCNAE.TabIndex = 134
        Me.lblCNAE.Text = "C.N.A.E."
        Me.TryDataBinding(Me.AdvIDCNAE, New System.Windows.Forms.Binding("Text", Me, "IDCNAE", True))
        '
        'AdvIDCNAE
        '
        Me.AdvIDCNAE.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCNAE.EntityName = "CNAE"
        Me.AdvIDCNAE.Location = New System.Drawing.Point(568, 43)
        Me.AdvIDCNAE.Name = "AdvIDCNAE"
        Me.AdvIDCNAE.SecondaryDataFields = "IDCNAE"
        Me.AdvIDCNAE.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDCNAE.TabIndex = 6
        '
        'nbxNumEtiquetas
        '
        Me.nbxNumEtiquetas.DecimalDigits = 0
        Me.nbxNumEtiquetas.DisabledBackColor = System.Drawing.Color.White
        Me.nbxNumEtiquetas.Location = New System.Drawing.Point(592, 17)
        Me.nbxNumEtiquetas.Name = "nbxNumEtiquetas"
        Me.nbxNumEtiquetas.Size = New System.Drawing.Size(56, 21)
        Me.nbxNumEtiquetas.TabIndex = 5
        '
        'lblNumEtiquetas
        '
        Me.lblNumEtiquetas.Location = New System.Drawing.Point(512, 19)
        Me.lblNumEtiquetas.Name = "lblNumEtiquetas"
        Me.lblNumEtiquetas.Size = New System.Drawing.Size(77, 13)
        Me.lblNumEtiquetas.TabIndex = 137
        Me.lblNumEtiquetas.Text = "Nº Etiquetas"
        '
        'GridCategoria
        '
        Me.GridCategoria.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridCategoria.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridCategoria.AllowDrop = True
        Me.GridCategoria.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridCategoria.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("NEtiquetas", "Nº Etiquetas", Cyrinex.Expertis.Engine.UI.CheckFieldType.MixedNotSaveReserve, "")})
        GridCategoria_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridCategoria_DesignTimeLayout_Reference_0.Instance"), Object)
        GridCategoria_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridCategoria_DesignTimeLayout_Reference_0})
        GridCategoria_DesignTimeLayout.LayoutString = resources.GetString("GridCategoria_DesignTimeLayout.LayoutString")
        Me.GridCategoria.DesignTimeLayout = GridCategoria_DesignTimeLayout
        Me.GridCategoria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCategoria.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCategoria.EntityName = "Empresa"
        Me.GridCategoria.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCategoria.ImageList = Me.ImageList1
        Me.GridCategoria.KeyField = "IDEmpresa"
        Me.GridCategoria.Location = New System.Drawing.Point(0, 0)
        Me.GridCategoria.Name = "GridCategoria"
        Me.GridCategoria.PrimaryDataFields = Nothing
        Me.GridCategoria.SecondaryDataFields = Nothing
        Me.GridCategoria.Size = New System.Drawing.Size(656, 197)
        Me.GridCategoria.TabIndex = 1
        Me.GridCategoria.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridCategoria.UseCheck = True
        Me.GridCategoria.ViewName = "CICTLEmpresaConCategoriaEmpresa"
        Me.GridCategoria.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(1, "xEmpresas1.ico")
        '
        'cmbIDFacturacion
        '
        cmbIDFacturacion_DesignTimeLayout.LayoutString = resources.GetString("cmbIDFacturacion_DesignTimeLayout.LayoutString")
        Me.cmbIDFacturacion.DesignTimeLayout = cmbIDFacturacion_DesignTimeLayout
        Me.cmbIDFacturacion.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDFacturacion.DisplayMember = "DescFacturacion"
        Me.cmbIDFacturacion.EntityName = "Facturacion"
        Me.cmbIDFacturacion.Location = New System.Drawing.Point(316, 67)
        Me.cmbIDFacturacion.Name = "cmbIDFacturacion"
        Me.cmbIDFacturacion.SelectedIndex = -1
        Me.cmbIDFacturacion.SelectedItem = Nothing
        Me.cmbIDFacturacion.Size = New System.Drawing.Size(124, 21)
        Me.cmbIDFacturacion.TabIndex = 4
        '
        'CIEmpresas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("NEtiquetas", "Nº Etiquetas", Cyrinex.Expertis.Engine.UI.CheckFieldType.MixedNotSaveReserve, "")})
        Me.ClientSize = New System.Drawing.Size(664, 405)
        Me.EntityName = "Empresa"
        Me.KeyField = "IDEmpresa"
        Me.Name = "CIEmpresas"
        Me.UseCheck = True
        Me.ViewName = "CICtlEmpresas"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.GridCategoria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDFacturacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
