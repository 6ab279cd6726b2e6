Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class CIExtractosProveedor
    Inherits Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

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
    Friend WithEvents Grid1 As Engine.UI.Grid
    Friend WithEvents cmbPrimero As Engine.UI.Button
    Friend WithEvents cmbAnterior As Engine.UI.Button
    Friend WithEvents cmbSiguiente As Engine.UI.Button
    Friend WithEvents cmbUltimo As Engine.UI.Button
    Friend WithEvents lblImporteHasta As Engine.UI.Label
    Friend WithEvents lblImporteDesde As Engine.UI.Label
    Friend WithEvents lblFechaHasta As Engine.UI.Label
    Friend WithEvents lblFechaDesde As Engine.UI.Label
    Friend WithEvents txtImporteHasta As Engine.UI.NumericTextBox
    Friend WithEvents cFechaHasta As Engine.UI.CalendarBox
    Friend WithEvents txtImporteDesde As Engine.UI.NumericTextBox
    Friend WithEvents cFechaDesde As Engine.UI.CalendarBox
    Friend WithEvents lblProveedor As Engine.UI.Label
    Friend WithEvents ulbDescProveedor As Engine.UI.UnderLineLabel
    Friend WithEvents lblfwiIdEjercicio As Engine.UI.Label
    Friend WithEvents lblcfwiIdEjercicio As Engine.UI.UnderLineLabel
    Friend WithEvents fwiIdEjercicio As Engine.UI.AdvSearch
    Friend WithEvents AdvProveedor As Engine.UI.AdvSearch


    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIExtractosProveedor))
        Me.Grid1 = New Engine.UI.Grid()
        Me.AdvProveedor = New Engine.UI.AdvSearch()
        Me.ulbDescProveedor = New Engine.UI.UnderLineLabel()
        Me.lblProveedor = New Engine.UI.Label()
        Me.cmbPrimero = New Engine.UI.Button()
        Me.cmbAnterior = New Engine.UI.Button()
        Me.cmbSiguiente = New Engine.UI.Button()
        Me.cmbUltimo = New Engine.UI.Button()
        Me.lblImporteHasta = New Engine.UI.Label()
        Me.lblImporteDesde = New Engine.UI.Label()
        Me.lblFechaHasta = New Engine.UI.Label()
        Me.lblFechaDesde = New Engine.UI.Label()
        Me.txtImporteHasta = New Engine.UI.NumericTextBox()
        Me.cFechaHasta = New Engine.UI.CalendarBox()
        Me.txtImporteDesde = New Engine.UI.NumericTextBox()
        Me.cFechaDesde = New Engine.UI.CalendarBox()
        Me.lblfwiIdEjercicio = New Engine.UI.Label()
        Me.lblcfwiIdEjercicio = New Engine.UI.UnderLineLabel()
        Me.fwiIdEjercicio = New Engine.UI.AdvSearch()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblfwiIdEjercicio)
        Me.FilterPanel.Controls.Add(Me.lblcfwiIdEjercicio)
        Me.FilterPanel.Controls.Add(Me.fwiIdEjercicio)
        Me.FilterPanel.Controls.Add(Me.ulbDescProveedor)
        Me.FilterPanel.Controls.Add(Me.lblImporteHasta)
        Me.FilterPanel.Controls.Add(Me.lblImporteDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblProveedor)
        Me.FilterPanel.Controls.Add(Me.txtImporteHasta)
        Me.FilterPanel.Controls.Add(Me.cFechaHasta)
        Me.FilterPanel.Controls.Add(Me.txtImporteDesde)
        Me.FilterPanel.Controls.Add(Me.cFechaDesde)
        Me.FilterPanel.Controls.Add(Me.cmbPrimero)
        Me.FilterPanel.Controls.Add(Me.cmbAnterior)
        Me.FilterPanel.Controls.Add(Me.cmbSiguiente)
        Me.FilterPanel.Controls.Add(Me.cmbUltimo)
        Me.FilterPanel.Controls.Add(Me.AdvProveedor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 149)
        Me.FilterPanel.Size = New System.Drawing.Size(808, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Grid1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(808, 149)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.RequeryManually = True
        Me.Grid.SecondaryDataFields = "IDApunte"
        Me.Grid.Size = New System.Drawing.Size(808, 149)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(808, 269)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(808, 269)
        '
        'Grid1
        '
        Me.Grid1.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid1.EntityName = Nothing
        Me.Grid1.Location = New System.Drawing.Point(0, 0)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.PrimaryDataFields = Nothing
        Me.Grid1.SecondaryDataFields = Nothing
        Me.Grid1.Size = New System.Drawing.Size(400, 376)
        Me.Grid1.TabIndex = 1
        Me.Grid1.ViewName = Nothing
        '
        'AdvProveedor
        '
        Me.AdvProveedor.ASSelectedFields = New Engine.UI.ASSelectedFields(New Engine.UI.ASSelectedField() {New Engine.UI.ASSelectedField("DescProveedor", Me.ulbDescProveedor)})
        Me.AdvProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(94, 84)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.SecondaryDataFields = "idProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(104, 23)
        Me.AdvProveedor.TabIndex = 1
        '
        'ulbDescProveedor
        '
        Me.ulbDescProveedor.Location = New System.Drawing.Point(205, 84)
        Me.ulbDescProveedor.Name = "ulbDescProveedor"
        Me.ulbDescProveedor.Size = New System.Drawing.Size(219, 23)
        Me.ulbDescProveedor.TabIndex = 79
        '
        'lblProveedor
        '
        Me.lblProveedor.Location = New System.Drawing.Point(24, 87)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblProveedor.TabIndex = 1
        Me.lblProveedor.Text = "Proveedor"
        '
        'cmbPrimero
        '
        Me.cmbPrimero.Image = CType(resources.GetObject("cmbPrimero.Image"), System.Drawing.Image)
        Me.cmbPrimero.Location = New System.Drawing.Point(24, 24)
        Me.cmbPrimero.Name = "cmbPrimero"
        Me.cmbPrimero.Size = New System.Drawing.Size(40, 19)
        Me.cmbPrimero.TabIndex = 60
        Me.cmbPrimero.TabStop = False
        '
        'cmbAnterior
        '
        Me.cmbAnterior.Image = CType(resources.GetObject("cmbAnterior.Image"), System.Drawing.Image)
        Me.cmbAnterior.Location = New System.Drawing.Point(64, 24)
        Me.cmbAnterior.Name = "cmbAnterior"
        Me.cmbAnterior.Size = New System.Drawing.Size(40, 19)
        Me.cmbAnterior.TabIndex = 61
        Me.cmbAnterior.TabStop = False
        '
        'cmbSiguiente
        '
        Me.cmbSiguiente.Image = CType(resources.GetObject("cmbSiguiente.Image"), System.Drawing.Image)
        Me.cmbSiguiente.Location = New System.Drawing.Point(104, 24)
        Me.cmbSiguiente.Name = "cmbSiguiente"
        Me.cmbSiguiente.Size = New System.Drawing.Size(40, 19)
        Me.cmbSiguiente.TabIndex = 62
        Me.cmbSiguiente.TabStop = False
        '
        'cmbUltimo
        '
        Me.cmbUltimo.Image = CType(resources.GetObject("cmbUltimo.Image"), System.Drawing.Image)
        Me.cmbUltimo.Location = New System.Drawing.Point(144, 24)
        Me.cmbUltimo.Name = "cmbUltimo"
        Me.cmbUltimo.Size = New System.Drawing.Size(40, 19)
        Me.cmbUltimo.TabIndex = 63
        Me.cmbUltimo.TabStop = False
        '
        'lblImporteHasta
        '
        Me.lblImporteHasta.Location = New System.Drawing.Point(616, 89)
        Me.lblImporteHasta.Name = "lblImporteHasta"
        Me.lblImporteHasta.Size = New System.Drawing.Size(75, 13)
        Me.lblImporteHasta.TabIndex = 77
        Me.lblImporteHasta.Text = "Importe <="
        '
        'lblImporteDesde
        '
        Me.lblImporteDesde.Location = New System.Drawing.Point(616, 65)
        Me.lblImporteDesde.Name = "lblImporteDesde"
        Me.lblImporteDesde.Size = New System.Drawing.Size(75, 13)
        Me.lblImporteDesde.TabIndex = 78
        Me.lblImporteDesde.Text = "Importe >="
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(432, 87)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(62, 13)
        Me.lblFechaHasta.TabIndex = 71
        Me.lblFechaHasta.Text = "Fecha <="
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(432, 63)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(62, 13)
        Me.lblFechaDesde.TabIndex = 72
        Me.lblFechaDesde.Text = "Fecha >="
        '
        'txtImporteHasta
        '
        Me.txtImporteHasta.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteHasta.Location = New System.Drawing.Point(696, 87)
        Me.txtImporteHasta.Name = "txtImporteHasta"
        Me.txtImporteHasta.Size = New System.Drawing.Size(86, 21)
        Me.txtImporteHasta.TabIndex = 5
        '
        'cFechaHasta
        '
        Me.cFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cFechaHasta.Location = New System.Drawing.Point(496, 87)
        Me.cFechaHasta.Name = "cFechaHasta"
        Me.cFechaHasta.Size = New System.Drawing.Size(82, 21)
        Me.cFechaHasta.TabIndex = 3
        '
        'txtImporteDesde
        '
        Me.txtImporteDesde.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteDesde.Location = New System.Drawing.Point(696, 63)
        Me.txtImporteDesde.Name = "txtImporteDesde"
        Me.txtImporteDesde.Size = New System.Drawing.Size(86, 21)
        Me.txtImporteDesde.TabIndex = 4
        '
        'cFechaDesde
        '
        Me.cFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cFechaDesde.Location = New System.Drawing.Point(496, 63)
        Me.cFechaDesde.Name = "cFechaDesde"
        Me.cFechaDesde.Size = New System.Drawing.Size(82, 21)
        Me.cFechaDesde.TabIndex = 2
        '
        'lblfwiIdEjercicio
        '
        Me.lblfwiIdEjercicio.Location = New System.Drawing.Point(24, 59)
        Me.lblfwiIdEjercicio.Name = "lblfwiIdEjercicio"
        Me.lblfwiIdEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiIdEjercicio.TabIndex = 83
        Me.lblfwiIdEjercicio.Text = "Ejercicio"
        '
        'lblcfwiIdEjercicio
        '
        Me.lblcfwiIdEjercicio.Location = New System.Drawing.Point(205, 56)
        Me.lblcfwiIdEjercicio.Name = "lblcfwiIdEjercicio"
        Me.lblcfwiIdEjercicio.Size = New System.Drawing.Size(219, 21)
        Me.lblcfwiIdEjercicio.TabIndex = 84
        '
        'fwiIdEjercicio
        '
        Me.fwiIdEjercicio.ASSelectedFields = New Engine.UI.ASSelectedFields(New Engine.UI.ASSelectedField() {New Engine.UI.ASSelectedField("DescEjercicio", Me.lblcfwiIdEjercicio)})
        Me.fwiIdEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdEjercicio.EntityName = "EjercicioContable"
        Me.fwiIdEjercicio.Location = New System.Drawing.Point(94, 56)
        Me.fwiIdEjercicio.Name = "fwiIdEjercicio"
        Me.fwiIdEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.fwiIdEjercicio.Size = New System.Drawing.Size(104, 23)
        Me.fwiIdEjercicio.TabIndex = 0
        Me.fwiIdEjercicio.ViewName = "tbMaestroEjercicio"
        '
        'CIExtractosProveedor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(816, 357)
        Me.EntityName = ""
        Me.Name = "CIExtractosProveedor"
        Me.Text = "CIExtractosProveedor"
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
