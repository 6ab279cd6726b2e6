<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectVino
Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvDeposito As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ullDeposito As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents UllArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents btnFiltrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents btnBorrarFiltros As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlFecha As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectVino))
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.FrmCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.UllArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ullDeposito = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvDeposito = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.btnFiltrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlFecha = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.btnBorrarFiltros = New Cyrinex.Expertis.Engine.UI.Button
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrmCriterios.SuspendLayout()
        Me.PnlFecha.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrmCriterios
        '
        Me.FrmCriterios.Controls.Add(Me.UllArticulo)
        Me.FrmCriterios.Controls.Add(Me.ullDeposito)
        Me.FrmCriterios.Controls.Add(Me.Label6)
        Me.FrmCriterios.Controls.Add(Me.Label5)
        Me.FrmCriterios.Controls.Add(Me.Label4)
        Me.FrmCriterios.Controls.Add(Me.txtLote)
        Me.FrmCriterios.Controls.Add(Me.AdvArticulo)
        Me.FrmCriterios.Controls.Add(Me.AdvDeposito)
        Me.FrmCriterios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmCriterios.Location = New System.Drawing.Point(0, 285)
        Me.FrmCriterios.Name = "FrmCriterios"
        Me.FrmCriterios.Size = New System.Drawing.Size(888, 64)
        Me.FrmCriterios.TabIndex = 3
        Me.FrmCriterios.TabStop = False
        Me.FrmCriterios.Text = "Criterios de Filtrado"
        '
        'UllArticulo
        '
        Me.UllArticulo.Location = New System.Drawing.Point(520, 29)
        Me.UllArticulo.Name = "UllArticulo"
        Me.UllArticulo.Size = New System.Drawing.Size(184, 23)
        Me.UllArticulo.TabIndex = 10
        '
        'ullDeposito
        '
        Me.ullDeposito.Location = New System.Drawing.Point(176, 29)
        Me.ullDeposito.Name = "ullDeposito"
        Me.ullDeposito.Size = New System.Drawing.Size(184, 23)
        Me.ullDeposito.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(728, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Lote"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(368, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Artículo"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Depósito"
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(760, 29)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(112, 21)
        Me.txtLote.TabIndex = 3
        '
        'AdvArticulo
        '
        Me.AdvArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.UllArticulo)})
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(424, 29)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IdArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(88, 23)
        Me.AdvArticulo.TabIndex = 2
        '
        'AdvDeposito
        '
        Me.AdvDeposito.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescDeposito", Me.ullDeposito)})
        Me.AdvDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.AdvDeposito.EntityName = "BdgDeposito"
        Me.AdvDeposito.Location = New System.Drawing.Point(80, 29)
        Me.AdvDeposito.Name = "AdvDeposito"
        Me.AdvDeposito.SecondaryDataFields = "IdDeposito"
        Me.AdvDeposito.Size = New System.Drawing.Size(88, 23)
        Me.AdvDeposito.TabIndex = 1
        '
        'btnFiltrar
        '
        Me.btnFiltrar.Image = CType(resources.GetObject("btnFiltrar.Image"), System.Drawing.Image)
        Me.btnFiltrar.Location = New System.Drawing.Point(32, 8)
        Me.btnFiltrar.Name = "btnFiltrar"
        Me.btnFiltrar.Size = New System.Drawing.Size(96, 24)
        Me.btnFiltrar.TabIndex = 4
        Me.btnFiltrar.Text = "Filtrar (F5)"
        '
        'PnlFecha
        '
        Me.PnlFecha.Controls.Add(Me.cbxFecha)
        Me.PnlFecha.Controls.Add(Me.Label2)
        Me.PnlFecha.Controls.Add(Me.btnFiltrar)
        Me.PnlFecha.Controls.Add(Me.btnBorrarFiltros)
        Me.PnlFecha.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlFecha.Location = New System.Drawing.Point(0, 0)
        Me.PnlFecha.Name = "PnlFecha"
        Me.PnlFecha.Size = New System.Drawing.Size(888, 40)
        Me.PnlFecha.TabIndex = 4
        '
        'cbxFecha
        '
        Me.cbxFecha.DateFormat = CType(3, Janus.Windows.CalendarCombo.DateFormat)
        Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFecha.Location = New System.Drawing.Point(416, 8)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(144, 21)
        Me.cbxFecha.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(326, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Hasta Fecha"
        '
        'btnBorrarFiltros
        '
        Me.btnBorrarFiltros.Image = CType(resources.GetObject("btnBorrarFiltros.Image"), System.Drawing.Image)
        Me.btnBorrarFiltros.Location = New System.Drawing.Point(144, 8)
        Me.btnBorrarFiltros.Name = "btnBorrarFiltros"
        Me.btnBorrarFiltros.Size = New System.Drawing.Size(144, 24)
        Me.btnBorrarFiltros.TabIndex = 5
        Me.btnBorrarFiltros.Text = "Limpiar Filtros"
        '
        'Grid
        '
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.DataSource = Me
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid.EntityName = Nothing
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Location = New System.Drawing.Point(0, 40)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(888, 245)
        Me.Grid.TabIndex = 7
        Me.Grid.UpdateMode = CType(1, Janus.Windows.GridEX.UpdateMode)
        Me.Grid.ViewName = Nothing
        '
        'frmSelectVino
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(888, 349)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.PnlFecha)
        Me.Controls.Add(Me.FrmCriterios)
        Me.Name = "frmSelectVino"
        Me.NavigationFields = ""
        Me.Text = "Selección Vino"
        Me.FrmCriterios.ResumeLayout(False)
        Me.FrmCriterios.PerformLayout()
        Me.PnlFecha.ResumeLayout(False)
        Me.PnlFecha.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
