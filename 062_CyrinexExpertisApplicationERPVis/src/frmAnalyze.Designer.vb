Imports Cyrinex.Expertis.Engine.UI
Partial Class frmAnalyze
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Public WithEvents frmRetrasos As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblDias As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents grdOFs As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents lblPorcentage As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents grdPeriodos As Cyrinex.Expertis.Engine.UI.Grid
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim grdOFs_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdPeriodos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAnalyze))
        Me.frmRetrasos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.grdOFs = New Cyrinex.Expertis.Engine.UI.Grid
        Me.lblDias = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorcentage = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.grdPeriodos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.frmRetrasos.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.grdOFs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.grdPeriodos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmRetrasos
        '
        Me.frmRetrasos.Controls.Add(Me.Frame1)
        Me.frmRetrasos.Controls.Add(Me.lblDias)
        Me.frmRetrasos.Controls.Add(Me.lblPorcentage)
        Me.frmRetrasos.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmRetrasos.Location = New System.Drawing.Point(0, 0)
        Me.frmRetrasos.Name = "frmRetrasos"
        Me.frmRetrasos.Size = New System.Drawing.Size(824, 264)
        Me.frmRetrasos.TabIndex = 0
        Me.frmRetrasos.TabStop = False
        Me.frmRetrasos.Text = "Retrasos"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.grdOFs)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame1.Location = New System.Drawing.Point(3, 93)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(818, 168)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "OF's Retrasadas"
        '
        'grdOFs
        '
        Me.grdOFs.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdOFs.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdOFs.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdOFs.ColumnAutoResize = True
        grdOFs_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""NOrden""><Caption>Orden</Caption><DataMember>NOrden</DataMember><Key>NOrden</Key><Position>0</Position><Width>298</Width></Column0><Column1 ID=""Retraso""><Caption>Retraso (días)</Caption><DataMember>Retraso</DataMember><FormatString>#0</FormatString><Key>Retraso</Key><Position>1</Position><Width>494</Width></Column1></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.grdOFs.DesignTimeLayout = grdOFs_DesignTimeLayout
        Me.grdOFs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdOFs.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdOFs.EntityName = Nothing
        Me.grdOFs.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdOFs.Location = New System.Drawing.Point(3, 17)
        Me.grdOFs.Name = "grdOFs"
        Me.grdOFs.PrimaryDataFields = Nothing
        Me.grdOFs.SecondaryDataFields = Nothing
        Me.grdOFs.Size = New System.Drawing.Size(812, 148)
        Me.grdOFs.TabIndex = 2
        Me.grdOFs.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grdOFs.ViewName = Nothing
        '
        'lblDias
        '
        Me.lblDias.Location = New System.Drawing.Point(16, 64)
        Me.lblDias.Name = "lblDias"
        Me.lblDias.Size = New System.Drawing.Size(108, 17)
        Me.lblDias.TabIndex = 1
        Me.lblDias.Text = "Media del retraso:"
        '
        'lblPorcentage
        '
        Me.lblPorcentage.Location = New System.Drawing.Point(16, 32)
        Me.lblPorcentage.Name = "lblPorcentage"
        Me.lblPorcentage.Size = New System.Drawing.Size(207, 17)
        Me.lblPorcentage.TabIndex = 0
        Me.lblPorcentage.Text = "Ordenes de Fabricación retrasadas:"
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.grdPeriodos)
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame2.Location = New System.Drawing.Point(0, 264)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(824, 294)
        Me.Frame2.TabIndex = 6
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Pedidos"
        '
        'grdPeriodos
        '
        Me.grdPeriodos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdPeriodos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdPeriodos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdPeriodos.ColumnAutoResize = True
        grdPeriodos_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdPedido""><Caption>IdPedido</Caption><DataMember>IdPedido</DataMember><Key>IdPedido</Key><Position>0</Position><Visible>False</Visible><Width>165</Width></Column0><Column1 ID=""IdLineaPedido""><Caption>IdLineaPedido</Caption><DataMember>IdLineaPedido</DataMember><Key>IdLineaPedido</Key><Position>1</Position><Visible>False</Visible><Width>71</Width></Column1><Column2 ID=""NPedido""><Caption>Pedido</Caption><DataMember>NPedido</DataMember><Key>NPedido</Key><Position>2</Position><Width>98</Width></Column2><Column3 ID=""FechaEntrega""><Caption>Fecha de Entrega</Caption><DataMember>FechaEntrega</DataMember><Key>FechaEntrega</Key><Position>3</Position><Width>117</Width></Column3><Column4 ID=""IdArticulo""><Caption>Artículo</Caption><DataMember>IdArticulo</DataMember><Key>IdArticulo</Key><Position>4</Position><Visible>False</Visible><Width>120</Width></Column4><Column5 ID=""NOrden""><Caption>Orden</Caption><DataMember>NOrden</DataMember><Key>NOrden</Key><Position>5</Position><Width>89</Width></Column5><Column6 ID=""FechaFinOf""><Caption>Fecha Fin OF</Caption><DataMember>FechaFinOf</DataMember><Key>FechaFinOf</Key><Position>6</Position><Width>132</Width></Column6><Column7 ID=""Retraso""><Caption>Retraso (días)</Caption><DataMember>Retraso</DataMember><Key>Retraso</Key><Position>7</Position><Width>133</Width></Column7><Column8 ID=""Cantidad""><Caption>Cantidad</Caption><DataMember>Cantidad</DataMember><Key>Cantidad</Key><Position>8</Position><Width>110</Width></Column8><Column9 ID=""QPedido""><Caption>Cant. Pedido</Caption><DataMember>QPedido</DataMember><Key>QPedido</Key><Position>9</Position><Width>103</Width></Column9></Columns><GroupCondition ID="""" /><Groups Collection=""true""><Group0 ID=""Group0""><ColIndex>4</ColIndex><GroupInterval>Value</GroupInterval></Group0></Groups><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>3</ColIndex></SortKey0></SortKeys></RootTable></GridEXLayoutData>"
        Me.grdPeriodos.DesignTimeLayout = grdPeriodos_DesignTimeLayout
        Me.grdPeriodos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPeriodos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdPeriodos.EntityName = Nothing
        Me.grdPeriodos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdPeriodos.Location = New System.Drawing.Point(3, 17)
        Me.grdPeriodos.Name = "grdPeriodos"
        Me.grdPeriodos.PrimaryDataFields = Nothing
        Me.grdPeriodos.SecondaryDataFields = Nothing
        Me.grdPeriodos.Size = New System.Drawing.Size(818, 274)
        Me.grdPeriodos.TabIndex = 4
        Me.grdPeriodos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grdPeriodos.ViewName = Nothing
        '
        'frmAnalyze
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(824, 558)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.frmRetrasos)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmAnalyze"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Análisis"
        Me.frmRetrasos.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.grdOFs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        CType(Me.grdPeriodos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
