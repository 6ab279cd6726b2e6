<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIvas
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

  'Requerido por el Diseñador de Windows Forms
  Private components As System.ComponentModel.IContainer

  Friend WithEvents jsgBases As Cyrinex.Expertis.Engine.UI.Grid

  'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
  'Se puede modificar usando el Diseñador de Windows Forms.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
    Me.jsgBases = New Cyrinex.Expertis.Engine.UI.Grid()
    CType(Me.jsgBases, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'jsgBases
    '
    Me.jsgBases.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
    Me.jsgBases.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
    Me.jsgBases.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
    GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDTipoIva""><Caption>Tipo Iva</Caption><DataMember>IDTipoIva</DataMember><Key>IDTipoIva</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Width>53</Width></Column0><Column1 ID=""DescTipoIva""><Caption>Desc. Tipo Iva</Caption><DataMember>DescTipoIva</DataMember><Key>DescTipoIva</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Width>133</Width></Column1><Column2 ID=""BaseImponible""><Caption>Base Imponible</Caption><DataMember>BaseImponible</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>BaseImponible</Key><Position>2</Position><TextAlignment>Far</TextAlignment><Width>80</Width></Column2><Column3 ID=""BaseImponibleA""><Caption>Base Imponible A</Caption><DataMember>BaseImponibleA</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>BaseImponibleA</Key><Position>3</Position><TextAlignment>Far</TextAlignment><Width>80</Width></Column3><Column4 ID=""ImpIva""><Caption>Imp. Iva</Caption><DataMember>ImpIva</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>ImpIva</Key><Position>4</Position><TextAlignment>Far</TextAlignment><Width>80</Width></Column4><Column5 ID=""ImpIvaA""><Caption>Imp. Iva A</Caption><DataMember>ImpIvaA</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>ImpIvaA</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Width>80</Width></Column5><Column6 ID=""ImpIntrastat""><Caption>Imp. Intrastat</Caption><DataMember>ImpIntrastat</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>ImpIntrastat</Key><Position>6</Position><TextAlignment>Far</TextAlignment><Width>80</Width></Column6><Column7 ID=""ImpIntrastatA""><Caption>Imp. Intrastat A</Caption><DataMember>ImpIntrastatA</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>ImpIntrastatA</Key><Position>7</Position><TextAlignment>Far</TextAlignment><Width>80</Width></Column7><Column8 ID=""IDFactura""><Caption>IDFactura</Caption><DataMember>IDFactura</DataMember><Key>IDFactura</Key><Position>8</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column8></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
    Me.jsgBases.DesignTimeLayout = GridEXLayout1
    Me.jsgBases.Dock = System.Windows.Forms.DockStyle.Fill
    Me.jsgBases.EntityName = ""
    Me.jsgBases.Location = New System.Drawing.Point(0, 0)
    Me.jsgBases.Name = "jsgBases"
    Me.jsgBases.PrimaryDataFields = ""
    Me.jsgBases.SecondaryDataFields = ""
    Me.jsgBases.Size = New System.Drawing.Size(688, 221)
    Me.jsgBases.TabIndex = 0
    Me.jsgBases.Tag = "IdRec=404:240:127:757:430:751:915:916:367;"
    Me.jsgBases.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.jsgBases.ViewName = ""
    '
    'frmIvas
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(688, 221)
    Me.Controls.Add(Me.jsgBases)
    Me.Name = "frmIvas"
    Me.NavigationFields = ""
    Me.Text = "Facturas Compra Bases Imponibles"
    CType(Me.jsgBases, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
