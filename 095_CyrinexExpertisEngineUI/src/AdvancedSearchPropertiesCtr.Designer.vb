Partial Class AdvancedSearchPropertiesCtr
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents grxFields As Grid
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.grxFields = New Grid
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.Panel1.suspendlayout()
        Me.Panel3.suspendlayout()
        CType(Me.grxFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(368, 352)
        Me.Panel1.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.grxFields)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(368, 352)
        Me.Panel3.TabIndex = 1
        '
        'grxFields
        '
        Me.grxFields.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grxFields.AllowCardSizing = False
        Me.grxFields.AllowColumnDrag = False
        Me.grxFields.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grxFields.ColumnAutoResize = True
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Campo""><C" & _
        "aption>Campo</Caption><DataMember>Traslation</DataMember><EditType>NoEdit</EditT" & _
        "ype><FilterEditType>TextBox</FilterEditType><Key>Campo</Key><Position>0</Positio" & _
        "n><Width>278</Width></Column0><Column1 ID=""Filtrar""><Caption>Filtrar</Caption><" & _
        "ColumnType>CheckBox</ColumnType><DataMember>FilterCriteria</DataMember><EditType" & _
        ">CheckBox</EditType><Key>Filtrar</Key><Position>1</Position><Width>40</Width></" & _
        "Column1><Column2 ID=""Resultado""><Caption>Resultado</Caption><ColumnType>CheckBo" & _
        "x</ColumnType><DataMember>FilterResult</DataMember><EditType>CheckBox</EditType>" & _
        "<Key>Resultado</Key><Position>2</Position><Width>48</Width></Column2><Column3 ID" & _
        "=""Field""><Caption>Field</Caption><DataMember>Field</DataMember><Key>Field</Key" & _
        "><Position>3</Position><Visible>False</Visible></Column3><Column4 ID=""IdCampo""" & _
        "><Caption>IdCampo</Caption><DataMember>IdCampo</DataMember><Key>IdCampo</Key><Po" & _
        "sition>4</Position><Visible>False</Visible></Column4><Column5 ID=""IdEntidad""><C" & _
        "aption>IdEntidad</Caption><DataMember>IdEntidad</DataMember><Key>IdEntidad</Key>" & _
        "<Position>5</Position><Visible>False</Visible></Column5><Column6 ID=""Order""><Ca" & _
        "ption>Order</Caption><DataMember>Order</DataMember><Key>Order</Key><Position>6</" & _
        "Position><Visible>False</Visible></Column6></Columns><GroupCondition ID="""" /><S" & _
        "ortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>0</ColIndex></Sort" & _
        "Key0></SortKeys></RootTable></GridEXLayoutData>"
        Me.grxFields.DesignTimeLayout = GridEXLayout1
        Me.grxFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxFields.EntityName = Nothing
        Me.grxFields.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.grxFields.Location = New System.Drawing.Point(0, 0)
        Me.grxFields.Name = "grxFields"
        Me.grxFields.PrimaryDataFields = Nothing
        Me.grxFields.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[Default]
        Me.grxFields.SecondaryDataFields = Nothing
        Me.grxFields.Size = New System.Drawing.Size(368, 352)
        Me.grxFields.TabIndex = 8
        Me.grxFields.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxFields.ViewName = Nothing
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.Id = New System.Guid("68dadb17-81e1-4aa7-a65d-6118527cd3f9")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 0)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.TabIndex = 0
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.TabIndex = 0
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.TabIndex = 0
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(368, 0)
        Me.TopRebar1.TabIndex = 0
        '
        'AdvancedSearchPropertiesCtr
        '
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "AdvancedSearchPropertiesCtr"
        Me.Size = New System.Drawing.Size(368, 352)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.grxFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
End Class
