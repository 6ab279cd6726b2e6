<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TipoOferta
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    ' Nota: el Diseñador de Windows Forms requiere el siguiente procedimiento
    ' Se puede modificar usando el Diseñador de Windows Forms.  
    ' No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(656, 24)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(648, 338)
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Caption>Grid</Caption><Columns Collection=""true"">" & _
            "<Column0 ID=""IDTipoOfertaComercial""><Caption>Código</Caption><DataMember>IDTipoO" & _
            "fertaComercial</DataMember><Key>IDTipoOfertaComercial</Key><Position>0</Position" & _
            "><Width>83</Width></Column0><Column1 ID=""DescTipoOferta""><Caption>Descripción</" & _
            "Caption><DataMember>DescTipoOferta</DataMember><Key>DescTipoOferta</Key><Position" & _
            ">1</Position><Width>174</Width></Column1><Column2 ID=""ActualizarCliente""><Capti" & _
            "on>Actualizar cliente</Caption><ColumnType>CheckBox</ColumnType><DataMember>Actua" & _
            "lizarCliente</DataMember><EditType>CheckBox</EditType><Key>ActualizarCliente</Key" & _
            "><Position>2</Position></Column2><Column3 ID=""LanzarCompra""><Caption>Lanzar comp" & _
            "ra</Caption><ColumnType>CheckBox</ColumnType><DataMember>LanzarCompra</DataMember>" & _
            "<EditType>CheckBox</EditType><Key>LanzarCompra</Key><Position>3</Position></Colum" & _
            "n3><Column4 ID=""LanzarVenta""><Caption>Lanzar venta</Caption><ColumnType>CheckBox" & _
            "</ColumnType><DataMember>LanzarVenta</DataMember><EditType>CheckBox</EditType><Ke" & _
            "y>LanzarVenta</Key><Position>4</Position></Column4></Columns><GroupCondition ID=""" & _
            """ /><Key>Grid</Key></RootTable></GridEXLayoutData>"

        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "OfertaComercialTipo"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(648, 338)
        Me.Grid.ViewName = "vFrmOfertaComercialTipo"
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(656, 422)
        Me.EntityName = "OfertaComercialTipo"
        Me.Name = "TipoOferta"
        Me.NavigationFields = "IDTipoOfertaComercial"
        Me.ViewName = "vFrmOfertaComercialTipo"
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
