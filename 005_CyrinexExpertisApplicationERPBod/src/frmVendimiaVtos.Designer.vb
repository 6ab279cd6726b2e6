Partial Class frmVendimiaVtos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents Grid1 As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim grid1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Grid1 = New Cyrinex.Expertis.Engine.UI.Grid
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid1
        '
        grid1_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Caption>Grid1</Caption><Columns Collection=""true"">" & _
            "<Column0 ID=""Fecha""><Caption>Fecha</Caption><DataMember>Fecha</DataMember><Defau" & _
            "ltGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType" & _
            "><FormatString>d</FormatString><Key>Fecha</Key><Position>0</Position></Column0><" & _
            "Column1 ID=""DescVto""><Caption>Descripción</Caption><DataMember>DescVto</DataMem" & _
            "ber><Key>DescVto</Key><Position>1</Position></Column1><Column2 ID=""TipoVto""><Ca" & _
            "ption>Tipo</Caption><DataMember>TipoVto</DataMember><Key>TipoVto</Key><Position>" & _
            "2</Position></Column2><Column3 ID=""Facturado""><Caption>Facturado</Caption><Col" & _
            "umnType>CheckBox</ColumnType><DataMember>Facturado</DataMember><EditType>CheckBo" & _
            "x</EditType><Key>Facturado</Key><Position>3</Position></Column3></Columns><Group" & _
            "Condition ID="""" /><Key>Grid1</Key><SortKeys Collection=""true""><SortKey0 ID=""Sor" & _
            "tKey0""><ColIndex>0</ColIndex></SortKey0></SortKeys></RootTable></GridEXLayoutDat" & _
            "a>"
        Me.Grid1.DesignTimeLayout = grid1_DesignTimeLayout
        Me.Grid1.EntityName = "BdgVendimiaVto"
        Me.Grid1.Location = New System.Drawing.Point(0, 0)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.PrimaryDataFields = "Vendimia"
        Me.Grid1.SecondaryDataFields = "Vendimia"
        Me.Grid1.Size = New System.Drawing.Size(480, 224)
        Me.Grid1.TabIndex = 0
        Me.Grid1.ViewName = "tbBdgVendimiaVto"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(146, 232)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(88, 33)
        Me.cmdAceptar.TabIndex = 7
        Me.cmdAceptar.Text = "Aceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(247, 232)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(88, 33)
        Me.cmdCancelar.TabIndex = 8
        Me.cmdCancelar.Text = "Cancelar"
        '
        'frmVendimiaVtos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(480, 277)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.Grid1)
        Me.EntityName = "BdgVendimia"
        Me.Name = "frmVendimiaVtos"
        Me.NavigationFields = "Vendimia"
        Me.ViewName = "tbBdgVendimia"
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
