<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFacturacionExcdt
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
    Friend WithEvents ulbIDProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblKilosFra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbKilosFra As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ulbTipoVariedad As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents btnCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnOk As Cyrinex.Expertis.Engine.UI.Button
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFacturacionExcdt))
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ulbIDProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbDescProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblKilosFra = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbKilosFra = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ulbTipoVariedad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.btnCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnOk = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedorFra", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor")}), "")})
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.Grid.EntityName = "BdgEntrada"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Location = New System.Drawing.Point(0, 127)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = "IDVendimiaVto;IDProveedor;TipoVariedad"
        Me.Grid.SecondaryDataFields = "IDVendimiaVto;IDProveedor;TipoVariedad"
        Me.Grid.Size = New System.Drawing.Size(514, 192)
        Me.Grid.TabIndex = 0
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "frmBdgFacturacionExcedente"
        '
        'ulbIDProveedor
        '
        Me.TryDataBinding(Me.ulbIDProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor", True))
        Me.ulbIDProveedor.Location = New System.Drawing.Point(8, 9)
        Me.ulbIDProveedor.Name = "ulbIDProveedor"
        Me.ulbIDProveedor.Size = New System.Drawing.Size(136, 21)
        Me.ulbIDProveedor.TabIndex = 1
        Me.ulbIDProveedor.UseMnemonic = False
        '
        'ulbDescProveedor
        '
        Me.TryDataBinding(Me.ulbDescProveedor, New System.Windows.Forms.Binding("Text", Me, "DescProveedor", True))
        Me.ulbDescProveedor.Location = New System.Drawing.Point(152, 9)
        Me.ulbDescProveedor.Name = "ulbDescProveedor"
        Me.ulbDescProveedor.Size = New System.Drawing.Size(312, 21)
        Me.ulbDescProveedor.TabIndex = 2
        Me.ulbDescProveedor.UseMnemonic = False
        '
        'lblKilosFra
        '
        Me.lblKilosFra.Location = New System.Drawing.Point(288, 49)
        Me.lblKilosFra.Name = "lblKilosFra"
        Me.lblKilosFra.Size = New System.Drawing.Size(73, 13)
        Me.lblKilosFra.TabIndex = 3
        Me.lblKilosFra.Text = "Excendente"
        '
        'ntbKilosFra
        '
        Me.TryDataBinding(Me.ntbKilosFra, New System.Windows.Forms.Binding("Value", Me, "KilosFra", True))
        Me.ntbKilosFra.DisabledBackColor = System.Drawing.Color.White
        Me.ntbKilosFra.Location = New System.Drawing.Point(368, 45)
        Me.ntbKilosFra.Name = "ntbKilosFra"
        Me.ntbKilosFra.ReadOnly = True
        Me.ntbKilosFra.Size = New System.Drawing.Size(72, 21)
        Me.ntbKilosFra.TabIndex = 4
        '
        'ulbTipoVariedad
        '
        Me.ulbTipoVariedad.Location = New System.Drawing.Point(104, 45)
        Me.ulbTipoVariedad.Name = "ulbTipoVariedad"
        Me.ulbTipoVariedad.Size = New System.Drawing.Size(151, 21)
        Me.ulbTipoVariedad.TabIndex = 9
        Me.ulbTipoVariedad.UseMnemonic = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Tipo Variedad"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(273, 80)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 32)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancelar"
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(97, 80)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(112, 32)
        Me.btnOk.TabIndex = 11
        Me.btnOk.Text = "Aceptar"
        '
        'frmFacturacionExcdt
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(514, 319)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ulbTipoVariedad)
        Me.Controls.Add(Me.ntbKilosFra)
        Me.Controls.Add(Me.ulbDescProveedor)
        Me.Controls.Add(Me.ulbIDProveedor)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.lblKilosFra)
        Me.EntityName = "BdgProveedorVto"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmFacturacionExcdt"
        Me.Text = "Asignación de Excedentes a Entradas"
        Me.ViewName = "frmBdgFacturacion"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
