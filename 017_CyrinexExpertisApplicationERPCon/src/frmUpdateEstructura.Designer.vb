<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateEstructura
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

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    'Requerido por el Diseñador de Windows Forms
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUpdateEstructura))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.suspendlayout()
        Me.Panel2.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbAceptar)
        Me.Panel1.Controls.Add(Me.cmbCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 376)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(901, 50)
        Me.Panel1.TabIndex = 0
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Image = CType(resources.GetObject("cmbAceptar.Image"), System.Drawing.Image)
        Me.cmbAceptar.Location = New System.Drawing.Point(640, 13)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(120, 29)
        Me.cmbAceptar.TabIndex = 9
        Me.cmbAceptar.Text = "Aceptar"
        '
        'cmbCancel
        '
        Me.cmbCancel.Image = CType(resources.GetObject("cmbCancel.Image"), System.Drawing.Image)
        Me.cmbCancel.Location = New System.Drawing.Point(776, 13)
        Me.cmbCancel.Name = "cmbCancel"
        Me.cmbCancel.Size = New System.Drawing.Size(118, 29)
        Me.cmbCancel.TabIndex = 8
        Me.cmbCancel.Text = "Cancelar"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(901, 33)
        Me.Panel2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(9, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(570, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sólo se actualizarán aquellas líneas que tengan marcadas la columna de Actualizar." & _
        ""
        '
        'Grid
        '
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""TipoAccion"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & """><ColumnType>Image</ColumnType><DataMember>TipoAccion</DataMember><EditType>NoEdit"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "</EditType><Key>TipoAccion</Key><Position>0</Position><Width>20</Width></Column0><Co"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "lumn1 ID=""IDCaracteristica""><Caption>Característica</Caption><DataMember>IDCaract"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "eristica</DataMember><EditType>NoEdit</EditType><Key>IDCaracteristica</Key><Positi"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "on>1</Position><Width>90</Width></Column1><Column2 ID=""DescCaracteristica""><Capt"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "ion>Desc. Característica</Caption><DataMember>DescCaracteristica</DataMember><Edi"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "tType>NoEdit</EditType><Key>DescCaracteristica</Key><Position>2</Position><Width"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & ">150</Width></Column2><Column3 ID=""IDArticulo""><Caption>Artículo</Caption><DataM"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "ember>IDArticulo</DataMember><EditType>NoEdit</EditType><Key>IDArticulo</Key><Pos"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "ition>3</Position><Width>90</Width></Column3><Column4 ID=""DescArticulo""><Caption"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & ">Desc. Artículo</Caption><DataMember>DescArticulo</DataMember><EditType>NoEdit</Ed"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "itType><Key>DescArticulo</Key><Position>4</Position><Width>126</Width></Column4><"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "Column5 ID=""IDComponente""><Caption>Componente</Caption><DataMember>IDComponente"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "</DataMember><EditType>NoEdit</EditType><Key>IDComponente</Key><Position>5</Posit"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "ion><Width>90</Width></Column5><Column6 ID=""DescComponente""><Caption>Desc. Compo"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "nente</Caption><DataMember>DescComponente</DataMember><EditType>NoEdit</EditType>"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "<Key>DescComponente</Key><Position>6</Position><Width>137</Width></Column6><Colum"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "n7 ID=""IDEstructura""><Caption>Estructura</Caption><DataMember>IDEstructura</Data"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "Member><EditType>NoEdit</EditType><Key>IDEstructura</Key><Position>7</Position><W"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "idth>70</Width></Column7><Column8 ID=""Nivel""><Caption>Nivel</Caption><DataMember"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & ">Nivel</DataMember><EditType>NoEdit</EditType><Key>Nivel</Key><Position>8</Position"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "><Width>40</Width></Column8><Column9 ID=""Actualizar""><Caption>Actualizar</Caption>"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "<ColumnType>CheckBox</ColumnType><DataMember>Actualizar</DataMember><EditType>Ch"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "eckBox</EditType><HeaderAlignment>Center</HeaderAlignment><Key>Actualizar</Key><P"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "osition>9</Position><TextAlignment>Center</TextAlignment><Width>67</Width></Colum"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "n9></Columns><GroupCondition ID="""" /></RootTable><FormatStyles Collection=""true"""
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "><Style0 ID=""fmsArticulo""><BackColor>Info</BackColor><Key>fmsArticulo</Key></Sty"
        GridEXLayout1.LayoutString = GridEXLayout1.LayoutString & "le0></FormatStyles></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EntityName = Nothing
        Me.Grid.Location = New System.Drawing.Point(0, 33)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(901, 343)
        Me.Grid.TabIndex = 3
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = Nothing
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmUpdateEstructura
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(901, 426)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmUpdateEstructura"
        Me.Text = "Actualización de la Estructura"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
