Partial Class FrmImprimirFichero
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents CmbImpresoras As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblImpresora As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents BtnExaminar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TxtRutaPrograma As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ChkCopiaAdicional As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents LblRutaPrograma As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmInformacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnRutaFich As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ULblDescModelo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents TxtModelo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblAdministración As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblRutaFichero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtRutaFichero As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents CmbAdministracion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FrmEjercicioPeriodo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbEjercicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblTrimestre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTrimestre As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents FrmParametros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbPeriodo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbPeriodoMes As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents GrdParametros As Cyrinex.Expertis.Engine.UI.Grid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmImprimirFichero))
        Dim CmbImpresoras_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbAdministracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbPeriodo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbTrimestre_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdParametros_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbPeriodoMes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnExaminar = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtRutaPrograma = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblRutaPrograma = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkCopiaAdicional = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.CmbImpresoras = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblImpresora = New Cyrinex.Expertis.Engine.UI.Label
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmInformacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnRutaFich = New Cyrinex.Expertis.Engine.UI.Button
        Me.ULblDescModelo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.TxtModelo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblAdministración = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbAdministracion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblRutaFichero = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtRutaFichero = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FrmEjercicioPeriodo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbPeriodo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbEjercicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblTrimestre = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTrimestre = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.FrmParametros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdParametros = New Cyrinex.Expertis.Engine.UI.Grid
        Me.CmbPeriodoMes = New Cyrinex.Expertis.Engine.UI.ComboBox
        CType(Me.CmbImpresoras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.suspendlayout()
        Me.FrmInformacion.SuspendLayout()
        CType(Me.CmbAdministracion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmEjercicioPeriodo.SuspendLayout()
        CType(Me.CmbPeriodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTrimestre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmParametros.SuspendLayout()
        CType(Me.GrdParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbPeriodoMes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnAceptar.ImageIndex = 1
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.Location = New System.Drawing.Point(129, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(96, 32)
        Me.BtnAceptar.TabIndex = 11
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        Me.ImgList.Images.SetKeyName(2, "")
        Me.ImgList.Images.SetKeyName(3, "")
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnCancelar.ImageIndex = 2
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.Location = New System.Drawing.Point(241, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(96, 32)
        Me.BtnCancelar.TabIndex = 12
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnExaminar
        '
        Me.BtnExaminar.ImageIndex = 0
        Me.BtnExaminar.ImageList = Me.ImgList
        Me.BtnExaminar.Location = New System.Drawing.Point(424, 160)
        Me.BtnExaminar.Name = "BtnExaminar"
        Me.BtnExaminar.Size = New System.Drawing.Size(32, 24)
        Me.BtnExaminar.TabIndex = 3
        '
        'TxtRutaPrograma
        '
        Me.TxtRutaPrograma.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRutaPrograma.Enabled = False
        Me.TxtRutaPrograma.Location = New System.Drawing.Point(176, 160)
        Me.TxtRutaPrograma.Name = "TxtRutaPrograma"
        Me.TxtRutaPrograma.Size = New System.Drawing.Size(240, 21)
        Me.TxtRutaPrograma.TabIndex = 2
        '
        'LblRutaPrograma
        '
        Me.LblRutaPrograma.Location = New System.Drawing.Point(8, 160)
        Me.LblRutaPrograma.Name = "LblRutaPrograma"
        Me.LblRutaPrograma.Size = New System.Drawing.Size(155, 13)
        Me.LblRutaPrograma.TabIndex = 3
        Me.LblRutaPrograma.Text = "Ruta Programa Impresión"
        '
        'ChkCopiaAdicional
        '
        Me.ChkCopiaAdicional.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkCopiaAdicional.Location = New System.Drawing.Point(8, 192)
        Me.ChkCopiaAdicional.Name = "ChkCopiaAdicional"
        Me.ChkCopiaAdicional.Size = New System.Drawing.Size(184, 24)
        Me.ChkCopiaAdicional.TabIndex = 1
        Me.ChkCopiaAdicional.Text = "Generar Copia Adicional"
        '
        'CmbImpresoras
        '
        Me.CmbImpresoras.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbImpresoras_DesignTimeLayout.LayoutString = resources.GetString("CmbImpresoras_DesignTimeLayout.LayoutString")
        Me.CmbImpresoras.DesignTimeLayout = CmbImpresoras_DesignTimeLayout
        Me.CmbImpresoras.DisabledBackColor = System.Drawing.Color.White
        Me.CmbImpresoras.DisplayMember = "Text"
        Me.CmbImpresoras.Location = New System.Drawing.Point(176, 128)
        Me.CmbImpresoras.Name = "CmbImpresoras"
        Me.CmbImpresoras.SelectedIndex = -1
        Me.CmbImpresoras.SelectedItem = Nothing
        Me.CmbImpresoras.Size = New System.Drawing.Size(240, 21)
        Me.CmbImpresoras.TabIndex = 0
        Me.CmbImpresoras.ValueMember = "Value"
        '
        'LblImpresora
        '
        Me.LblImpresora.Location = New System.Drawing.Point(8, 128)
        Me.LblImpresora.Name = "LblImpresora"
        Me.LblImpresora.Size = New System.Drawing.Size(146, 13)
        Me.LblImpresora.TabIndex = 1
        Me.LblImpresora.Text = "Impresora Seleccionada"
        '
        'OpenDialog
        '
        Me.OpenDialog.FileName = "MIPF32.exe"
        Me.OpenDialog.Filter = "Archivo MIPF32 |MIPF32.exe"
        Me.OpenDialog.InitialDirectory = "C:\"
        Me.OpenDialog.Title = "Seleccionar Fichero MIPF32"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 432)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(466, 48)
        Me.PnlButtons.TabIndex = 10
        '
        'FrmInformacion
        '
        Me.FrmInformacion.Controls.Add(Me.BtnRutaFich)
        Me.FrmInformacion.Controls.Add(Me.ULblDescModelo)
        Me.FrmInformacion.Controls.Add(Me.TxtModelo)
        Me.FrmInformacion.Controls.Add(Me.Label2)
        Me.FrmInformacion.Controls.Add(Me.LblAdministración)
        Me.FrmInformacion.Controls.Add(Me.CmbAdministracion)
        Me.FrmInformacion.Controls.Add(Me.LblRutaFichero)
        Me.FrmInformacion.Controls.Add(Me.TxtRutaFichero)
        Me.FrmInformacion.Controls.Add(Me.ChkCopiaAdicional)
        Me.FrmInformacion.Controls.Add(Me.LblRutaPrograma)
        Me.FrmInformacion.Controls.Add(Me.TxtRutaPrograma)
        Me.FrmInformacion.Controls.Add(Me.LblImpresora)
        Me.FrmInformacion.Controls.Add(Me.CmbImpresoras)
        Me.FrmInformacion.Controls.Add(Me.BtnExaminar)
        Me.FrmInformacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmInformacion.Location = New System.Drawing.Point(0, 0)
        Me.FrmInformacion.Name = "FrmInformacion"
        Me.FrmInformacion.Size = New System.Drawing.Size(466, 224)
        Me.FrmInformacion.TabIndex = 11
        Me.FrmInformacion.TabStop = False
        Me.FrmInformacion.Text = "Datos Modelo"
        '
        'BtnRutaFich
        '
        Me.BtnRutaFich.ImageIndex = 3
        Me.BtnRutaFich.ImageList = Me.ImgList
        Me.BtnRutaFich.Location = New System.Drawing.Point(424, 88)
        Me.BtnRutaFich.Name = "BtnRutaFich"
        Me.BtnRutaFich.Size = New System.Drawing.Size(32, 32)
        Me.BtnRutaFich.TabIndex = 22
        '
        'ULblDescModelo
        '
        Me.ULblDescModelo.Location = New System.Drawing.Point(256, 24)
        Me.ULblDescModelo.Name = "ULblDescModelo"
        Me.ULblDescModelo.Size = New System.Drawing.Size(200, 23)
        Me.ULblDescModelo.TabIndex = 21
        '
        'TxtModelo
        '
        Me.TxtModelo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtModelo.Enabled = False
        Me.TxtModelo.Location = New System.Drawing.Point(128, 24)
        Me.TxtModelo.Name = "TxtModelo"
        Me.TxtModelo.Size = New System.Drawing.Size(120, 21)
        Me.TxtModelo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Modelo Declaración"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblAdministración
        '
        Me.LblAdministración.Location = New System.Drawing.Point(8, 56)
        Me.LblAdministración.Name = "LblAdministración"
        Me.LblAdministración.Size = New System.Drawing.Size(91, 13)
        Me.LblAdministración.TabIndex = 20
        Me.LblAdministración.Text = "Administración"
        Me.LblAdministración.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.CmbAdministracion.TabIndex = 2
        Me.CmbAdministracion.ValueMember = "Value"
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
        Me.TxtRutaFichero.Size = New System.Drawing.Size(240, 32)
        Me.TxtRutaFichero.TabIndex = 3
        '
        'FrmEjercicioPeriodo
        '
        Me.FrmEjercicioPeriodo.Controls.Add(Me.LblPeriodo)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.CmbPeriodo)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.LblEjercicio)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.ClbEjercicio)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.LblTrimestre)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.CmbTrimestre)
        Me.FrmEjercicioPeriodo.Controls.Add(Me.CmbPeriodoMes)
        Me.FrmEjercicioPeriodo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmEjercicioPeriodo.Location = New System.Drawing.Point(0, 224)
        Me.FrmEjercicioPeriodo.Name = "FrmEjercicioPeriodo"
        Me.FrmEjercicioPeriodo.Size = New System.Drawing.Size(466, 104)
        Me.FrmEjercicioPeriodo.TabIndex = 12
        Me.FrmEjercicioPeriodo.TabStop = False
        Me.FrmEjercicioPeriodo.Text = "Ejercicio / Periodo"
        '
        'LblPeriodo
        '
        Me.LblPeriodo.Enabled = False
        Me.LblPeriodo.Location = New System.Drawing.Point(8, 47)
        Me.LblPeriodo.Name = "LblPeriodo"
        Me.LblPeriodo.Size = New System.Drawing.Size(50, 13)
        Me.LblPeriodo.TabIndex = 20
        Me.LblPeriodo.Text = "Periodo"
        Me.LblPeriodo.Visible = False
        '
        'CmbPeriodo
        '
        CmbPeriodo_DesignTimeLayout.LayoutString = resources.GetString("CmbPeriodo_DesignTimeLayout.LayoutString")
        Me.CmbPeriodo.DesignTimeLayout = CmbPeriodo_DesignTimeLayout
        Me.CmbPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.CmbPeriodo.DisplayMember = "DescMesCierre"
        Me.CmbPeriodo.Enabled = False
        Me.CmbPeriodo.Location = New System.Drawing.Point(128, 47)
        Me.CmbPeriodo.Name = "CmbPeriodo"
        Me.CmbPeriodo.SelectedIndex = -1
        Me.CmbPeriodo.SelectedItem = Nothing
        Me.CmbPeriodo.Size = New System.Drawing.Size(176, 21)
        Me.CmbPeriodo.TabIndex = 6
        Me.CmbPeriodo.ValueMember = "Secuencia"
        Me.CmbPeriodo.Visible = False
        '
        'LblEjercicio
        '
        Me.LblEjercicio.Location = New System.Drawing.Point(8, 24)
        Me.LblEjercicio.Name = "LblEjercicio"
        Me.LblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.LblEjercicio.TabIndex = 2
        Me.LblEjercicio.Text = "Ejercicio"
        Me.LblEjercicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbEjercicio
        '
        Me.ClbEjercicio.CustomFormat = "yyyy"
        Me.ClbEjercicio.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Custom
        Me.ClbEjercicio.DayIncrement = 30
        Me.ClbEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.ClbEjercicio.Location = New System.Drawing.Point(128, 24)
        Me.ClbEjercicio.MonthIncrement = 11
        Me.ClbEjercicio.Name = "ClbEjercicio"
        Me.ClbEjercicio.Nullable = False
        Me.ClbEjercicio.ShowDropDown = False
        Me.ClbEjercicio.ShowNullButton = False
        Me.ClbEjercicio.ShowTodayButton = False
        Me.ClbEjercicio.ShowUpDown = True
        Me.ClbEjercicio.Size = New System.Drawing.Size(176, 21)
        Me.ClbEjercicio.TabIndex = 5
        '
        'LblTrimestre
        '
        Me.LblTrimestre.Location = New System.Drawing.Point(8, 72)
        Me.LblTrimestre.Name = "LblTrimestre"
        Me.LblTrimestre.Size = New System.Drawing.Size(62, 13)
        Me.LblTrimestre.TabIndex = 17
        Me.LblTrimestre.Text = "Trimestre"
        Me.LblTrimestre.Visible = False
        '
        'CmbTrimestre
        '
        CmbTrimestre_DesignTimeLayout.LayoutString = resources.GetString("CmbTrimestre_DesignTimeLayout.LayoutString")
        Me.CmbTrimestre.DesignTimeLayout = CmbTrimestre_DesignTimeLayout
        Me.CmbTrimestre.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTrimestre.DisplayMember = "Text"
        Me.CmbTrimestre.Enabled = False
        Me.CmbTrimestre.Location = New System.Drawing.Point(128, 72)
        Me.CmbTrimestre.Name = "CmbTrimestre"
        Me.CmbTrimestre.SelectedIndex = -1
        Me.CmbTrimestre.SelectedItem = Nothing
        Me.CmbTrimestre.Size = New System.Drawing.Size(176, 21)
        Me.CmbTrimestre.TabIndex = 7
        Me.CmbTrimestre.ValueMember = "Value"
        Me.CmbTrimestre.Visible = False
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
        Me.FrmParametros.Location = New System.Drawing.Point(0, 328)
        Me.FrmParametros.Name = "FrmParametros"
        Me.FrmParametros.Size = New System.Drawing.Size(466, 104)
        Me.FrmParametros.TabIndex = 8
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
        Me.GrdParametros.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdParametros.EntityName = Nothing
        Me.GrdParametros.Location = New System.Drawing.Point(3, 17)
        Me.GrdParametros.Name = "GrdParametros"
        Me.GrdParametros.PrimaryDataFields = Nothing
        Me.GrdParametros.SecondaryDataFields = Nothing
        Me.GrdParametros.Size = New System.Drawing.Size(460, 84)
        Me.GrdParametros.TabIndex = 9
        Me.GrdParametros.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdParametros.ViewName = Nothing
        '
        'CmbPeriodoMes
        '
        CmbPeriodoMes_DesignTimeLayout.LayoutString = resources.GetString("CmbPeriodoMes_DesignTimeLayout.LayoutString")
        Me.CmbPeriodoMes.DesignTimeLayout = CmbPeriodoMes_DesignTimeLayout
        Me.CmbPeriodoMes.DisabledBackColor = System.Drawing.Color.White
        Me.CmbPeriodoMes.DisplayMember = "Text"
        Me.CmbPeriodoMes.Enabled = False
        Me.CmbPeriodoMes.Location = New System.Drawing.Point(129, 47)
        Me.CmbPeriodoMes.Name = "CmbPeriodoMes"
        Me.CmbPeriodoMes.SelectedIndex = -1
        Me.CmbPeriodoMes.SelectedItem = Nothing
        Me.CmbPeriodoMes.Size = New System.Drawing.Size(176, 21)
        Me.CmbPeriodoMes.TabIndex = 6
        Me.CmbPeriodoMes.ValueMember = "Value"
        Me.CmbPeriodoMes.Visible = False
        '
        'FrmImprimirFichero
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(466, 480)
        Me.Controls.Add(Me.FrmEjercicioPeriodo)
        Me.Controls.Add(Me.FrmParametros)
        Me.Controls.Add(Me.FrmInformacion)
        Me.Controls.Add(Me.PnlButtons)
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmImprimirFichero"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones de Impresión de Ficheros"
        CType(Me.CmbImpresoras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmInformacion.ResumeLayout(False)
        Me.FrmInformacion.PerformLayout()
        CType(Me.CmbAdministracion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmEjercicioPeriodo.ResumeLayout(False)
        Me.FrmEjercicioPeriodo.PerformLayout()
        CType(Me.CmbPeriodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTrimestre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmParametros.ResumeLayout(False)
        CType(Me.GrdParametros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbPeriodoMes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
