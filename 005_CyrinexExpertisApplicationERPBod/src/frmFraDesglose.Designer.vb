Partial Class frmFraDesglose
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_Layout_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedorFra", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedorFra")}))})
        Grid_Layout_0.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDProveedor"">" & _
            "<Caption>Proveedor</Caption><DataMember>IDProveedor</DataMember><Key>IDProveedor</" & _
            "Key><Position>0</Position><Width>75</Width></Column0><Column1 ID=""DescProveedor""" & _
            "><Caption>Nombre</Caption><DataMember>DescProveedor</DataMember><Key>DescProveedo" & _
            "r</Key><Position>1</Position><Width>193</Width></Column1><Column2 ID=""TipoVarie" & _
            "dad""><Caption>Tipo Variedad</Caption><DataMember>TipoVariedad</DataMember><Key>Ti" & _
            "poVariedad</Key><Position>2</Position><Width>90</Width></Column2><Column3 ID=""ID" & _
            "ProveedorFra""><Caption>Proveedor Fra.</Caption><DataMember>IDProveedorFra</DataM" & _
            "ember><Key>IDProveedorFra</Key><Position>3</Position><Width>99</Width></Column3><" & _
            "Column4 ID=""DescProveedorFra""><Caption>Nombre</Caption><DataMember>DescProveedo" & _
            "rFra</DataMember><Key>DescProveedorFra</Key><Position>4</Position><Width>171</Wid" & _
            "th></Column4><Column5 ID=""Porcentaje""><Caption>Porcentaje</Caption><DataMember>P" & _
            "orcentaje</DataMember><Key>Porcentaje</Key><Position>5</Position><TextAlignment>F" & _
            "ar</TextAlignment><Width>79</Width></Column5></Columns><GroupCondition ID="""" /><" & _
            "/RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = Grid_Layout_0
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EntityName = "BdgFraDesglose"
        Me.Grid.Location = New System.Drawing.Point(0, 0)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Simple
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(600, 237)
        Me.Grid.TabIndex = 0
        Me.Grid.ViewName = "frmBdgFraDesglose"
        '
        'frmFraDesglose
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(600, 237)
        Me.Controls.Add(Me.Grid)
        Me.Name = "frmFraDesglose"
        Me.Text = "Configuración de Desglose de Fras."
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
