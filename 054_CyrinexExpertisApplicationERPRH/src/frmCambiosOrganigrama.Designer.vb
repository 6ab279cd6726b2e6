Partial Class frmCambiosOrganigrama
#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulDescNuevaDependencia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FraSeleccion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvIDOperarioPersonasDependientes = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.rbtGrid = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtCambioOperario = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtMismoOperario = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.AdvIDDependeDeNew = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblNuevaDependencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.lblDescOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlBotones.suspendlayout()
        Me.pnlTop.suspendlayout()
        Me.FraSeleccion.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.cmbCancelar)
        Me.pnlBotones.Controls.Add(Me.CmbAceptar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 342)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(423, 40)
        Me.pnlBotones.TabIndex = 51
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(215, 6)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 63
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(115, 6)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 62
        Me.CmbAceptar.Text = "Aceptar"
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.lblDescOperario)
        Me.pnlTop.Controls.Add(Me.ulDescNuevaDependencia)
        Me.pnlTop.Controls.Add(Me.FraSeleccion)
        Me.pnlTop.Controls.Add(Me.AdvIDDependeDeNew)
        Me.pnlTop.Controls.Add(Me.lblNuevaDependencia)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(423, 160)
        Me.pnlTop.TabIndex = 52
        '
        'ulDescNuevaDependencia
        '
        Me.ulDescNuevaDependencia.Location = New System.Drawing.Point(226, 30)
        Me.ulDescNuevaDependencia.Name = "ulDescNuevaDependencia"
        Me.ulDescNuevaDependencia.Size = New System.Drawing.Size(187, 23)
        Me.ulDescNuevaDependencia.TabIndex = 3
        '
        'FraSeleccion
        '
        Me.FraSeleccion.Controls.Add(Me.AdvIDOperarioPersonasDependientes)
        Me.FraSeleccion.Controls.Add(Me.rbtGrid)
        Me.FraSeleccion.Controls.Add(Me.rbtCambioOperario)
        Me.FraSeleccion.Controls.Add(Me.rbtMismoOperario)
        Me.FraSeleccion.Location = New System.Drawing.Point(8, 56)
        Me.FraSeleccion.Name = "FraSeleccion"
        Me.FraSeleccion.Size = New System.Drawing.Size(408, 100)
        Me.FraSeleccion.TabIndex = 2
        Me.FraSeleccion.TabStop = False
        Me.FraSeleccion.Text = "Seleccione la opción deseada"
        '
        'AdvIDOperarioPersonasDependientes
        '
        Me.AdvIDOperarioPersonasDependientes.EntityName = "RHOperario"
        Me.AdvIDOperarioPersonasDependientes.Location = New System.Drawing.Point(312, 43)
        Me.AdvIDOperarioPersonasDependientes.Name = "AdvIDOperarioPersonasDependientes"
        Me.AdvIDOperarioPersonasDependientes.PrimaryDataFields = "IDOperario"
        Me.AdvIDOperarioPersonasDependientes.SecondaryDataFields = "IDOperario"
        Me.AdvIDOperarioPersonasDependientes.Size = New System.Drawing.Size(88, 23)
        Me.AdvIDOperarioPersonasDependientes.TabIndex = 3
        '
        'rbtGrid
        '
        Me.rbtGrid.Location = New System.Drawing.Point(24, 67)
        Me.rbtGrid.Name = "rbtGrid"
        Me.rbtGrid.Size = New System.Drawing.Size(368, 23)
        Me.rbtGrid.TabIndex = 2
        Me.rbtGrid.Text = "Establecer nueva persona para el personal dependiente"
        '
        'rbtCambioOperario
        '
        Me.rbtCambioOperario.Location = New System.Drawing.Point(24, 43)
        Me.rbtCambioOperario.Name = "rbtCambioOperario"
        Me.rbtCambioOperario.Size = New System.Drawing.Size(280, 23)
        Me.rbtCambioOperario.TabIndex = 1
        Me.rbtCambioOperario.Text = "El personal dependiente pasa a depender de"
        '
        'rbtMismoOperario
        '
        Me.rbtMismoOperario.Location = New System.Drawing.Point(24, 19)
        Me.rbtMismoOperario.Name = "rbtMismoOperario"
        Me.rbtMismoOperario.Size = New System.Drawing.Size(280, 23)
        Me.rbtMismoOperario.TabIndex = 0
        Me.rbtMismoOperario.Text = "El personal dependiente sigue con él"
        '
        'AdvIDDependeDeNew
        '
        Me.AdvIDDependeDeNew.EntityName = "RHOperario"
        Me.AdvIDDependeDeNew.Location = New System.Drawing.Point(135, 30)
        Me.AdvIDDependeDeNew.Name = "AdvIDDependeDeNew"
        Me.AdvIDDependeDeNew.PrimaryDataFields = "IDOperario"
        Me.AdvIDDependeDeNew.SecondaryDataFields = "IDOperario"
        Me.AdvIDDependeDeNew.Size = New System.Drawing.Size(88, 23)
        Me.AdvIDDependeDeNew.TabIndex = 1
        '
        'lblNuevaDependencia
        '
        Me.lblNuevaDependencia.Location = New System.Drawing.Point(10, 32)
        Me.lblNuevaDependencia.Name = "lblNuevaDependencia"
        Me.lblNuevaDependencia.Size = New System.Drawing.Size(117, 17)
        Me.lblNuevaDependencia.TabIndex = 0
        Me.lblNuevaDependencia.Text = "Nueva Dependencia"
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDependeDe", "RHOperario", "IDDependeDe")})
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDoperari" & _
        "o""><Caption>Operario</Caption><DataMember>IDoperario</DataMember><EditType>NoEd" & _
        "it</EditType><Key>IDoperario</Key><Position>0</Position><Visible>False</Visible>" & _
        "</Column0><Column1 ID=""DescOperario""><Caption>Desc. Operario</Caption><DataMem" & _
        "ber>DescOperario</DataMember><EditType>NoEdit</EditType><Key>DescOperario</Key><" & _
        "Position>1</Position><Width>283</Width></Column1><Column2 ID=""IDDependeDe""><Ca" & _
        "ption>Depende de</Caption><DataMember>IDDependeDe</DataMember><EditType>NoEdit</" & _
        "EditType><Key>IDDependeDe</Key><Position>2</Position></Column2><Column3 ID=""IdO" & _
        "ficio""><Caption>IdOficio</Caption><DataMember>IdOficio</DataMember><EditType>NoE" & _
        "dit</EditType><Key>IdOficio</Key><Position>3</Position><Visible>False</Visible><" & _
        "/Column3><Column4 ID=""DescOficio""><Caption>DescOficio</Caption><DataMember>Desc" & _
        "Oficio</DataMember><Key>DescOficio</Key><Position>4</Position><Visible>False</Vi" & _
        "sible></Column4><Column5 ID=""IDEmpresa""><Caption>IDEmpresa</Caption><DataMembe" & _
        "r>IDEmpresa</DataMember><EditType>NoEdit</EditType><Key>IDEmpresa</Key><Position" & _
        ">5</Position><Visible>False</Visible></Column5></Columns><GroupCondition ID="""" " & _
        "/><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>1</ColIndex><" & _
        "/SortKey0></SortKeys></RootTable><FormatStyles Collection=""true""><Style0 ID=""" & _
        "FormatStyleSinAsignar""><BackColor>255, 255, 128</BackColor><Key>FormatStyleSinA" & _
        "signar</Key></Style0></FormatStyles></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Location = New System.Drawing.Point(0, 160)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.Grid.RequeryManually = True
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(423, 182)
        Me.Grid.TabIndex = 53
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        Me.Grid.Visible = False
        '
        'lblDescOperario
        '
        Me.lblDescOperario.Location = New System.Drawing.Point(10, 8)
        Me.lblDescOperario.Name = "lblDescOperario"
        Me.lblDescOperario.Size = New System.Drawing.Size(60, 17)
        Me.lblDescOperario.TabIndex = 7
        Me.lblDescOperario.Text = "Operario"
        '
        'frmCambiosOrganigrama
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(423, 382)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmCambiosOrganigrama"
        Me.Text = "Cambios Organigrama"
        Me.pnlBotones.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.FraSeleccion.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblNuevaDependencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraSeleccion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents rbtMismoOperario As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtCambioOperario As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtGrid As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents AdvIDOperarioPersonasDependientes As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ulDescNuevaDependencia As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDDependeDeNew As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDescOperario As Cyrinex.Expertis.Engine.UI.Label
End Class
