<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFacturacionDetalleEntradas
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

    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFacturacionDetalleEntradas))
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.ulbIDProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulbDescProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulbTipoVariedad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.frameCabecera = New Cyrinex.Expertis.Engine.UI.Frame()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frameCabecera.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedorFra", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor")}), "")})
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid.EntityName = "BdgEntradaVto"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Location = New System.Drawing.Point(0, 49)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = "IDVendimiaVto;IDProveedor;TipoVariedad"
        Me.Grid.SecondaryDataFields = "IDVendimiaVto;IDProveedor;TipoVariedad"
        Me.Grid.Size = New System.Drawing.Size(923, 259)
        Me.Grid.TabIndex = 0
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "frmBdgFacturacionDetalleEntradas"
        '
        'ulbIDProveedor
        '
        Me.TryDataBinding(Me.ulbIDProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor", True))
        Me.ulbIDProveedor.Location = New System.Drawing.Point(14, 17)
        Me.ulbIDProveedor.Name = "ulbIDProveedor"
        Me.ulbIDProveedor.Size = New System.Drawing.Size(136, 21)
        Me.ulbIDProveedor.TabIndex = 1
        '
        'ulbDescProveedor
        '
        Me.TryDataBinding(Me.ulbDescProveedor, New System.Windows.Forms.Binding("Text", Me, "DescProveedor", True))
        Me.ulbDescProveedor.Location = New System.Drawing.Point(158, 17)
        Me.ulbDescProveedor.Name = "ulbDescProveedor"
        Me.ulbDescProveedor.Size = New System.Drawing.Size(312, 21)
        Me.ulbDescProveedor.TabIndex = 2
        '
        'ulbTipoVariedad
        '
        Me.ulbTipoVariedad.Location = New System.Drawing.Point(757, 17)
        Me.ulbTipoVariedad.Name = "ulbTipoVariedad"
        Me.ulbTipoVariedad.Size = New System.Drawing.Size(151, 21)
        Me.ulbTipoVariedad.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(661, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Tipo Variedad"
        '
        'frameCabecera
        '
        Me.frameCabecera.Controls.Add(Me.ulbDescProveedor)
        Me.frameCabecera.Controls.Add(Me.Label1)
        Me.frameCabecera.Controls.Add(Me.ulbIDProveedor)
        Me.frameCabecera.Controls.Add(Me.ulbTipoVariedad)
        Me.frameCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameCabecera.Location = New System.Drawing.Point(0, 0)
        Me.frameCabecera.Name = "frameCabecera"
        Me.frameCabecera.Size = New System.Drawing.Size(923, 49)
        Me.frameCabecera.TabIndex = 11
        Me.frameCabecera.TabStop = False
        '
        'frmFacturacionDetalleEntradas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(923, 308)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.frameCabecera)
        Me.EntityName = "BdgProveedorVto"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmFacturacionDetalleEntradas"
        Me.Text = "Entradas de Uva"
        Me.ViewName = "frmBdgFacturacion"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frameCabecera.ResumeLayout(False)
        Me.frameCabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ulbIDProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbTipoVariedad As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents frameCabecera As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
End Class
