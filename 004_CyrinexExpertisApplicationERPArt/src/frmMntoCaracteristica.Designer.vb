<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMntoCaracteristica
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
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFwiIDFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents jngCaracteristica As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents txtIDFamilia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ulDescFamilia As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.ulDescFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblFwiIDFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtIDFamilia = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.jngCaracteristica = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.Panel1.suspendlayout()
        Me.Panel2.suspendlayout()
        CType(Me.jngCaracteristica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Controls.Add(Me.CmbAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 253)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(488, 56)
        Me.Panel1.TabIndex = 2
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(250, 12)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(84, 32)
        Me.cmbCancelar.TabIndex = 7
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CmbAceptar.Location = New System.Drawing.Point(154, 12)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(84, 32)
        Me.CmbAceptar.TabIndex = 6
        Me.CmbAceptar.Text = "Aceptar"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ulDescFamilia)
        Me.Panel2.Controls.Add(Me.lblFwiIDFamilia)
        Me.Panel2.Controls.Add(Me.txtIDFamilia)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(488, 40)
        Me.Panel2.TabIndex = 19
        '
        'ulDescFamilia
        '
        Me.ulDescFamilia.Location = New System.Drawing.Point(159, 9)
        Me.ulDescFamilia.Name = "ulDescFamilia"
        Me.ulDescFamilia.Size = New System.Drawing.Size(323, 21)
        Me.ulDescFamilia.TabIndex = 22
        '
        'lblFwiIDFamilia
        '
        Me.lblFwiIDFamilia.Location = New System.Drawing.Point(11, 9)
        Me.lblFwiIDFamilia.Name = "lblFwiIDFamilia"
        Me.lblFwiIDFamilia.Size = New System.Drawing.Size(45, 17)
        Me.lblFwiIDFamilia.TabIndex = 20
        Me.lblFwiIDFamilia.Text = "Familia"
        '
        'txtIDFamilia
        '
        Me.txtIDFamilia.Enabled = False
        Me.txtIDFamilia.Location = New System.Drawing.Point(67, 9)
        Me.txtIDFamilia.Name = "txtIDFamilia"
        Me.txtIDFamilia.Size = New System.Drawing.Size(88, 21)
        Me.txtIDFamilia.TabIndex = 19
        '
        'jngCaracteristica
        '
        Me.jngCaracteristica.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCaracteristica", "Caracteristica", "IDCaracteristica", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCaracteristica", "DescCaracteristica")}))})
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDTipo"">" & _
            "<Caption>Tipo</Caption><DataMember>IDTipo</DataMember><Key>IDTipo</Key><Position>" & _
            "0</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible><Width>160" & _
            "</Width></Column0><Column1 ID=""IDFamilia""><Caption>Familia</Caption><DataMember" & _
            ">IDFamilia</DataMember><Key>IDFamilia</Key><Position>1</Position><TextAlignment>" & _
            "Near</TextAlignment><Visible>False</Visible></Column1><Column2 ID=""IDCaracteris" & _
            "tica""><Caption>Característica</Caption><DataMember>IDCaracteristica</DataMember>" & _
            "<Key>IDCaracteristica</Key><Position>2</Position><TextAlignment>Near</TextAlignm" & _
            "ent><Width>94</Width></Column2><Column3 ID=""DescCaracteristica""><Caption>Descr" & _
            "ipción</Caption><DataMember>DescCaracteristica</DataMember><Key>DescCaracteristi" & _
            "ca</Key><Position>3</Position><TextAlignment>Near</TextAlignment><Width>333</Wid" & _
            "th></Column3></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.jngCaracteristica.DesignTimeLayout = GridEXLayout1
        Me.jngCaracteristica.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngCaracteristica.EntityName = Nothing
        Me.jngCaracteristica.Location = New System.Drawing.Point(0, 40)
        Me.jngCaracteristica.Name = "jngCaracteristica"
        Me.jngCaracteristica.PrimaryDataFields = Nothing
        Me.jngCaracteristica.SecondaryDataFields = Nothing
        Me.jngCaracteristica.Size = New System.Drawing.Size(488, 213)
        Me.jngCaracteristica.TabIndex = 20
        Me.jngCaracteristica.ViewName = Nothing
        '
        'frmMntoCaracteristica
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(488, 309)
        Me.Controls.Add(Me.jngCaracteristica)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmMntoCaracteristica"
        Me.Text = "Mantenimiento Características"
        Me.Panel1.resumelayout(False)
        Me.Panel2.resumelayout(False)
        CType(Me.jngCaracteristica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
