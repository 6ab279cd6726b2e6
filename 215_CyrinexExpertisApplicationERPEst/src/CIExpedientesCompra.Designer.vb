Partial Class CIExpedientesCompra
    Inherits EstFacCom

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        '
        'FilterPanel
        '
        Me.FilterPanel.Name = "FilterPanel"
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""NFactura"">" & _
        "<Caption>Nº Factura</Caption><DataMember>NFactura</DataMember><Key>NFactura</Key" & _
        "><Position>0</Position><TextAlignment>Near</TextAlignment><Width>87</Width></Col" & _
        "umn0><Column1 ID=""IDProveedor""><Caption>Proveedor</Caption><DataMember>IDProvee" & _
        "dor</DataMember><Key>IDProveedor</Key><Position>1</Position><TextAlignment>Near<" & _
        "/TextAlignment><Visible>False</Visible></Column1><Column2 ID=""DescProveedor""><C" & _
        "aption>Desc. Proveedor</Caption><DataMember>DescProveedor</DataMember><Key>DescP" & _
        "roveedor</Key><Position>2</Position><TextAlignment>Near</TextAlignment><Width>13" & _
        "3</Width></Column2><Column3 ID=""FechaFactura""><Caption>Fecha Factura</Caption><" & _
        "DataMember>FechaFactura</DataMember><EditTarget>Text</EditTarget><FormatString>d" & _
        "d/MM/yy</FormatString><Key>FechaFactura</Key><Position>3</Position><TextAlignmen" & _
        "t>Near</TextAlignment><Width>80</Width></Column3><Column4 ID=""ImpLineas""><Capti" & _
        "on>Imp. Líneas</Caption><DataMember>ImpLineas</DataMember><EditTarget>Text</Edit" & _
        "Target><Key>ImpLineas</Key><Position>4</Position><TextAlignment>Far</TextAlignme" & _
        "nt><Width>87</Width></Column4><Column5 ID=""BaseImponible""><Caption>Base Imponib" & _
        "le</Caption><DataMember>BaseImponible</DataMember><EditTarget>Text</EditTarget><" & _
        "Key>BaseImponible</Key><Position>5</Position><TextAlignment>Far</TextAlignment><" & _
        "Width>87</Width></Column5><Column6 ID=""ImpIva""><Caption>Imp. IVA</Caption><Data" & _
        "Member>ImpIva</DataMember><EditTarget>Text</EditTarget><Key>ImpIva</Key><Positio" & _
        "n>6</Position><TextAlignment>Far</TextAlignment><Width>87</Width></Column6><Colum" & _
        "n7 ID=""ImpTotal""><Caption>Imp. Total</Caption><DataMember>ImpTotal</DataMember>" & _
        "<EditTarget>Text</EditTarget><Key>ImpTotal</Key><Position>7</Position><TextAlignm" & _
        "ent>Far</TextAlignment><Width>87</Width></Column7><Column8 ID=""IDZona""><Caption" & _
        ">Zona</Caption><DataMember>IDZona</DataMember><Key>IDZona</Key><Position>8</Posit" & _
        "ion><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column8><Column" & _
        "9 ID=""IDMercado""><Caption>Mercado</Caption><DataMember>IDMercado</DataMember><K" & _
        "ey>IDMercado</Key><Position>9</Position><TextAlignment>Near</TextAlignment><Visib" & _
        "le>False</Visible></Column9><Column10 ID=""Estado""><Caption>Estado</Caption><Dat" & _
        "aMember>Estado</DataMember><Key>Estado</Key><Position>10</Position><TextAlignmen" & _
        "t>Far</TextAlignment><Visible>False</Visible></Column10><Column11 ID=""ImpDtoFact" & _
        "ura""><Caption>Imp. Dto. Factura</Caption><DataMember>ImpDtoFactura</DataMember><" & _
        "EditTarget>Text</EditTarget><Key>ImpDtoFactura</Key><Position>11</Position><Text" & _
        "Alignment>Far</TextAlignment><Visible>False</Visible></Column11><Column12 ID=""Im" & _
        "pDpp""><Caption>Imp. Dpp.</Caption><DataMember>ImpDpp</DataMember><EditTarget>Tex" & _
        "t</EditTarget><Key>ImpDpp</Key><Position>12</Position><TextAlignment>Far</TextAli" & _
        "gnment><Visible>False</Visible></Column12><Column13 ID=""IdContador""><Caption>Co" & _
        "ntador</Caption><DataMember>IdContador</DataMember><Key>IdContador</Key><Position" & _
        ">13</Position><TextAlignment>Near</TextAlignment><Width>60</Width></Column13><Col" & _
        "umn14 ID=""IdFactura""><Caption>IdFactura</Caption><DataMember>IdFactura</DataMemb" & _
        "er><Key>IdFactura</Key><Position>14</Position><TextAlignment>Near</TextAlignment>" & _
        "<Visible>False</Visible></Column14></Columns><GroupCondition ID="""" /></RootTable" & _
        "></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IdFactura"
        Me.Grid.Name = "Grid"
        Me.Grid.SecondaryDataFields = "IdFactura"
        Me.Grid.UseCheck = True
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(256, 26)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'CIExpedientesCompra
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(816, 509)
        Me.KeyField = "IdFactura"
        Me.Name = "CIExpedientesCompra"
        Me.UseCheck = True
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
