Partial Public Class MntoHistProg
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents FwiIDPrograma As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDPrograma As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDUsuario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDUsuario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.FwiIDPrograma = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiIDPrograma = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIDUsuario = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiIDUsuario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIDFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiIDFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiIDProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiIDArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdLineaPro" & _
            "grama""><Caption>IdLineaPrograma</Caption><DataMember>IdLineaPrograma</DataMember>" & _
            "<Key>IdLineaPrograma</Key><Position>0</Position><TextAlignment>Far</TextAlignment" & _
            "><Visible>False</Visible></Column0><Column1 ID=""IDProveedor""><Caption>Proveedo" & _
            "r</Caption><DataMember>IDProveedor</DataMember><Key>IDProveedor</Key><Position>1" & _
            "</Position><TextAlignment>Near</TextAlignment><Width>53</Width></Column1><Column" & _
            "2 ID=""DescProveedor""><Caption>Desc. Proveedor</Caption><DataMember>DescProveedo" & _
            "r</DataMember><Key>DescProveedor</Key><Position>2</Position><TextAlignment>Near<" & _
            "/TextAlignment></Column2><Column3 ID=""IDArticulo""><Caption>Artículo</Caption><D" & _
            "ataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>3</Position><Tex" & _
            "tAlignment>Near</TextAlignment><Width>67</Width></Column3><Column4 ID=""DescArtic" & _
            "ulo""><Caption>Desc Artículo</Caption><DataMember>DescArticulo</DataMember><Key>D" & _
            "escArticulo</Key><Position>4</Position><TextAlignment>Near</TextAlignment></Colum" & _
            "n4><Column5 ID=""IDFamilia""><Caption>Familia</Caption><DataMember>IDFamilia</Data" & _
            "Member><Key>IDFamilia</Key><Position>5</Position><TextAlignment>Near</TextAlignme" & _
            "nt><Width>47</Width></Column5><Column6 ID=""IdPrograma""><Caption>Programa</Captio" & _
            "n><DataMember>IdPrograma</DataMember><Key>IdPrograma</Key><Position>6</Position><" & _
            "TextAlignment>Near</TextAlignment><Width>67</Width></Column6><Column7 ID=""Cantid" & _
            "adAntigua""><Caption>Cantidad Antigua</Caption><DataMember>CantidadAntigua</DataMe" & _
            "mber><Key>CantidadAntigua</Key><Position>7</Position><TextAlignment>Far</TextAlig" & _
            "nment><Width>73</Width></Column7><Column8 ID=""CantidadNueva""><Caption>Cantidad " & _
            "Nueva</Caption><DataMember>CantidadNueva</DataMember><Key>CantidadNueva</Key><Pos" & _
            "ition>8</Position><TextAlignment>Far</TextAlignment><Width>73</Width></Column8><C" & _
            "olumn9 ID=""ModificacionCantidades""><Caption>Modif. Cantidades</Caption><DataMem" & _
            "ber>ModificacionCantidades</DataMember><Key>ModificacionCantidades</Key><Position" & _
            ">9</Position><TextAlignment>Far</TextAlignment><Width>87</Width></Column9><Column" & _
            "10 ID=""FechaEntregaAntigua""><Caption>F.Entrega Antigua</Caption><DataMember>Fech" & _
            "aEntregaAntigua</DataMember><Key>FechaEntregaAntigua</Key><Position>10</Position>" & _
            "<TextAlignment>Near</TextAlignment><Width>87</Width></Column10><Column11 ID=""Fec" & _
            "haEntregaNueva""><Caption>F.Entrega Nueva</Caption><DataMember>FechaEntregaNueva<" & _
            "/DataMember><Key>FechaEntregaNueva</Key><Position>11</Position><TextAlignment>Nea" & _
            "r</TextAlignment><Width>87</Width></Column11><Column12 ID=""AlteracionFecha""><Ca" & _
            "ption>Alter. Fecha</Caption><DataMember>AlteracionFecha</DataMember><Key>Alteraci" & _
            "onFecha</Key><Position>12</Position><TextAlignment>Far</TextAlignment><Width>67</" & _
            "Width></Column12><Column13 ID=""FechaCreacionAudi""><Caption>FechaCreacionAudi</Ca" & _
            "ption><DataMember>FechaCreacionAudi</DataMember><Key>FechaCreacionAudi</Key><Posi" & _
            "tion>13</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Co" & _
            "lumn13><Column14 ID=""FechaModificacionAudi""><Caption>F. Modificación</Caption><" & _
            "DataMember>FechaModificacionAudi</DataMember><Key>FechaModificacionAudi</Key><Pos" & _
            "ition>14</Position><TextAlignment>Near</TextAlignment><Width>80</Width></Column14" & _
            "><Column15 ID=""UsuarioAudi""><Caption>Usuario</Caption><DataMember>UsuarioAudi</D" & _
            "ataMember><Key>UsuarioAudi</Key><Position>15</Position><TextAlignment>Near</TextA" & _
            "lignment><Width>47</Width></Column15></Columns><GroupCondition ID="""" /></RootTab" & _
            "le></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
        Me.Grid.EntityName = "HistProgramaCompra"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IdhistProg"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(688, 327)
        Me.Grid.UpdateMode = CType(1, Janus.Windows.GridEX.UpdateMode)
        Me.Grid.ViewName = "vFrmHistProgCompra"
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblFwiIDPrograma)
        Me.FilterPanel.Controls.Add(Me.FwiIDPrograma)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDUsuario)
        Me.FilterPanel.Controls.Add(Me.FwiIDUsuario)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDFamilia)
        Me.FilterPanel.Controls.Add(Me.FwiIDFamilia)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDProveedor)
        Me.FilterPanel.Controls.Add(Me.FwiIDProveedor)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDArticulo)
        Me.FilterPanel.Controls.Add(Me.FwiIDArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 327)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(688, 96)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 327)
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(688, 423)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 423)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        Me.Menubar.Size = New System.Drawing.Size(81, 26)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(210, 26)
        '
        'FwiIDPrograma
        '
        Me.FwiIDPrograma.EntityName = "ProgramaCompraCabecera"
        Me.FwiIDPrograma.Location = New System.Drawing.Point(544, 25)
        Me.FwiIDPrograma.Name = "FwiIDPrograma"
        Me.FwiIDPrograma.PrimaryDataFields = "IDPrograma"
        Me.FwiIDPrograma.SecondaryDataFields = "IDPrograma"
        Me.FwiIDPrograma.Size = New System.Drawing.Size(93, 21)
        Me.FwiIDPrograma.TabIndex = 6
        Me.FwiIDPrograma.ViewName = "tbProgramaCompraCabecera"
        '
        'lblFwiIDPrograma
        '
        Me.lblFwiIDPrograma.Location = New System.Drawing.Point(480, 27)
        Me.lblFwiIDPrograma.Name = "lblFwiIDPrograma"
        Me.lblFwiIDPrograma.Size = New System.Drawing.Size(59, 17)
        Me.lblFwiIDPrograma.TabIndex = 0
        Me.lblFwiIDPrograma.Text = "Programa"
        '
        'FwiIDUsuario
        '
        Me.FwiIDUsuario.EntityName = "HistProgramaCompra"
        Me.FwiIDUsuario.Location = New System.Drawing.Point(321, 59)
        Me.FwiIDUsuario.Name = "FwiIDUsuario"
        Me.FwiIDUsuario.PrimaryDataFields = "UsuarioAudi"
        Me.FwiIDUsuario.SecondaryDataFields = "UsuarioAudi"
        Me.FwiIDUsuario.Size = New System.Drawing.Size(93, 21)
        Me.FwiIDUsuario.TabIndex = 5
        Me.FwiIDUsuario.ViewName = "tbHistProgramaCompra"
        '
        'lblFwiIDUsuario
        '
        Me.lblFwiIDUsuario.Location = New System.Drawing.Point(272, 61)
        Me.lblFwiIDUsuario.Name = "lblFwiIDUsuario"
        Me.lblFwiIDUsuario.Size = New System.Drawing.Size(47, 17)
        Me.lblFwiIDUsuario.TabIndex = 7
        Me.lblFwiIDUsuario.Text = "Usuario"
        '
        'FwiIDFamilia
        '
        Me.FwiIDFamilia.EntityName = "Familia"
        Me.FwiIDFamilia.Location = New System.Drawing.Point(321, 25)
        Me.FwiIDFamilia.Name = "FwiIDFamilia"
        Me.FwiIDFamilia.PrimaryDataFields = "IDFamilia"
        Me.FwiIDFamilia.SecondaryDataFields = "IDFamilia"
        Me.FwiIDFamilia.Size = New System.Drawing.Size(93, 21)
        Me.FwiIDFamilia.TabIndex = 4
        Me.FwiIDFamilia.ViewName = "tbMaestroFamilia"
        '
        'lblFwiIDFamilia
        '
        Me.lblFwiIDFamilia.Location = New System.Drawing.Point(272, 27)
        Me.lblFwiIDFamilia.Name = "lblFwiIDFamilia"
        Me.lblFwiIDFamilia.Size = New System.Drawing.Size(45, 17)
        Me.lblFwiIDFamilia.TabIndex = 9
        Me.lblFwiIDFamilia.Text = "Familia"
        '
        'FwiIDProveedor
        '
        Me.FwiIDProveedor.EntityName = "ArticuloProveedor"
        Me.FwiIDProveedor.Location = New System.Drawing.Point(72, 59)
        Me.FwiIDProveedor.Name = "FwiIDProveedor"
        Me.FwiIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.Size = New System.Drawing.Size(96, 21)
        Me.FwiIDProveedor.TabIndex = 3
        Me.FwiIDProveedor.ViewName = "tbArticuloProveedor"
        '
        'lblFwiIDProveedor
        '
        Me.lblFwiIDProveedor.Location = New System.Drawing.Point(8, 61)
        Me.lblFwiIDProveedor.Name = "lblFwiIDProveedor"
        Me.lblFwiIDProveedor.Size = New System.Drawing.Size(62, 17)
        Me.lblFwiIDProveedor.TabIndex = 11
        Me.lblFwiIDProveedor.Text = "Proveedor"
        '
        'FwiIDArticulo
        '
        Me.FwiIDArticulo.EntityName = "Articulo"
        Me.FwiIDArticulo.Location = New System.Drawing.Point(72, 25)
        Me.FwiIDArticulo.Name = "FwiIDArticulo"
        Me.FwiIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.FwiIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.FwiIDArticulo.Size = New System.Drawing.Size(96, 21)
        Me.FwiIDArticulo.TabIndex = 2
        Me.FwiIDArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblFwiIDArticulo
        '
        Me.lblFwiIDArticulo.Location = New System.Drawing.Point(8, 27)
        Me.lblFwiIDArticulo.Name = "lblFwiIDArticulo"
        Me.lblFwiIDArticulo.Size = New System.Drawing.Size(47, 17)
        Me.lblFwiIDArticulo.TabIndex = 13
        Me.lblFwiIDArticulo.Text = "Artículo"
        '
        'MntoHistProg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "HistProgramaCompra"
        Me.KeyField = "IdhistProg"
        Me.Name = "MntoHistProg"
        Me.ViewName = "vFrmHistProgCompra"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
