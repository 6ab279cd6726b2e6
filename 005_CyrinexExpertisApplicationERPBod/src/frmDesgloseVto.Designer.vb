<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDesgloseVto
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
    Friend WithEvents lblPrecioFra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbPrecioFra As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblImporteFra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbImporteFra As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ulbTipoVariedad As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents btnCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnOk As Cyrinex.Expertis.Engine.UI.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ulbIDProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbDescProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblKilosFra = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbKilosFra = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPrecioFra = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbPrecioFra = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImporteFra = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbImporteFra = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ulbTipoVariedad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.btnCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnOk = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor")}))})
        Grid_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Caption>VtosProveedor</Caption><Columns Collection=""true""><Column0 ID=""IDProveedor""><Caption>Proveedor</Caption><DataMember>IDProveedor</DataMember><Key>IDProveedor</Key><Position>0</Position><Width>82</Width></Column0><Column1 ID=""DescProveedor""><Caption>DescProveedor</Caption><DataMember>DescProveedor</DataMember><EditType>NoEdit</EditType><Key>DescProveedor</Key><Position>1</Position><Width>159</Width></Column1><Column2 ID=""TipoVariedad""><Caption>TipoVariedad</Caption><DataMember>TipoVariedad</DataMember><EditType>NoEdit</EditType><Key>TipoVariedad</Key><Position>2</Position><Visible>False</Visible></Column2><Column3 ID=""Fecha""><Caption>Fecha</Caption><DataMember>Fecha</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>NoEdit</EditType><FormatString>d</FormatString><Key>Fecha</Key><Position>3</Position><Visible>False</Visible><Width>84</Width></Column3><Column4 ID=""KilosFra""><Caption>Kilos Fra.</Caption><DataMember>KilosFra</DataMember><Key>KilosFra</Key><Position>4</Position><Width>80</Width></Column4><Column5 ID=""PrecioFra""><Caption>Precio Fra.</Caption><DataMember>PrecioFra</DataMember><Key>PrecioFra</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Width>86</Width></Column5><Column6 ID=""ImporteFra""><Caption>Importe Fra.</Caption><DataMember>ImporteFra</DataMember><EditType>NoEdit</EditType><Key>ImporteFra</Key><Position>6</Position><Width>80</Width></Column6><Column7 ID=""IDVendimiaVto""><Caption>IDVendimiaVto</Caption><DataMember>IDVendimiaVto</DataMember><Key>IDVendimiaVto</Key><Position>7</Position><Visible>False</Visible></Column7><Column8 ID=""IDProveedorGrupo""><Caption>IDProveedorGrupo</Caption><DataMember>IDProveedorGrupo</DataMember><Key>IDProveedorGrupo</Key><Position>8</Position><Visible>False</Visible></Column8></Columns><GroupCondition ID="""" /><Key>VtosProveedor</Key></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "BdgProveedorVto"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Location = New System.Drawing.Point(0, 167)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = "IDVendimiaVto;IDProveedor;TipoVariedad"
        Me.Grid.SecondaryDataFields = "IDVendimiaVto;IDProveedorGrupo;TipoVariedad"
        Me.Grid.Size = New System.Drawing.Size(514, 152)
        Me.Grid.TabIndex = 0
        Me.Grid.ViewName = "frmBdgFacturacion"
        '
        'ulbIDProveedor
        '
        Me.TryDataBinding(Me.ulbIDProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor"))
        Me.ulbIDProveedor.Location = New System.Drawing.Point(8, 9)
        Me.ulbIDProveedor.Name = "ulbIDProveedor"
        Me.ulbIDProveedor.Size = New System.Drawing.Size(136, 21)
        Me.ulbIDProveedor.TabIndex = 1
        '
        'ulbDescProveedor
        '
        Me.TryDataBinding(Me.ulbDescProveedor, New System.Windows.Forms.Binding("Text", Me, "DescProveedor"))
        Me.ulbDescProveedor.Location = New System.Drawing.Point(152, 9)
        Me.ulbDescProveedor.Name = "ulbDescProveedor"
        Me.ulbDescProveedor.Size = New System.Drawing.Size(312, 21)
        Me.ulbDescProveedor.TabIndex = 2
        '
        'lblKilosFra
        '
        Me.lblKilosFra.Location = New System.Drawing.Point(8, 80)
        Me.lblKilosFra.Name = "lblKilosFra"
        Me.lblKilosFra.Size = New System.Drawing.Size(57, 17)
        Me.lblKilosFra.TabIndex = 3
        Me.lblKilosFra.Text = "Kilos Fra."
        '
        'ntbKilosFra
        '
        Me.TryDataBinding(Me.ntbKilosFra, New System.Windows.Forms.Binding("Value", Me, "KilosFra"))
        Me.ntbKilosFra.Location = New System.Drawing.Point(72, 80)
        Me.ntbKilosFra.Name = "ntbKilosFra"
        Me.ntbKilosFra.ReadOnly = True
        Me.ntbKilosFra.Size = New System.Drawing.Size(72, 21)
        Me.ntbKilosFra.TabIndex = 4
        '
        'lblPrecioFra
        '
        Me.lblPrecioFra.Location = New System.Drawing.Point(155, 80)
        Me.lblPrecioFra.Name = "lblPrecioFra"
        Me.lblPrecioFra.Size = New System.Drawing.Size(65, 17)
        Me.lblPrecioFra.TabIndex = 5
        Me.lblPrecioFra.Text = "Precio Fra."
        '
        'ntbPrecioFra
        '
        Me.TryDataBinding(Me.ntbPrecioFra, New System.Windows.Forms.Binding("Value", Me, "PrecioFra"))
        Me.ntbPrecioFra.Location = New System.Drawing.Point(224, 80)
        Me.ntbPrecioFra.Name = "ntbPrecioFra"
        Me.ntbPrecioFra.ReadOnly = True
        Me.ntbPrecioFra.Size = New System.Drawing.Size(72, 21)
        Me.ntbPrecioFra.TabIndex = 6
        '
        'lblImporteFra
        '
        Me.lblImporteFra.Location = New System.Drawing.Point(309, 80)
        Me.lblImporteFra.Name = "lblImporteFra"
        Me.lblImporteFra.Size = New System.Drawing.Size(76, 17)
        Me.lblImporteFra.TabIndex = 7
        Me.lblImporteFra.Text = "Importe Fra."
        '
        'ntbImporteFra
        '
        Me.TryDataBinding(Me.ntbImporteFra, New System.Windows.Forms.Binding("Value", Me, "ImporteFra"))
        Me.ntbImporteFra.Location = New System.Drawing.Point(392, 80)
        Me.ntbImporteFra.Name = "ntbImporteFra"
        Me.ntbImporteFra.ReadOnly = True
        Me.ntbImporteFra.Size = New System.Drawing.Size(72, 21)
        Me.ntbImporteFra.TabIndex = 8
        '
        'ulbTipoVariedad
        '
        Me.ulbTipoVariedad.Location = New System.Drawing.Point(104, 45)
        Me.ulbTipoVariedad.Name = "ulbTipoVariedad"
        Me.ulbTipoVariedad.Size = New System.Drawing.Size(151, 21)
        Me.ulbTipoVariedad.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Tipo Variedad"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(273, 120)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 32)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancelar"
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(97, 120)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(112, 32)
        Me.btnOk.TabIndex = 11
        Me.btnOk.Text = "Aceptar"
        '
        'frmDesgloseVto
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(514, 319)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ulbTipoVariedad)
        Me.Controls.Add(Me.ntbImporteFra)
        Me.Controls.Add(Me.ntbPrecioFra)
        Me.Controls.Add(Me.ntbKilosFra)
        Me.Controls.Add(Me.ulbDescProveedor)
        Me.Controls.Add(Me.ulbIDProveedor)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.lblKilosFra)
        Me.Controls.Add(Me.lblPrecioFra)
        Me.Controls.Add(Me.lblImporteFra)
        Me.EntityName = "BdgProveedorVto"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmDesgloseVto"
        Me.Text = "Desglose de Pagos de Vendimia"
        Me.ViewName = "frmBdgFacturacion"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
