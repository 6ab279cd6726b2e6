Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoFichaVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFichaVenta))
        Dim GridContratantes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridTareas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridTareas_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.ButtonImage")
        Dim GridTareas_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column9.ButtonImage")
        Dim GridTareas_DesignTimeLayout_Reference_2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column11.ButtonImage")
        Dim GridTareas_DesignTimeLayout_Reference_3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column16.ButtonImage")
        Dim GridTareas_DesignTimeLayout_Reference_4 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridTrabajos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridTrabajos_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cmbEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.txtSupUtilTrastero2.Enabled = False
        Me.txtSupUtilTrastero2.Location = New System.Drawing.Point(614, 68)
        Me.txtSupUtilTrastero2.Name = "txtSupUtilTrastero2"
        Me.txtSupUtilTrastero2.Size = New System.Drawing.Size(63, 21)
        Me.txtSupUtilTrastero2.TabIndex = 88
        Me.txtSupUtilTrastero2.TabStop = False
        '
        'txtEdificioTrastero2
        '
        Me.TryDataBinding(Me.txtEdificioTrastero2, New System.Windows.Forms.Binding("Text", Me.AdvIDTrastero2, "Edificio", True))
        Me.txtEdificioTrastero2.DisabledBackColor = System.Drawing.Color.White
        Me.txtEdificioTrastero2.Enabled = False
        Me.txtEdificioTrastero2.Location = New System.Drawing.Point(292, 68)
        Me.txtEdificioTrastero2.Name = "txtEdificioTrastero2"
        Me.txtEdificioTrastero2.Size = New System.Drawing.Size(62, 21)
        Me.txtEdificioTrastero2.TabIndex = 87
        Me.txtEdificioTrastero2.TabStop = False
        '
        'lblEdificioTrastero
        '
        Me.lblEdificioTrastero.AutoSize = False
        Me.lblEdificioTrastero.Location = New System.Drawing.Point(292, 21)
        Me.lblEdificioTrastero.Name = "lblEdificioTrastero"
        Me.lblEdificioTrastero.Size = New System.Drawing.Size(56, 17)
        Me.lblEdificioTrastero.TabIndex = 102
        Me.lblEdificioTrastero.Text = "Edificio"
        Me.lblEdificioTrastero.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtEdificioTrastero1
        '
        Me.TryDataBinding(Me.txtEdificioTrastero1, New System.Windows.Forms.Binding("Text", Me.AdvIDTrastero1, "Edificio", True))
        Me.txtEdificioTrastero1.DisabledBackColor = System.Drawing.Color.White
        Me.txtEdificioTrastero1.Enabled = False
        Me.txtEdificioTrastero1.Location = New System.Drawing.Point(292, 43)
        Me.txtEdificioTrastero1.Name = "txtEdificioTrastero1"
        Me.txtEdificioTrastero1.Size = New System.Drawing.Size(62, 21)
        Me.txtEdificioTrastero1.TabIndex = 86
        Me.txtEdificioTrastero1.TabStop = False
        '
        'lblIdTrastero1
        '
        Me.lblIdTrastero1.Location = New System.Drawing.Point(5, 46)
        Me.lblIdTrastero1.Name = "lblIdTrastero1"
        Me.lblIdTrastero1.Size = New System.Drawing.Size(66, 13)
        Me.lblIdTrastero1.TabIndex = 103
        Me.lblIdTrastero1.Text = "Trastero 1"
        '
        'ulDescTrastero1
        '
        Me.TryDataBinding(Me.ulDescTrastero1, New System.Windows.Forms.Binding("Text", Me.AdvIDTrastero1, "DescLocal", True))
        Me.ulDescTrastero1.Location = New System.Drawing.Point(137, 41)
        Me.ulDescTrastero1.Name = "ulDescTrastero1"
        Me.ulDescTrastero1.Size = New System.Drawing.Size(150, 23)
        Me.ulDescTrastero1.TabIndex = 104
        '
        'TabPageContratantes
        '
        Me.TabPageContratantes.Controls.Add(Me.GridContratantes)
        Me.TabPageContratantes.Key = "Contratantes"
        Me.TabPageContratantes.Location = New System.Drawing.Point(1, 21)
        Me.TabPageContratantes.Name = "TabPageContratantes"
        Me.TabPageContratantes.Size = New System.Drawing.Size(686, 369)
        Me.TabPageContratantes.TabStop = True
        Me.TabPageContratantes.Text = "Contratantes"
        '
        'GridContratantes
        '
        Me.GridContratantes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        GridContratantes_DesignTimeLayout.LayoutString = resources.GetString("GridContratantes_DesignTimeLayout.LayoutString")
        Me.GridContratantes.DesignTimeLayout = GridContratantes_DesignTimeLayout
        Me.GridContratantes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridContratantes.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridContratantes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridContratantes.EntityName = "ObraPromoLocalClienteComprador"
        Me.GridContratantes.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridContratantes.Location = New System.Drawing.Point(0, 0)
        Me.GridContratantes.Name = "GridContratantes"
        Me.GridContratantes.PrimaryDataFields = "IDLocal"
        Me.GridContratantes.SecondaryDataFields = "IDLocal"
        Me.GridContratantes.Size = New System.Drawing.Size(686, 369)
        Me.GridContratantes.TabIndex = 100
        Me.GridContratantes.UpdateMode = Janus.Windows.GridEX.UpdateMode.BeginEndEditCell
        Me.GridContratantes.ViewName = "vObraPromoMntoFichaVentaContratantes"
        '
        'TabPageIncidencias
        '
        Me.TabPageIncidencias.Controls.Add(Me.pnlTareas)
        Me.TabPageIncidencias.Controls.Add(Me.Splitter2)
        Me.TabPageIncidencias.Controls.Add(Me.pnlTrabajos)
        Me.TabPageIncidencias.Key = "Incidencias"
        Me.TabPageIncidencias.Location = New System.Drawing.Point(1, 21)
        Me.TabPageIncidencias.Name = "TabPageIncidencias"
        Me.TabPageIncidencias.Size = New System.Drawing.Size(686, 369)
        Me.TabPageIncidencias.TabStop = True
        Me.TabPageIncidencias.Text = "Incidencias"
        '
        'pnlTareas
        '
        Me.pnlTareas.Controls.Add(Me.GridTareas)
        Me.pnlTareas.Controls.Add(Me.pnlLblTareas)
        Me.pnlTareas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTareas.Location = New System.Drawing.Point(0, 221)
        Me.pnlTareas.Name = "pnlTareas"
        Me.pnlTareas.Size = New System.Drawing.Size(686, 148)
        Me.pnlTareas.TabIndex = 107
        '
        'GridTareas
        '
        Me.GridTareas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDIncidencia", "Incidencia", "IDIncidencia")})
        Me.GridTareas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        GridTareas_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridTareas_DesignTimeLayout_Reference_0.Instance")
        GridTareas_DesignTimeLayout_Reference_1.Instance = resources.GetObject("GridTareas_DesignTimeLayout_Reference_1.Instance")
        GridTareas_DesignTimeLayout_Reference_2.Instance = resources.GetObject("GridTareas_DesignTimeLayout_Reference_2.Instance")
        GridTareas_DesignTimeLayout_Reference_3.Instance = resources.GetObject("GridTareas_DesignTimeLayout_Reference_3.Instance")
        GridTareas_DesignTimeLayout_Reference_4.Instance = resources.GetObject("GridTareas_DesignTimeLayout_Reference_4.Instance")
        GridTareas_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridTareas_DesignTimeLayout_Reference_0, GridTareas_DesignTimeLayout_Reference_1, GridTareas_DesignTimeLayout_Reference_2, GridTareas_DesignTimeLayout_Reference_3, GridTareas_DesignTimeLayout_Reference_4})
        GridTareas_DesignTimeLayout.LayoutString = resources.GetString("GridTareas_DesignTimeLayout.LayoutString")
        Me.GridTareas.DesignTimeLayout = GridTareas_DesignTimeLayout
        Me.GridTareas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTareas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridTareas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridTareas.EntityName = "ObraTarea"
        Me.GridTareas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridTareas.FrozenColumns = 8
        Me.GridTareas.ImageList = Me.ImageList1
        Me.GridTareas.Location = New System.Drawing.Point(0, 26)
        Me.GridTareas.Name = "GridTareas"
        Me.GridTareas.PrimaryDataFields = "IDObra"
        Me.GridTareas.SecondaryDataFields = "IDObra"
        Me.GridTareas.Size = New System.Drawing.Size(686, 122)
        Me.GridTareas.TabIndex = 108
        Me.GridTareas.UpdateMode = Janus.Windows.GridEX.UpdateMode.BeginEndEditCell
        Me.GridTareas.ViewName = "vObraPromoMntoFichaVentaTareas"
        '
        'pnlLblTareas
        '
        Me.pnlLblTareas.Controls.Add(Me.lblTarea)
        Me.pnlLblTareas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblTareas.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblTareas.Name = "pnlLblTareas"
        Me.pnlLblTareas.Size = New System.Drawing.Size(686, 26)
        Me.pnlLblTareas.TabIndex = 95
        '
        'lblTarea
        '
        Me.lblTarea.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTarea.Location = New System.Drawing.Point(3, 6)
        Me.lblTarea.Name = "lblTarea"
        Me.lblTarea.Size = New System.Drawing.Size(269, 18)
        Me.lblTarea.TabIndex = 15
        Me.lblTarea.Text = "Tareas"
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 216)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(686, 5)
        Me.Splitter2.TabIndex = 95
        Me.Splitter2.TabStop = False
        '
        'pnlTrabajos
        '
        Me.pnlTrabajos.Controls.Add(Me.GridTrabajos)
        Me.pnlTrabajos.Controls.Add(Me.pnlLabelTrabajos)
        Me.pnlTrabajos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTrabajos.Location = New System.Drawing.Point(0, 0)
        Me.pnlTrabajos.Name = "pnlTrabajos"
        Me.pnlTrabajos.Size = New System.Drawing.Size(686, 216)
        Me.pnlTrabajos.TabIndex = 105
        '
        'GridTrabajos
        '
        Me.GridTrabajos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoTrabajo", Nothing, "IDTipoTrabajo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDSubtipoTrabajo", Nothing, "IDSubtipoTrabajo")})
        Me.GridTrabajos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        GridTrabajos_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridTrabajos_DesignTimeLayout_Reference_0.Instance")
        GridTrabajos_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridTrabajos_DesignTimeLayout_Reference_0})
        GridTrabajos_DesignTimeLayout.LayoutString = resources.GetString("GridTrabajos_DesignTimeLayout.LayoutString")
        Me.GridTrabajos.DesignTimeLayout = GridTrabajos_DesignTimeLayout
        Me.GridTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTrabajos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridTrabajos.EntityName = "ObraTrabajo"
        Me.GridTrabajos.FrozenColumns = 10
        Me.GridTrabajos.ImageList = Me.ImageList1
        Me.GridTrabajos.Location = New System.Drawing.Point(0, 26)
        Me.GridTrabajos.Name = "GridTrabajos"
        Me.GridTrabajos.PrimaryDataFields = "IDLocal"
        Me.GridTrabajos.SecondaryDataFields = "IDLocal"
        Me.GridTrabajos.Size = New System.Drawing.Size(686, 190)
        Me.GridTrabajos.TabIndex = 106
        Me.GridTrabajos.UpdateMode = Janus.Windows.GridEX.UpdateMode.BeginEndEditCell
        Me.GridTrabajos.ViewName = "vObraPromoMntoFichaVentaTrabajos"
        '
        'pnlLabelTrabajos
        '
        Me.pnlLabelTrabajos.Controls.Add(Me.lblTrabajo)
        Me.pnlLabelTrabajos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLabelTrabajos.Location = New System.Drawing.Point(0, 0)
        Me.pnlLabelTrabajos.Name = "pnlLabelTrabajos"
        Me.pnlLabelTrabajos.Size = New System.Drawing.Size(686, 26)
        Me.pnlLabelTrabajos.TabIndex = 0
        '
        'lblTrabajo
        '
        Me.lblTrabajo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrabajo.Location = New System.Drawing.Point(3, 6)
        Me.lblTrabajo.Name = "lblTrabajo"
        Me.lblTrabajo.Size = New System.Drawing.Size(269, 18)
        Me.lblTrabajo.TabIndex = 15
        Me.lblTrabajo.Text = "Trabajos"
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.txtIDClaseLocal)
        Me.PicCabecera.Controls.Add(Me.Label1)
        Me.PicCabecera.Controls.Add(Me.txtEdificioNoEdit)
        Me.PicCabecera.Controls.Add(Me.txtPisoNoEdit)
        Me.PicCabecera.Controls.Add(Me.txtLetraNoEdit)
        Me.PicCabecera.Controls.Add(Me.lblCliente)
        Me.PicCabecera.Controls.Add(Me.ulDescCliente)
        Me.PicCabecera.Controls.Add(Me.AdvIdCliente)
        Me.PicCabecera.Controls.Add(Me.lblFechaVenta)
        Me.PicCabecera.Controls.Add(Me.cbxFechaVenta)
        Me.PicCabecera.Controls.Add(Me.lblEstado)
        Me.PicCabecera.Controls.Add(Me.txtDescLocal)
        Me.PicCabecera.Controls.Add(Me.ulDescObra)
        Me.PicCabecera.Controls.Add(Me.lblClaseLocal)
        Me.PicCabecera.Controls.Add(Me.lblNObra)
        Me.PicCabecera.Controls.Add(Me.txtNObra)
        Me.PicCabecera.Controls.Add(Me.cmbEstado)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(688, 81)
        Me.PicCabecera.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(424, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 13)
        Me.Label1.TabIndex = 223
        Me.Label1.Text = "Edificio/Piso/Letra"
        '
        'txtEdificioNoEdit
        '
        Me.TryDataBinding(Me.txtEdificioNoEdit, New System.Windows.Forms.Binding("Text", Me, "Edificio", True))
        Me.txtEdificioNoEdit.DisabledBackColor = System.Drawing.Color.White
        Me.txtEdificioNoEdit.Enabled = False
        Me.txtEdificioNoEdit.Location = New System.Drawing.Point(536, 54)
        Me.txtEdificioNoEdit.Name = "txtEdificioNoEdit"
        Me.txtEdificioNoEdit.Size = New System.Drawing.Size(47, 21)
        Me.txtEdificioNoEdit.TabIndex = 220
        Me.txtEdificioNoEdit.TabStop = False
        '
        'txtPisoNoEdit
        '
        Me.TryDataBinding(Me.txtPisoNoEdit, New System.Windows.Forms.Binding("Text", Me, "Piso", True))
        Me.txtPisoNoEdit.DisabledBackColor = System.Drawing.Color.White
        Me.txtPisoNoEdit.Enabled = False
        Me.txtPisoNoEdit.Location = New System.Drawing.Point(586, 54)
        Me.txtPisoNoEdit.Name = "txtPisoNoEdit"
        Me.txtPisoNoEdit.Size = New System.Drawing.Size(47, 21)
        Me.txtPisoNoEdit.TabIndex = 221
        Me.txtPisoNoEdit.TabStop = False
        '
        'txtLetraNoEdit
        '
        Me.TryDataBinding(Me.txtLetraNoEdit, New System.Windows.Forms.Binding("Text", Me, "Letra", True))
        Me.txtLetraNoEdit.DisabledBackColor = System.Drawing.Color.White
        Me.txtLetraNoEdit.Enabled = False
        Me.txtLetraNoEdit.Location = New System.Drawing.Point(636, 54)
        Me.txtLetraNoEdit.Name = "txtLetraNoEdit"
        Me.txtLetraNoEdit.Size = New System.Drawing.Size(47, 21)
        Me.txtLetraNoEdit.TabIndex = 222
        Me.txtLetraNoEdit.TabStop = False
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(4, 57)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 217
        Me.lblCliente.Tag = "IdRec=4365;"
        Me.lblCliente.Text = "Cliente"
        '
        'ulDescCliente
        '
        Me.TryDataBinding(Me.ulDescCliente, New System.Windows.Forms.Binding("Text", Me.AdvIdCliente, "DescCliente", True))
        Me.ulDescCliente.Location = New System.Drawing.Point(180, 53)
        Me.ulDescCliente.Name = "ulDescCliente"
        Me.ulDescCliente.Size = New System.Drawing.Size(238, 23)
        Me.ulDescCliente.TabIndex = 218
        '
        'AdvIdCliente
        '
        Me.TryDataBinding(Me.AdvIdCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.AdvIdCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdCliente.EntityName = "Cliente"
        Me.AdvIdCliente.Location = New System.Drawing.Point(66, 53)
        Me.AdvIdCliente.Name = "AdvIdCliente"
        Me.AdvIdCliente.PrimaryDataFields = "IDCliente"
        Me.AdvIdCliente.SecondaryDataFields = "IDCliente"
        Me.AdvIdCliente.Size = New System.Drawing.Size(110, 23)
        Me.AdvIdCliente.TabIndex = 5
        Me.AdvIdCliente.ViewName = "tbMaestroCliente"
        '
        'lblFechaVenta
        '
        Me.lblFechaVenta.Location = New System.Drawing.Point(514, 33)
        Me.lblFechaVenta.Name = "lblFechaVenta"
        Me.lblFechaVenta.Size = New System.Drawing.Size(77, 13)
        Me.lblFechaVenta.TabIndex = 219
        Me.lblFechaVenta.Text = "Fecha Venta"
        '
        'cbxFechaVenta
        '
        Me.TryDataBinding(Me.cbxFechaVenta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaVenta", True))
        Me.cbxFechaVenta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaVenta.Location = New System.Drawing.Point(592, 29)
        Me.cbxFechaVenta.Name = "cbxFechaVenta"
        Me.cbxFechaVenta.Size = New System.Drawing.Size(91, 21)
        Me.cbxFechaVenta.TabIndex = 4
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(514, 9)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 119
        Me.lblEstado.Tag = "IdRec=4405;"
        Me.lblEstado.Text = "Estado"
        '
        'txtDescLocal
        '
        Me.TryDataBinding(Me.txtDescLocal, New System.Windows.Forms.Binding("Text", Me, "DescLocal", True))
        Me.txtDescLocal.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescLocal.Location = New System.Drawing.Point(180, 29)
        Me.txtDescLocal.Name = "txtDescLocal"
        Me.txtDescLocal.Size = New System.Drawing.Size(331, 21)
        Me.txtDescLocal.TabIndex = 3
        '
        'ulDescObra
        '
        Me.TryDataBinding(Me.ulDescObra, New System.Windows.Forms.Binding("Text", Me, "DescObra", True))
        Me.ulDescObra.Enabled = False
        Me.ulDescObra.Location = New System.Drawing.Point(180, 5)
        Me.ulDescObra.Name = "ulDescObra"
        Me.ulDescObra.Size = New System.Drawing.Size(331, 21)
        Me.ulDescObra.TabIndex = 116
        '
        'lblClaseLocal
        '
        Me.lblClaseLocal.Location = New System.Drawing.Point(4, 33)
        Me.lblClaseLocal.Name = "lblClaseLocal"
        Me.lblClaseLocal.Size = New System.Drawing.Size(64, 13)
        Me.lblClaseLocal.TabIndex = 0
        Me.lblClaseLocal.Text = "Tipo Local"
        '
        'txtIDClaseLocal
        '
        Me.TryDataBinding(Me.txtIDClaseLocal, New System.Windows.Forms.Binding("Text", Me, "IDClaseLocal", True))
        Me.txtIDClaseLocal.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDClaseLocal.Enabled = False
        Me.txtIDClaseLocal.Location = New System.Drawing.Point(66, 29)
        Me.txtIDClaseLocal.Name = "txtIDClaseLocal"
        Me.txtIDClaseLocal.Size = New System.Drawing.Size(110, 21)
        Me.txtIDClaseLocal.TabIndex = 2
        Me.txtIDClaseLocal.TabStop = False
        '
        'lblNObra
        '
        Me.lblNObra.Location = New System.Drawing.Point(4, 9)
        Me.lblNObra.Name = "lblNObra"
        Me.lblNObra.Size = New System.Drawing.Size(53, 13)
        Me.lblNObra.TabIndex = 81
        Me.lblNObra.Tag = "IdRec=5778;"
        Me.lblNObra.Text = "Nº Obra"
        '
        'txtNObra
        '
        Me.TryDataBinding(Me.txtNObra, New System.Windows.Forms.Binding("Text", Me, "NObra", True))
        Me.txtNObra.DisabledBackColor = System.Drawing.Color.White
        Me.txtNObra.Enabled = False
        Me.txtNObra.Location = New System.Drawing.Point(66, 5)
        Me.txtNObra.Name = "txtNObra"
        Me.txtNObra.Size = New System.Drawing.Size(110, 21)
        Me.txtNObra.TabIndex = 0
        Me.txtNObra.TabStop = False
        '
        'cmbEstado
        '
        Me.TryDataBinding(Me.cmbEstado, New System.Windows.Forms.Binding("Value", Me, "Estado", True))
        cmbEstado_DesignTimeLayout.LayoutString = resources.GetString("cmbEstado_DesignTimeLayout.LayoutString")
        Me.cmbEstado.DesignTimeLayout = cmbEstado_DesignTimeLayout
        Me.cmbEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEstado.DisplayMember = "Value"
        Me.cmbEstado.Enabled = False
        Me.cmbEstado.Location = New System.Drawing.Point(592, 5)
        Me.cmbEstado.Name = "cmbEstado"
        Me.cmbEstado.PrimaryDataFields = "Estado"
        Me.cmbEstado.SecondaryDataFields = "Value"
        Me.cmbEstado.SelectedIndex = -1
        Me.cmbEstado.SelectedItem = Nothing
        Me.cmbEstado.Size = New System.Drawing.Size(91, 21)
        Me.cmbEstado.TabIndex = 1
        Me.cmbEstado.TabStop = False
        '
        'lblFwiDescContrato
        '
        Me.lblFwiDescContrato.Location = New System.Drawing.Point(4, 13)
        Me.lblFwiDescContrato.Name = "lblFwiDescContrato"
        Me.lblFwiDescContrato.Size = New System.Drawing.Size(89, 17)
        Me.lblFwiDescContrato.TabIndex = 70
        Me.lblFwiDescContrato.Text = "Desc. Contrato"
        '
        'OpenDialog1
        '
        Me.OpenDialog1.DefaultExt = "doc"
        '
        'lblIDTrastero11
        '
        Me.lblIDTrastero11.Location = New System.Drawing.Point(244, 119)
        Me.lblIDTrastero11.Name = "lblIDTrastero11"
        Me.lblIDTrastero11.Size = New System.Drawing.Size(76, 13)
        Me.lblIDTrastero11.TabIndex = 7
        Me.lblIDTrastero11.Text = "IDTrastero1"
        '
        'MntoFichaVenta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 545)
        Me.EntityName = "ObraPromoLocal"
        Me.Name = "MntoFichaVenta"
        Me.NavigationFields = "IDLocal"
        Me.ViewName = "vObraPromoMntoFichaVenta"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        CType(Me.TabFichaVenta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFichaVenta.ResumeLayout(False)
        Me.TabPageFichaVenta.ResumeLayout(False)
        Me.TabPageFichaVenta.PerformLayout()
        Me.FraSuperficies.ResumeLayout(False)
        Me.FraSuperficies.PerformLayout()
        Me.FraHipoteca.ResumeLayout(False)
        Me.FraHipoteca.PerformLayout()
        Me.TabPageVencimientos.ResumeLayout(False)
        Me.PnlCadenci.ResumeLayout(False)
        CType(Me.GridVtos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVencimientos.ResumeLayout(False)
        Me.pnlVencimientos.PerformLayout()
        CType(Me.GridCadencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageContratos.ResumeLayout(False)
        Me.FraDescripciones.ResumeLayout(False)
        Me.pnlDescContrato.ResumeLayout(False)
        Me.pnlDescContrato.PerformLayout()
        Me.pnlLblDescContrato.ResumeLayout(False)
        Me.pnlLblDescContrato.PerformLayout()
        Me.pnlDescTop.ResumeLayout(False)
        Me.pnlDescTop.PerformLayout()
        Me.pnlObservaciones.ResumeLayout(False)
        Me.pnlObservaciones.PerformLayout()
        Me.pnlUrl.ResumeLayout(False)
        Me.pnlUrl.PerformLayout()
        Me.TabPageVinculos.ResumeLayout(False)
        Me.FraGarajes.ResumeLayout(False)
        Me.FraGarajes.PerformLayout()
        Me.FraTrasteros.ResumeLayout(False)
        Me.FraTrasteros.PerformLayout()
        Me.TabPageContratantes.ResumeLayout(False)
        CType(Me.GridContratantes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageIncidencias.ResumeLayout(False)
        Me.pnlTareas.ResumeLayout(False)
        CType(Me.GridTareas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblTareas.ResumeLayout(False)
        Me.pnlTrabajos.ResumeLayout(False)
        CType(Me.GridTrabajos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLabelTrabajos.ResumeLayout(False)
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        CType(Me.cmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
