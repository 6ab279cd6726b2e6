Partial Friend Class CountersWindow
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents CountersGrid As Janus.Windows.GridEX.GridEX

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim layout_CountersGrid As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.CountersGrid = New Janus.Windows.GridEX.GridEX()
        CType(Me.CountersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CountersGrid
        '
        Me.CountersGrid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.CountersGrid.ColumnAutoResize = True
        Me.CountersGrid.ColumnHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        layout_CountersGrid.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDContador""><Caption>Contador</Caption><DataMember>IDContador</DataMember><Key>IDContador</Key><Position>0</Position><Width>75</Width></Column0><Column1 ID=""DescContador""><Caption>DescContador</Caption><DataMember>DescContador</DataMember><Key>DescContador</Key><Position>1</Position><Width>199</Width></Column1><Column2 ID=""Contador""><Caption>Contador</Caption><DataMember>Contador</DataMember><Key>Contador</Key><Position>2</Position><Width>75</Width><CellStyle><TextAlignment>Far</TextAlignment></CellStyle></Column2><Column3 ID=""Predeterminado""><Caption>Predeterminado</Caption><ColumnType>CheckBox</ColumnType><DataMember>Predeterminado</DataMember><EditType>CheckBox</EditType><Key>Predeterminado</Key><Position>3</Position><Width>49</Width></Column3></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.CountersGrid.DesignTimeLayout = layout_CountersGrid
        Me.CountersGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CountersGrid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.[Regular]
        Me.CountersGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountersGrid.GroupByBoxVisible = False
        Me.CountersGrid.Location = New System.Drawing.Point(0, 0)
        Me.CountersGrid.Name = "CountersGrid"
        Me.CountersGrid.Size = New System.Drawing.Size(402, 104)
        Me.CountersGrid.TabIndex = 0
        '
        'CountersWindow
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(402, 104)
        Me.Controls.Add(Me.CountersGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "CountersWindow"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CountersWindow"
        CType(Me.CountersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
