<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmRutaParametro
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

    Friend WithEvents GridRutaParametro As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents CmbCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmOK As Cyrinex.Expertis.Engine.UI.Button
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento    
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.GridRutaParametro = New Cyrinex.Expertis.Engine.UI.Grid
        Me.CmbCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmOK = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.GridRutaParametro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridRutaParametro
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""ID""><Capt" & _
            "ion>ID</Caption><DataMember>ID</DataMember><Key>ID</Key><Position>0</Position><T" & _
            "extAlignment>Far</TextAlignment><Visible>False</Visible></Column0><Column1 ID=""" & _
            "IDRutaOp""><Caption>IDRutaOp</Caption><DataMember>IDRutaOp</DataMember><Key>IDRut" & _
            "aOp</Key><Position>1</Position><TextAlignment>Far</TextAlignment><Visible>False<" & _
            "/Visible></Column1><Column2 ID=""IDParametro""><Caption>Parámetro</Caption><DataM" & _
            "ember>IDParametro</DataMember><Key>IDParametro</Key><Position>2</Position><TextA" & _
            "lignment>Far</TextAlignment><Visible>False</Visible><Width>80</Width></Column2><" & _
            "Column3 ID=""Secuencia""><Caption>Sec.</Caption><DataMember>Secuencia</DataMember" & _
            "><Key>Secuencia</Key><Position>3</Position><TextAlignment>Far</TextAlignment><Wi" & _
            "dth>40</Width></Column3><Column4 ID=""DescParametro""><Caption>Desc. Parámetro</C" & _
            "aption><DataMember>DescParametro</DataMember><Key>DescParametro</Key><Position>4<" & _
            "/Position><TextAlignment>Near</TextAlignment><Width>165</Width></Column4><Column" & _
            "5 ID=""Valor""><Caption>Valor</Caption><DataMember>Valor</DataMember><Key>Valor</" & _
            "Key><Position>5</Position><TextAlignment>Near</TextAlignment></Column5></Columns" & _
            "><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridRutaParametro.DesignTimeLayout = GridEXLayout1
        Me.GridRutaParametro.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridRutaParametro.EntityName = "RutaParametro"
        Me.GridRutaParametro.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridRutaParametro.Location = New System.Drawing.Point(0, 0)
        Me.GridRutaParametro.Name = "GridRutaParametro"
        Me.GridRutaParametro.PrimaryDataFields = Nothing
        Me.GridRutaParametro.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridRutaParametro.RequeryManually = True
        Me.GridRutaParametro.SecondaryDataFields = Nothing
        Me.GridRutaParametro.Size = New System.Drawing.Size(352, 200)
        Me.GridRutaParametro.TabIndex = 0
        Me.GridRutaParametro.Tag = "IdRec=4377:4491:4492:4489:4490:;"
        Me.GridRutaParametro.ViewName = "vFrmMntoActiculoRutaParametro"
        '
        'CmbCancel
        '
        Me.CmbCancel.Location = New System.Drawing.Point(181, 208)
        Me.CmbCancel.Name = "CmbCancel"
        Me.CmbCancel.Size = New System.Drawing.Size(88, 32)
        Me.CmbCancel.TabIndex = 17
        Me.CmbCancel.Text = "&Cancelar"
        '
        'CmOK
        '
        Me.CmOK.Location = New System.Drawing.Point(85, 208)
        Me.CmOK.Name = "CmOK"
        Me.CmOK.Size = New System.Drawing.Size(88, 32)
        Me.CmOK.TabIndex = 16
        Me.CmOK.Text = "&Aceptar"
        '
        'frmRutaParametro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(354, 247)
        Me.Controls.Add(Me.CmbCancel)
        Me.Controls.Add(Me.CmOK)
        Me.Controls.Add(Me.GridRutaParametro)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRutaParametro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parámetros Ruta"
        CType(Me.GridRutaParametro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
