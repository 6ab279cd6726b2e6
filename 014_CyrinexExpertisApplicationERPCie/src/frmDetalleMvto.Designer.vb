Partial Class frmDetalleMvto
#Region "Windows Form Designer generated code"

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetalleMvto))
        Dim GridDetalle_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridMovimiento_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxCriterio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cmbAplicar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbOK = New Cyrinex.Expertis.Engine.UI.Button
        Me.GridDetalle = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridMovimiento = New Cyrinex.Expertis.Engine.UI.Grid
        Me.chkCorrecciones = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiPeriodo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxCriterio = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblCriterio = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDAlmacen = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescAlmacen = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.txtIDArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescPeriodo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraDatosCabecera = New Cyrinex.Expertis.Engine.UI.Frame
        Me.SplitMovimientos = New System.Windows.Forms.SplitContainer
        Me.FraDetalleCierre = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraMovimientos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.pnlTopMovimientos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdFiltrarMovtos = New Cyrinex.Expertis.Engine.UI.Button
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaMovimientoH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaMovimientoD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        CType(Me.GridDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMovimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxCriterio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        Me.FraDatosCabecera.SuspendLayout()
        Me.SplitMovimientos.Panel1.SuspendLayout()
        Me.SplitMovimientos.Panel2.SuspendLayout()
        Me.SplitMovimientos.SuspendLayout()
        Me.FraDetalleCierre.SuspendLayout()
        Me.FraMovimientos.SuspendLayout()
        Me.pnlTopMovimientos.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbAplicar
        '
        Me.cmbAplicar.Enabled = False
        Me.cmbAplicar.Location = New System.Drawing.Point(486, 10)
        Me.cmbAplicar.Name = "cmbAplicar"
        Me.cmbAplicar.Size = New System.Drawing.Size(101, 26)
        Me.cmbAplicar.TabIndex = 0
        Me.cmbAplicar.Text = "Aplicar"
        Me.cmbAplicar.Visible = False
        '
        'cmbCancel
        '
        Me.cmbCancel.Location = New System.Drawing.Point(710, 10)
        Me.cmbCancel.Name = "cmbCancel"
        Me.cmbCancel.Size = New System.Drawing.Size(101, 26)
        Me.cmbCancel.TabIndex = 2
        Me.cmbCancel.Text = "Cerrar"
        '
        'cmbOK
        '
        Me.cmbOK.Enabled = False
        Me.cmbOK.Location = New System.Drawing.Point(603, 10)
        Me.cmbOK.Name = "cmbOK"
        Me.cmbOK.Size = New System.Drawing.Size(101, 26)
        Me.cmbOK.TabIndex = 1
        Me.cmbOK.Text = "Aceptar"
        '
        'GridDetalle
        '
        Me.GridDetalle.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridDetalle.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        GridDetalle_DesignTimeLayout.LayoutString = resources.GetString("GridDetalle_DesignTimeLayout.LayoutString")
        Me.GridDetalle.DesignTimeLayout = GridDetalle_DesignTimeLayout
        Me.GridDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDetalle.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDetalle.EntityName = Nothing
        Me.GridDetalle.Location = New System.Drawing.Point(3, 17)
        Me.GridDetalle.Name = "GridDetalle"
        Me.GridDetalle.PrimaryDataFields = Nothing
        Me.GridDetalle.SecondaryDataFields = Nothing
        Me.GridDetalle.Size = New System.Drawing.Size(817, 86)
        Me.GridDetalle.TabIndex = 4
        Me.GridDetalle.Tag = "IdRec=7008:7083:7084:7085:7086:7087:7088:7089:7090:7091:6884:4469:;"
        Me.GridDetalle.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridDetalle.ViewName = Nothing
        '
        'GridMovimiento
        '
        Me.GridMovimiento.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridMovimiento.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridMovimiento.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridMovimiento_DesignTimeLayout.LayoutString = resources.GetString("GridMovimiento_DesignTimeLayout.LayoutString")
        Me.GridMovimiento.DesignTimeLayout = GridMovimiento_DesignTimeLayout
        Me.GridMovimiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMovimiento.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridMovimiento.EntityName = Nothing
        Me.GridMovimiento.Location = New System.Drawing.Point(3, 84)
        Me.GridMovimiento.Name = "GridMovimiento"
        Me.GridMovimiento.PrimaryDataFields = Nothing
        Me.GridMovimiento.SecondaryDataFields = Nothing
        Me.GridMovimiento.Size = New System.Drawing.Size(817, 277)
        Me.GridMovimiento.TabIndex = 7
        Me.GridMovimiento.Tag = "IdRec=5484:4392:4456:4498:5256:5692:4437:5250:4739:;"
        Me.GridMovimiento.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridMovimiento.ViewName = Nothing
        '
        'chkCorrecciones
        '
        Me.chkCorrecciones.Location = New System.Drawing.Point(570, 9)
        Me.chkCorrecciones.Name = "chkCorrecciones"
        Me.chkCorrecciones.Size = New System.Drawing.Size(144, 19)
        Me.chkCorrecciones.TabIndex = 1
        Me.chkCorrecciones.Text = "Mostrar Correcciones"
        '
        'fwiPeriodo
        '
        Me.fwiPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPeriodo.Enabled = False
        Me.fwiPeriodo.Location = New System.Drawing.Point(293, 17)
        Me.fwiPeriodo.Name = "fwiPeriodo"
        Me.fwiPeriodo.Size = New System.Drawing.Size(27, 21)
        Me.fwiPeriodo.TabIndex = 1
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Location = New System.Drawing.Point(237, 19)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(50, 13)
        Me.lblPeriodo.TabIndex = 11
        Me.lblPeriodo.Tag = "IdRec=7079;"
        Me.lblPeriodo.Text = "Período"
        '
        'txtIDEjercicio
        '
        Me.txtIDEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDEjercicio.Enabled = False
        Me.txtIDEjercicio.Location = New System.Drawing.Point(73, 17)
        Me.txtIDEjercicio.Name = "txtIDEjercicio"
        Me.txtIDEjercicio.Size = New System.Drawing.Size(114, 21)
        Me.txtIDEjercicio.TabIndex = 0
        '
        'lblEjercicio
        '
        Me.lblEjercicio.Location = New System.Drawing.Point(6, 17)
        Me.lblEjercicio.Name = "lblEjercicio"
        Me.lblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblEjercicio.TabIndex = 12
        Me.lblEjercicio.Tag = "IdRec=4467;"
        Me.lblEjercicio.Text = "Ejercicio"
        '
        'cbxCriterio
        '
        cbxCriterio_DesignTimeLayout.LayoutString = resources.GetString("cbxCriterio_DesignTimeLayout.LayoutString")
        Me.cbxCriterio.DesignTimeLayout = cbxCriterio_DesignTimeLayout
        Me.cbxCriterio.DisabledBackColor = System.Drawing.Color.White
        Me.cbxCriterio.Location = New System.Drawing.Point(259, 8)
        Me.cbxCriterio.Name = "cbxCriterio"
        Me.cbxCriterio.SelectedIndex = -1
        Me.cbxCriterio.SelectedItem = Nothing
        Me.cbxCriterio.Size = New System.Drawing.Size(272, 21)
        Me.cbxCriterio.TabIndex = 0
        '
        'lblCriterio
        '
        Me.lblCriterio.Location = New System.Drawing.Point(3, 12)
        Me.lblCriterio.Name = "lblCriterio"
        Me.lblCriterio.Size = New System.Drawing.Size(250, 13)
        Me.lblCriterio.TabIndex = 13
        Me.lblCriterio.Tag = "IdRec=7092;"
        Me.lblCriterio.Text = "Movimientos considerados en el cálculo de"
        '
        'txtIDAlmacen
        '
        Me.txtIDAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDAlmacen.Enabled = False
        Me.txtIDAlmacen.Location = New System.Drawing.Point(73, 66)
        Me.txtIDAlmacen.Name = "txtIDAlmacen"
        Me.txtIDAlmacen.Size = New System.Drawing.Size(114, 21)
        Me.txtIDAlmacen.TabIndex = 3
        '
        'lblAlmacen
        '
        Me.lblAlmacen.Location = New System.Drawing.Point(6, 66)
        Me.lblAlmacen.Name = "lblAlmacen"
        Me.lblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblAlmacen.TabIndex = 15
        Me.lblAlmacen.Tag = "IdRec=4390;"
        Me.lblAlmacen.Text = "Almacén"
        '
        'ulDescAlmacen
        '
        Me.ulDescAlmacen.Location = New System.Drawing.Point(189, 66)
        Me.ulDescAlmacen.Name = "ulDescAlmacen"
        Me.ulDescAlmacen.Size = New System.Drawing.Size(306, 21)
        Me.ulDescAlmacen.TabIndex = 16
        '
        'txtIDArticulo
        '
        Me.txtIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDArticulo.Enabled = False
        Me.txtIDArticulo.Location = New System.Drawing.Point(73, 42)
        Me.txtIDArticulo.Name = "txtIDArticulo"
        Me.txtIDArticulo.Size = New System.Drawing.Size(114, 21)
        Me.txtIDArticulo.TabIndex = 2
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(6, 42)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 17
        Me.lblArticulo.Tag = "IdRec=4377;"
        Me.lblArticulo.Text = "Artículo"
        '
        'ulDescArticulo
        '
        Me.ulDescArticulo.Location = New System.Drawing.Point(189, 42)
        Me.ulDescArticulo.Name = "ulDescArticulo"
        Me.ulDescArticulo.Size = New System.Drawing.Size(306, 21)
        Me.ulDescArticulo.TabIndex = 18
        '
        'ulDescPeriodo
        '
        Me.ulDescPeriodo.Location = New System.Drawing.Point(325, 17)
        Me.ulDescPeriodo.Name = "ulDescPeriodo"
        Me.ulDescPeriodo.Size = New System.Drawing.Size(168, 21)
        Me.ulDescPeriodo.TabIndex = 19
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmbCancel)
        Me.pnlBottom.Controls.Add(Me.cmbOK)
        Me.pnlBottom.Controls.Add(Me.cmbAplicar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 565)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(823, 48)
        Me.pnlBottom.TabIndex = 2
        '
        'FraDatosCabecera
        '
        Me.FraDatosCabecera.Controls.Add(Me.lblEjercicio)
        Me.FraDatosCabecera.Controls.Add(Me.txtIDArticulo)
        Me.FraDatosCabecera.Controls.Add(Me.ulDescPeriodo)
        Me.FraDatosCabecera.Controls.Add(Me.ulDescArticulo)
        Me.FraDatosCabecera.Controls.Add(Me.txtIDAlmacen)
        Me.FraDatosCabecera.Controls.Add(Me.ulDescAlmacen)
        Me.FraDatosCabecera.Controls.Add(Me.lblPeriodo)
        Me.FraDatosCabecera.Controls.Add(Me.txtIDEjercicio)
        Me.FraDatosCabecera.Controls.Add(Me.fwiPeriodo)
        Me.FraDatosCabecera.Controls.Add(Me.lblArticulo)
        Me.FraDatosCabecera.Controls.Add(Me.lblAlmacen)
        Me.FraDatosCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDatosCabecera.Location = New System.Drawing.Point(0, 0)
        Me.FraDatosCabecera.Name = "FraDatosCabecera"
        Me.FraDatosCabecera.Size = New System.Drawing.Size(823, 91)
        Me.FraDatosCabecera.TabIndex = 0
        Me.FraDatosCabecera.TabStop = False
        '
        'SplitMovimientos
        '
        Me.SplitMovimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMovimientos.Location = New System.Drawing.Point(0, 91)
        Me.SplitMovimientos.Name = "SplitMovimientos"
        Me.SplitMovimientos.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitMovimientos.Panel1
        '
        Me.SplitMovimientos.Panel1.Controls.Add(Me.FraDetalleCierre)
        '
        'SplitMovimientos.Panel2
        '
        Me.SplitMovimientos.Panel2.Controls.Add(Me.FraMovimientos)
        Me.SplitMovimientos.Size = New System.Drawing.Size(823, 474)
        Me.SplitMovimientos.SplitterDistance = 106
        Me.SplitMovimientos.TabIndex = 22
        '
        'FraDetalleCierre
        '
        Me.FraDetalleCierre.Controls.Add(Me.GridDetalle)
        Me.FraDetalleCierre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraDetalleCierre.Location = New System.Drawing.Point(0, 0)
        Me.FraDetalleCierre.Name = "FraDetalleCierre"
        Me.FraDetalleCierre.Size = New System.Drawing.Size(823, 106)
        Me.FraDetalleCierre.TabIndex = 0
        Me.FraDetalleCierre.TabStop = False
        Me.FraDetalleCierre.Text = "Datos de Cierre"
        '
        'FraMovimientos
        '
        Me.FraMovimientos.Controls.Add(Me.GridMovimiento)
        Me.FraMovimientos.Controls.Add(Me.pnlTopMovimientos)
        Me.FraMovimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMovimientos.Location = New System.Drawing.Point(0, 0)
        Me.FraMovimientos.Name = "FraMovimientos"
        Me.FraMovimientos.Size = New System.Drawing.Size(823, 364)
        Me.FraMovimientos.TabIndex = 0
        Me.FraMovimientos.TabStop = False
        Me.FraMovimientos.Text = "Detalle de Movimientos"
        '
        'pnlTopMovimientos
        '
        Me.pnlTopMovimientos.Controls.Add(Me.cmdFiltrarMovtos)
        Me.pnlTopMovimientos.Controls.Add(Me.Label1)
        Me.pnlTopMovimientos.Controls.Add(Me.lblFecha)
        Me.pnlTopMovimientos.Controls.Add(Me.cbxFechaMovimientoH)
        Me.pnlTopMovimientos.Controls.Add(Me.cbxFechaMovimientoD)
        Me.pnlTopMovimientos.Controls.Add(Me.lblCriterio)
        Me.pnlTopMovimientos.Controls.Add(Me.chkCorrecciones)
        Me.pnlTopMovimientos.Controls.Add(Me.cbxCriterio)
        Me.pnlTopMovimientos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopMovimientos.Location = New System.Drawing.Point(3, 17)
        Me.pnlTopMovimientos.Name = "pnlTopMovimientos"
        Me.pnlTopMovimientos.Size = New System.Drawing.Size(817, 67)
        Me.pnlTopMovimientos.TabIndex = 14
        '
        'cmdFiltrarMovtos
        '
        Me.cmdFiltrarMovtos.Icon = CType(resources.GetObject("cmdFiltrarMovtos.Icon"), System.Drawing.Icon)
        Me.cmdFiltrarMovtos.Location = New System.Drawing.Point(782, 39)
        Me.cmdFiltrarMovtos.Name = "cmdFiltrarMovtos"
        Me.cmdFiltrarMovtos.Size = New System.Drawing.Size(26, 22)
        Me.cmdFiltrarMovtos.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(667, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "- "
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(457, 44)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(109, 13)
        Me.lblFecha.TabIndex = 16
        Me.lblFecha.Text = "Fecha Movimiento"
        '
        'cbxFechaMovimientoH
        '
        Me.cbxFechaMovimientoH.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaMovimientoH.Location = New System.Drawing.Point(683, 40)
        Me.cbxFechaMovimientoH.Name = "cbxFechaMovimientoH"
        Me.cbxFechaMovimientoH.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaMovimientoH.TabIndex = 3
        '
        'cbxFechaMovimientoD
        '
        Me.cbxFechaMovimientoD.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaMovimientoD.Location = New System.Drawing.Point(570, 40)
        Me.cbxFechaMovimientoD.Name = "cbxFechaMovimientoD"
        Me.cbxFechaMovimientoD.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaMovimientoD.TabIndex = 2
        '
        'frmDetalleMvto
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(823, 613)
        Me.Controls.Add(Me.SplitMovimientos)
        Me.Controls.Add(Me.FraDatosCabecera)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDetalleMvto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Detalle de Movimientos"
        CType(Me.GridDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMovimiento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxCriterio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        Me.FraDatosCabecera.ResumeLayout(False)
        Me.FraDatosCabecera.PerformLayout()
        Me.SplitMovimientos.Panel1.ResumeLayout(False)
        Me.SplitMovimientos.Panel2.ResumeLayout(False)
        Me.SplitMovimientos.ResumeLayout(False)
        Me.FraDetalleCierre.ResumeLayout(False)
        Me.FraMovimientos.ResumeLayout(False)
        Me.pnlTopMovimientos.ResumeLayout(False)
        Me.pnlTopMovimientos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbAplicar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbOK As Cyrinex.Expertis.Engine.UI.Button
    Private components As System.ComponentModel.IContainer
    Friend WithEvents fwiPeriodo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents GridDetalle As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridMovimiento As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulDescAlmacen As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulDescPeriodo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents txtIDEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIDArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIDAlmacen As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cbxCriterio As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblCriterio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraDatosCabecera As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents SplitMovimientos As System.Windows.Forms.SplitContainer
    Friend WithEvents FraDetalleCierre As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraMovimientos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents pnlTopMovimientos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdFiltrarMovtos As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaMovimientoH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaMovimientoD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents chkCorrecciones As Cyrinex.Expertis.Engine.UI.CheckBox

#End Region
End Class
