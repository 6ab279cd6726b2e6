Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Partial Public Class MntoSituacionDetalle
    Inherits GridMnto

    'Descartar invalidaciones de formulario a dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GridDetalle As Grid
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.GridDetalle = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter1 = New System.Windows.Forms.Splitter
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdSituacion"">" & _
            "<Caption>Código</Caption><DataMember>IdSituacion</DataMember><Key>IdSituacion</Ke" & _
            "y><Position>0</Position><Width>47</Width></Column0><Column1 ID=""DescSituacion""" & _
            "><Caption>Situación</Caption><DataMember>DescSituacion</DataMember><Key>DescSitu" & _
            "acion</Key><Position>1</Position><Width>129</Width></Column1><Column2 ID=""Estad" & _
            "o""><Caption>Estado</Caption><DataMember>Estado</DataMember><Key>Estado</Key><Po" & _
            "sition>2</Position><Width>62</Width></Column2><Column3 ID=""Predeterminado""><Ca" & _
            "ption>Predeterminado</Caption><ColumnType>CheckBox</ColumnType><DataMember>Prede" & _
            "terminado</DataMember><EditType>CheckBox</EditType><HeaderAlignment>Center</Head" & _
            "erAlignment><Key>Predeterminado</Key><Position>3</Position><TextAlignment>Center" & _
            "</TextAlignment><Width>80</Width></Column3><Column4 ID=""Candidato""><Caption>Can" & _
            "didato</Caption><ColumnType>CheckBox</ColumnType><DataMember>Candidato</DataMember" & _
            "><EditType>CheckBox</EditType><HeaderAlignment>Center</HeaderAlignment><Key>Cand" & _
            "idato</Key><Position>4</Position><TextAlignment>Center</TextAlignment><Width>57<" & _
            "/Width></Column4></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutDa" & _
            "ta>"
        Me.Grid.DesignTimeLayout = GridEXLayout3
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHSituacion"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(395, 458)
        Me.Grid.ViewName = "vMntoRHSituacion"
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.GridDetalle)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(768, 458)
        Me.MainPanel.Controls.SetChildIndex(Me.GridDetalle, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Splitter1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(800, 24)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'GridDetalle
        '
        GridEXLayout4.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdSituacio" & _
            "nDetalle""><Caption>Código</Caption><DataMember>IdSituacionDetalle</DataMember><K" & _
            "ey>IdSituacionDetalle</Key><Position>0</Position><Width>53</Width></Column0><Col" & _
            "umn1 ID=""DescSituacionDetalle""><Caption>Detalle</Caption><DataMember>DescSitua" & _
            "cionDetalle</DataMember><Key>DescSituacionDetalle</Key><Position>1</Position><Wi" & _
            "dth>154</Width></Column1><Column2 ID=""Estado""><Caption>Estado</Caption><DataMe" & _
            "mber>Estado</DataMember><Key>Estado</Key><Position>2</Position><Width>64</Width>" & _
            "</Column2><Column3 ID=""Predeterminado""><Caption>Predeterminado</Caption><Column" & _
            "Type>CheckBox</ColumnType><DataMember>Predeterminado</DataMember><EditType>Check" & _
            "Box</EditType><HeaderAlignment>Center</HeaderAlignment><Key>Predeterminado</Key>" & _
            "<Position>3</Position><TextAlignment>Center</TextAlignment><Width>108</Width></C" & _
            "olumn3></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridDetalle.DesignTimeLayout = GridEXLayout4
        Me.GridDetalle.Dock = System.Windows.Forms.DockStyle.Right
        Me.GridDetalle.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridDetalle.EntityName = "RHSituacionDetalle"
        Me.GridDetalle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridDetalle.Location = New System.Drawing.Point(400, 0)
        Me.GridDetalle.Name = "GridDetalle"
        Me.GridDetalle.PrimaryDataFields = Nothing
        Me.GridDetalle.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridDetalle.SecondaryDataFields = Nothing
        Me.GridDetalle.Size = New System.Drawing.Size(368, 458)
        Me.GridDetalle.TabIndex = 1
        Me.GridDetalle.ViewName = "vMntoRHSituacionDetalle"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(395, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 458)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'MntoSituacionDetalle
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(800, 542)
        Me.EntityName = "RHSituacion"
        Me.Name = "MntoSituacionDetalle"
        Me.NavigationFields = "IdSituacion"
        Me.Text = "MntoSituacionDetalle"
        Me.ViewName = "vMntoRHSituacion"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDetalle, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
