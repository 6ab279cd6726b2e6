<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLanzarFichero
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblModelo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblRutaFichero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtRutaFichero As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblAdministración As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbAdministracion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents FrmInformacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtModelo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents BtnRutaFich As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ULblDescModelo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FrmParametros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmEjercicioPeriodo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cmbPeriodo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbAnioDeclaracion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNDeclaracion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbNDeclaracion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAnioDeclaracion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTrimestre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents pnlNumDeclaracion As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlFechas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Rbt4T As System.Windows.Forms.RadioButton
    Friend WithEvents Rbt3T As System.Windows.Forms.RadioButton
    Friend WithEvents Rbt2T As System.Windows.Forms.RadioButton
    Friend WithEvents Rbt1T As System.Windows.Forms.RadioButton
    Friend WithEvents GrdParametros As Cyrinex.Expertis.Engine.UI.Grid
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLanzarFichero))
        Dim CmbAdministracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdParametros_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbPeriodo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbAnioDeclaracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbNDeclaracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.LblModelo = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblRutaFichero = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtRutaFichero = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblAdministración = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbAdministracion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmInformacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnRutaFich = New Cyrinex.Expertis.Engine.UI.Button
        Me.ULblDescModelo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.TxtModelo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.FrmParametros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdParametros = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrmEjercicioPeriodo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbPeriodo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbAnioDeclaracion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAnioDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTrimestre = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlNumDeclaracion = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblNDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbNDeclaracion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.pnlFechas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Rbt1T = New System.Windows.Forms.RadioButton
        Me.Rbt2T = New System.Windows.Forms.RadioButton
        Me.Rbt3T = New System.Windows.Forms.RadioButton
        Me.Rbt4T = New System.Windows.Forms.RadioButton
        CType(Me.CmbAdministracion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.SuspendLayout()
        Me.FrmInformacion.SuspendLayout()
        Me.FrmParametros.SuspendLayout()
        CType(Me.GrdParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmEjercicioPeriodo.SuspendLayout()
        CType(Me.cmbPeriodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAnioDeclaracion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNumDeclaracion.SuspendLayout()
        CType(Me.CmbNDeclaracion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFechas.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblModelo
        '
        Me.LblModelo.Location = New System.Drawing.Point(8, 24)
        Me.LblModelo.Name = "LblModelo"
        Me.LblModelo.Size = New System.Drawing.Size(118, 13)
        Me.LblModelo.TabIndex = 0
        Me.LblModelo.Text = "Modelo Declaración"
        Me.LblModelo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.Location = New System.Drawing.Point(183, 7)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(96, 32)
        Me.BtnAceptar.TabIndex = 0
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        Me.ImgList.Images.SetKeyName(2, "")
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.Location = New System.Drawing.Point(295, 7)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(96, 32)
        Me.BtnCancelar.TabIndex = 1
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'LblRutaFichero
        '
        Me.LblRutaFichero.Location = New System.Drawing.Point(8, 88)
        Me.LblRutaFichero.Name = "LblRutaFichero"
        Me.LblRutaFichero.Size = New System.Drawing.Size(158, 13)
        Me.LblRutaFichero.TabIndex = 5
        Me.LblRutaFichero.Text = "El Fichero se generará en:"
        Me.LblRutaFichero.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtRutaFichero
        '
        Me.TxtRutaFichero.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRutaFichero.Enabled = False
        Me.TxtRutaFichero.Location = New System.Drawing.Point(176, 88)
        Me.TxtRutaFichero.Multiline = True
        Me.TxtRutaFichero.Name = "TxtRutaFichero"
        Me.TxtRutaFichero.ReadOnly = True
        Me.TxtRutaFichero.Size = New System.Drawing.Size(345, 32)
        Me.TxtRutaFichero.TabIndex = 2
        '
        'LblAdministración
        '
        Me.LblAdministración.Location = New System.Drawing.Point(8, 56)
        Me.LblAdministración.Name = "LblAdministración"
        Me.LblAdministración.Size = New System.Drawing.Size(91, 13)
        Me.LblAdministración.TabIndex = 20
        Me.LblAdministración.Text = "Administración"
        Me.LblAdministración.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblAdministración.Visible = False
        '
        'CmbAdministracion
        '
        Me.CmbAdministracion.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbAdministracion_DesignTimeLayout.LayoutString = resources.GetString("CmbAdministracion_DesignTimeLayout.LayoutString")
        Me.CmbAdministracion.DesignTimeLayout = CmbAdministracion_DesignTimeLayout
        Me.CmbAdministracion.DisabledBackColor = System.Drawing.Color.White
        Me.CmbAdministracion.DisplayMember = "Text"
        Me.CmbAdministracion.Location = New System.Drawing.Point(128, 56)
        Me.CmbAdministracion.Name = "CmbAdministracion"
        Me.CmbAdministracion.SelectedIndex = -1
        Me.CmbAdministracion.SelectedItem = Nothing
        Me.CmbAdministracion.Size = New System.Drawing.Size(208, 21)
        Me.CmbAdministracion.TabIndex = 1
        Me.CmbAdministracion.ValueMember = "Value"
        Me.CmbAdministracion.Visible = False
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 374)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(587, 48)
        Me.PnlButtons.TabIndex = 3
        '
        'FrmInformacion
        '
        Me.FrmInformacion.Controls.Add(Me.BtnRutaFich)
        Me.FrmInformacion.Controls.Add(Me.ULblDescModelo)
        Me.FrmInformacion.Controls.Add(Me.TxtModelo)
        Me.FrmInformacion.Controls.Add(Me.LblModelo)
        Me.FrmInformacion.Controls.Add(Me.LblAdministración)
        Me.FrmInformacion.Controls.Add(Me.CmbAdministracion)
        Me.FrmInformacion.Controls.Add(Me.LblRutaFichero)
        Me.FrmInformacion.Controls.Add(Me.TxtRutaFichero)
        Me.FrmInformacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmInformacion.Location = New System.Drawing.Point(0, 0)
        Me.FrmInformacion.Name = "FrmInformacion"
        Me.FrmInformacion.Size = New System.Drawing.Size(587, 128)
        Me.FrmInformacion.TabIndex = 0
        Me.FrmInformacion.TabStop = False
        Me.FrmInformacion.Text = "Datos Modelo"
        '
        'BtnRutaFich
        '
        Me.BtnRutaFich.ImageIndex = 2
        Me.BtnRutaFich.ImageList = Me.ImgList
        Me.BtnRutaFich.Location = New System.Drawing.Point(543, 88)
        Me.BtnRutaFich.Name = "BtnRutaFich"
        Me.BtnRutaFich.Size = New System.Drawing.Size(32, 32)
        Me.BtnRutaFich.TabIndex = 3
        '
        'ULblDescModelo
        '
        Me.ULblDescModelo.Location = New System.Drawing.Point(254, 24)
        Me.ULblDescModelo.Name = "ULblDescModelo"
        Me.ULblDescModelo.Size = New System.Drawing.Size(321, 23)
        Me.ULblDescModelo.TabIndex = 21
        '
        'TxtModelo
        '
        Me.TxtModelo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtModelo.Enabled = False
        Me.TxtModelo.Location = New System.Drawing.Point(128, 24)
        Me.TxtModelo.Name = "TxtModelo"
        Me.TxtModelo.Size = New System.Drawing.Size(120, 21)
        Me.TxtModelo.TabIndex = 0
        '
        'FolderDialog
        '
        Me.FolderDialog.Description = "Seleccione una Ruta de Generación del Fichero"
        Me.FolderDialog.SelectedPath = "C:\"
        '
        'FrmParametros
        '
        Me.FrmParametros.Controls.Add(Me.GrdParametros)
        Me.FrmParametros.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmParametros.Location = New System.Drawing.Point(0, 204)
        Me.FrmParametros.Name = "FrmParametros"
        Me.FrmParametros.Size = New System.Drawing.Size(587, 170)
        Me.FrmParametros.TabIndex = 2
        Me.FrmParametros.TabStop = False
        Me.FrmParametros.Text = "Datos Parámetros"
        '
        'GrdParametros
        '
        Me.GrdParametros.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdParametros.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        GrdParametros_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.GrdParametros.DesignTimeLayout = GrdParametros_DesignTimeLayout
        Me.GrdParametros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdParametros.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GrdParametros.EntityName = Nothing
        Me.GrdParametros.Location = New System.Drawing.Point(3, 17)
        Me.GrdParametros.Name = "GrdParametros"
        Me.GrdParametros.PrimaryDataFields = Nothing
        Me.GrdParametros.SecondaryDataFields = Nothing
        Me.GrdParametros.Size = New System.Drawing.Size(581, 150)
        Me.GrdParametros.TabIndex = 0
        Me.GrdParametros.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdParametros.ViewName = Nothing
        '
        'FrmEjercicioPeriodo
        '
        Me.FrmEjercicioPeriodo.Controls.Add(Me.Rbt4T)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.Rbt3T)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.Rbt2T)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.Rbt1T)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.cmbPeriodo)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.cmbAnioDeclaracion)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.lblPeriodo)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.lblAnioDeclaracion)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.LblTrimestre)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.pnlNumDeclaracion)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.pnlFechas)
        Me.FrmEjercicioPeriodo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmEjercicioPeriodo.Location = New System.Drawing.Point(0, 128)
        Me.FrmEjercicioPeriodo.Name = "FrmEjercicioPeriodo"
        Me.FrmEjercicioPeriodo.Size = New System.Drawing.Size(587, 76)
        Me.FrmEjercicioPeriodo.TabIndex = 1
        Me.FrmEjercicioPeriodo.TabStop = False
        Me.FrmEjercicioPeriodo.Text = "Datos Declaración"
        '
        'cmbPeriodo
        '
        Me.cmbPeriodo.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cmbPeriodo_DesignTimeLayout.LayoutString = resources.GetString("cmbPeriodo_DesignTimeLayout.LayoutString")
        Me.cmbPeriodo.DesignTimeLayout = cmbPeriodo_DesignTimeLayout
        Me.cmbPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbPeriodo.DisplayMember = "Text"
        Me.cmbPeriodo.Location = New System.Drawing.Point(404, 22)
        Me.cmbPeriodo.Name = "cmbPeriodo"
        Me.cmbPeriodo.SelectedIndex = -1
        Me.cmbPeriodo.SelectedItem = Nothing
        Me.cmbPeriodo.Size = New System.Drawing.Size(158, 21)
        Me.cmbPeriodo.TabIndex = 2
        Me.cmbPeriodo.ValueMember = "Value"
        '
        'cmbAnioDeclaracion
        '
        Me.cmbAnioDeclaracion.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cmbAnioDeclaracion_DesignTimeLayout.LayoutString = resources.GetString("cmbAnioDeclaracion_DesignTimeLayout.LayoutString")
        Me.cmbAnioDeclaracion.DesignTimeLayout = cmbAnioDeclaracion_DesignTimeLayout
        Me.cmbAnioDeclaracion.DisabledBackColor = System.Drawing.Color.White
        Me.cmbAnioDeclaracion.Location = New System.Drawing.Point(117, 22)
        Me.cmbAnioDeclaracion.Name = "cmbAnioDeclaracion"
        Me.cmbAnioDeclaracion.SelectedIndex = -1
        Me.cmbAnioDeclaracion.SelectedItem = Nothing
        Me.cmbAnioDeclaracion.Size = New System.Drawing.Size(197, 21)
        Me.cmbAnioDeclaracion.TabIndex = 0
        Me.cmbAnioDeclaracion.ValueMember = "Año"
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Location = New System.Drawing.Point(330, 26)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(50, 13)
        Me.lblPeriodo.TabIndex = 21
        Me.lblPeriodo.Text = "Período"
        '
        'lblAnioDeclaracion
        '
        Me.lblAnioDeclaracion.Location = New System.Drawing.Point(8, 24)
        Me.lblAnioDeclaracion.Name = "lblAnioDeclaracion"
        Me.lblAnioDeclaracion.Size = New System.Drawing.Size(100, 13)
        Me.lblAnioDeclaracion.TabIndex = 2
        Me.lblAnioDeclaracion.Text = "Año Declaración"
        Me.lblAnioDeclaracion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTrimestre
        '
        Me.LblTrimestre.Location = New System.Drawing.Point(330, 50)
        Me.LblTrimestre.Name = "LblTrimestre"
        Me.LblTrimestre.Size = New System.Drawing.Size(62, 13)
        Me.LblTrimestre.TabIndex = 17
        Me.LblTrimestre.Text = "Trimestre"
        '
        'pnlNumDeclaracion
        '
        Me.pnlNumDeclaracion.Controls.Add(Me.LblNDeclaracion)
        Me.pnlNumDeclaracion.Controls.Add(Me.CmbNDeclaracion)
        Me.pnlNumDeclaracion.Location = New System.Drawing.Point(6, 44)
        Me.pnlNumDeclaracion.Name = "pnlNumDeclaracion"
        Me.pnlNumDeclaracion.Size = New System.Drawing.Size(318, 26)
        Me.pnlNumDeclaracion.TabIndex = 1
        '
        'LblNDeclaracion
        '
        Me.LblNDeclaracion.Location = New System.Drawing.Point(1, 7)
        Me.LblNDeclaracion.Name = "LblNDeclaracion"
        Me.LblNDeclaracion.Size = New System.Drawing.Size(108, 13)
        Me.LblNDeclaracion.TabIndex = 20
        Me.LblNDeclaracion.Text = "Num. Declaración"
        '
        'CmbNDeclaracion
        '
        Me.CmbNDeclaracion.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbNDeclaracion_DesignTimeLayout.LayoutString = resources.GetString("CmbNDeclaracion_DesignTimeLayout.LayoutString")
        Me.CmbNDeclaracion.DesignTimeLayout = CmbNDeclaracion_DesignTimeLayout
        Me.CmbNDeclaracion.DisabledBackColor = System.Drawing.Color.White
        Me.CmbNDeclaracion.DisplayMember = "Numero"
        Me.CmbNDeclaracion.Location = New System.Drawing.Point(111, 3)
        Me.CmbNDeclaracion.Name = "CmbNDeclaracion"
        Me.CmbNDeclaracion.SelectedIndex = -1
        Me.CmbNDeclaracion.SelectedItem = Nothing
        Me.CmbNDeclaracion.Size = New System.Drawing.Size(197, 21)
        Me.CmbNDeclaracion.TabIndex = 1
        Me.CmbNDeclaracion.ValueMember = "Numero"
        '
        'pnlFechas
        '
        Me.pnlFechas.Controls.Add(Me.lblFechaDesde)
        Me.pnlFechas.Controls.Add(Me.cbxFechaHasta)
        Me.pnlFechas.Controls.Add(Me.lblFechaHasta)
        Me.pnlFechas.Controls.Add(Me.cbxFechaDesde)
        Me.pnlFechas.Location = New System.Drawing.Point(6, 44)
        Me.pnlFechas.Name = "pnlFechas"
        Me.pnlFechas.Size = New System.Drawing.Size(318, 26)
        Me.pnlFechas.TabIndex = 1
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(3, 6)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(40, 13)
        Me.lblFechaDesde.TabIndex = 22
        Me.lblFechaDesde.Text = "Fecha"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(218, 3)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(87, 21)
        Me.cbxFechaHasta.TabIndex = 1
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(200, 6)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(17, 13)
        Me.lblFechaHasta.TabIndex = 25
        Me.lblFechaHasta.Text = "--"
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(111, 2)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(87, 21)
        Me.cbxFechaDesde.TabIndex = 0
        '
        'Rbt1T
        '
        Me.Rbt1T.AutoSize = True
        Me.Rbt1T.Location = New System.Drawing.Point(404, 48)
        Me.Rbt1T.Name = "Rbt1T"
        Me.Rbt1T.Size = New System.Drawing.Size(39, 17)
        Me.Rbt1T.TabIndex = 4
        Me.Rbt1T.TabStop = True
        Me.Rbt1T.Text = "1T"
        Me.Rbt1T.UseVisualStyleBackColor = True
        '
        'Rbt2T
        '
        Me.Rbt2T.AutoSize = True
        Me.Rbt2T.Location = New System.Drawing.Point(449, 48)
        Me.Rbt2T.Name = "Rbt2T"
        Me.Rbt2T.Size = New System.Drawing.Size(39, 17)
        Me.Rbt2T.TabIndex = 5
        Me.Rbt2T.TabStop = True
        Me.Rbt2T.Text = "2T"
        Me.Rbt2T.UseVisualStyleBackColor = True
        '
        'Rbt3T
        '
        Me.Rbt3T.AutoSize = True
        Me.Rbt3T.Location = New System.Drawing.Point(491, 48)
        Me.Rbt3T.Name = "Rbt3T"
        Me.Rbt3T.Size = New System.Drawing.Size(39, 17)
        Me.Rbt3T.TabIndex = 6
        Me.Rbt3T.TabStop = True
        Me.Rbt3T.Text = "3T"
        Me.Rbt3T.UseVisualStyleBackColor = True
        '
        'Rbt4T
        '
        Me.Rbt4T.AutoSize = True
        Me.Rbt4T.Location = New System.Drawing.Point(536, 48)
        Me.Rbt4T.Name = "Rbt4T"
        Me.Rbt4T.Size = New System.Drawing.Size(39, 17)
        Me.Rbt4T.TabIndex = 7
        Me.Rbt4T.TabStop = True
        Me.Rbt4T.Text = "4T"
        Me.Rbt4T.UseVisualStyleBackColor = True
        '
        'FrmLanzarFichero
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(587, 422)
        Me.Controls.Add(Me.FrmEjercicioPeriodo)
        Me.Controls.Add(Me.FrmParametros)
        Me.Controls.Add(Me.FrmInformacion)
        Me.Controls.Add(Me.PnlButtons)
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLanzarFichero"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones Generación Ficheros"
        CType(Me.CmbAdministracion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmInformacion.ResumeLayout(False)
        Me.FrmInformacion.PerformLayout()
        Me.FrmParametros.ResumeLayout(False)
        CType(Me.GrdParametros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmEjercicioPeriodo.ResumeLayout(False)
        Me.FrmEjercicioPeriodo.PerformLayout()
        CType(Me.cmbPeriodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAnioDeclaracion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNumDeclaracion.ResumeLayout(False)
        Me.pnlNumDeclaracion.PerformLayout()
        CType(Me.CmbNDeclaracion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFechas.ResumeLayout(False)
        Me.pnlFechas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
