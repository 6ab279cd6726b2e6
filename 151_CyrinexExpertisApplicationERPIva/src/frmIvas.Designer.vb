<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIvas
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

    Friend WithEvents jsgBases As Cyrinex.Expertis.Engine.UI.Grid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.jsgBases = New Cyrinex.Expertis.Engine.UI.Grid()
        CType(Me.jsgBases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jsgBases
        '
        Me.jsgBases.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jsgBases.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jsgBases.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDTipoIva"">" & _
            "<Caption>IDTipoIva</Caption><DataMember>IDTipoIva</DataMember><Key>IDTipoIva</Key" & _
            "><Position>0</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Colu" & _
            "mn0><Column1 ID=""DescTipoIva""><Caption>DescTipoIva</Caption><DataMember>DescTip" & _
            "oIva</DataMember><Key>DescTipoIva</Key><Position>1</Position><TextAlignment>Near<" & _
            "/TextAlignment><Width>96</Width></Column1><Column2 ID=""BaseImponible""><Caption>" & _
            "BaseImponible</Caption><DataMember>BaseImponible</DataMember><EditTarget>Text</Ed" & _
            "itTarget><FormatString>#,0.0#######</FormatString><Key>BaseImponible</Key><Positi" & _
            "on>2</Position><TextAlignment>Far</TextAlignment></Column2><Column3 ID=""BaseImpo" & _
            "nibleA""><Caption>BaseImponibleA</Caption><DataMember>BaseImponibleA</DataMember>" & _
            "<EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>BaseIm" & _
            "ponibleA</Key><Position>3</Position><TextAlignment>Far</TextAlignment><Width>106<" & _
            "/Width></Column3><Column4 ID=""ImpIva""><Caption>ImpIva</Caption><DataMember>ImpI" & _
            "va</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatStr" & _
            "ing><Key>ImpIva</Key><Position>4</Position><TextAlignment>Far</TextAlignment><Wid" & _
            "th>80</Width></Column4><Column5 ID=""ImpIvaA""><Caption>ImpIvaA</Caption><DataMem" & _
            "ber>ImpIvaA</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</" & _
            "FormatString><Key>ImpIvaA</Key><Position>5</Position><TextAlignment>Far</TextAlig" & _
            "nment><Width>80</Width></Column5><Column6 ID=""ImpIntrastat""><Caption>ImpIntrast" & _
            "at</Caption><DataMember>ImpIntrastat</DataMember><EditTarget>Text</EditTarget><Fo" & _
            "rmatString>#,0.0#######</FormatString><Key>ImpIntrastat</Key><Position>6</Position" & _
            "><TextAlignment>Far</TextAlignment><Width>86</Width></Column6><Column7 ID=""ImpIn" & _
            "trastatA""><Caption>ImpIntrastatA</Caption><DataMember>ImpIntrastatA</DataMember><" & _
            "EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>ImpIntr" & _
            "astatA</Key><Position>7</Position><TextAlignment>Far</TextAlignment><Width>94</Wi" & _
            "dth></Column7><Column8 ID=""IDFactura""><Caption>IDFactura</Caption><DataMember>ID" & _
            "Factura</DataMember><Key>IDFactura</Key><Position>8</Position><TextAlignment>Far" & _
            "</TextAlignment><Visible>False</Visible></Column8></Columns><GroupCondition ID=""""" & _
            " /></RootTable></GridEXLayoutData>"
        Me.jsgBases.DesignTimeLayout = GridEXLayout
        Me.jsgBases.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgBases.EntityName = "FacturaVentaBaseImponible"
        Me.jsgBases.Location = New System.Drawing.Point(0, 0)
        Me.jsgBases.Name = "jsgBases"
        Me.jsgBases.PrimaryDataFields = "IDFactura"
        Me.jsgBases.SecondaryDataFields = "IDFactura"
        Me.jsgBases.Size = New System.Drawing.Size(704, 253)
        Me.jsgBases.TabIndex = 0
        Me.jsgBases.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jsgBases.ViewName = "vCtlCIIVAVentaBaseImp"
        '
        'frmIvas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(704, 253)
        Me.Controls.Add(Me.jsgBases)
        Me.EntityName = "FacturaVentaBaseImponible"
        Me.Name = "frmIvas"
        Me.NavigationFields = "IDFactura"
        Me.Text = "Facturas Venta Bases Imponibles"
        Me.ViewName = "vCtlCIIVAVentaBaseImp"
        CType(Me.jsgBases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
