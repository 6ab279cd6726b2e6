Partial Class FossVino
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents clbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFecha1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Tab As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UITabPageVino As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdVino As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UITabPageDeposito As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdDeposito As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCodigo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFilter As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFilter1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDDeposito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxError As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxRecuperado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxValidado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvCodigoFoss As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LbAnalisisPred As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDDeposito As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents clbFechaFilterHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaFilterDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CmbEmpresas As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkMultiEmpresa As Cyrinex.Expertis.Engine.UI.CheckBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim CmbEmpresas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxError_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxRecuperado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxValidado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdVino_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdVino_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FossVino))
        Dim grdDeposito_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdDeposito_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.clbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFecha1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbEmpresas = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkMultiEmpresa = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodigo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFilter = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFilter1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDDeposito = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxError = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxRecuperado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxValidado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.AdvCodigoFoss = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LbAnalisisPred = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDDeposito = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.clbFechaFilterHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaFilterDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Tab = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UITabPageVino = New Janus.Windows.UI.Tab.UITabPage
        Me.grdVino = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UITabPageDeposito = New Janus.Windows.UI.Tab.UITabPage
        Me.grdDeposito = New Cyrinex.Expertis.Engine.UI.Grid
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CmbEmpresas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxRecuperado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxValidado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.UITabPageVino.SuspendLayout()
        CType(Me.grdVino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UITabPageDeposito.SuspendLayout()
        CType(Me.grdDeposito, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(369, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Tab)
        Me.MainPanel.Controls.Add(Me.Frame1)
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Size = New System.Drawing.Size(696, 362)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(696, 362)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.clbFechaHasta)
        Me.Panel1.Controls.Add(Me.clbFechaDesde)
        Me.Panel1.Controls.Add(Me.lblFecha)
        Me.Panel1.Controls.Add(Me.lblFecha1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(696, 48)
        Me.Panel1.TabIndex = 0
        '
        'clbFechaHasta
        '
        Me.clbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaHasta.Location = New System.Drawing.Point(368, 16)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(104, 21)
        Me.clbFechaHasta.TabIndex = 13
        '
        'clbFechaDesde
        '
        Me.clbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDesde.Location = New System.Drawing.Point(160, 16)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(104, 21)
        Me.clbFechaDesde.TabIndex = 12
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(72, 16)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(80, 13)
        Me.lblFecha.TabIndex = 10
        Me.lblFecha.Text = "Fecha Desde"
        '
        'lblFecha1
        '
        Me.lblFecha1.Location = New System.Drawing.Point(288, 16)
        Me.lblFecha1.Name = "lblFecha1"
        Me.lblFecha1.Size = New System.Drawing.Size(76, 13)
        Me.lblFecha1.TabIndex = 11
        Me.lblFecha1.Text = "Fecha Hasta"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.CmbEmpresas)
        Me.Frame1.Controls.Add(Me.LblEmpresa)
        Me.Frame1.Controls.Add(Me.ChkMultiEmpresa)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.lblCodigo)
        Me.Frame1.Controls.Add(Me.lblFechaFilter)
        Me.Frame1.Controls.Add(Me.lblFechaFilter1)
        Me.Frame1.Controls.Add(Me.lblIDDeposito)
        Me.Frame1.Controls.Add(Me.lblIDArticulo)
        Me.Frame1.Controls.Add(Me.cbxError)
        Me.Frame1.Controls.Add(Me.cbxRecuperado)
        Me.Frame1.Controls.Add(Me.cbxValidado)
        Me.Frame1.Controls.Add(Me.AdvCodigoFoss)
        Me.Frame1.Controls.Add(Me.LbAnalisisPred)
        Me.Frame1.Controls.Add(Me.advIDArticulo)
        Me.Frame1.Controls.Add(Me.advIDDeposito)
        Me.Frame1.Controls.Add(Me.clbFechaFilterHasta)
        Me.Frame1.Controls.Add(Me.clbFechaFilterDesde)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame1.Location = New System.Drawing.Point(0, 238)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(696, 124)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Criterios de Selección"
        '
        'CmbEmpresas
        '
        CmbEmpresas_DesignTimeLayout.LayoutString = resources.GetString("CmbEmpresas_DesignTimeLayout.LayoutString")
        Me.CmbEmpresas.DesignTimeLayout = CmbEmpresas_DesignTimeLayout
        Me.CmbEmpresas.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEmpresas.DisplayMember = "DescBaseDatos"
        Me.CmbEmpresas.Location = New System.Drawing.Point(336, 96)
        Me.CmbEmpresas.Name = "CmbEmpresas"
        Me.CmbEmpresas.SelectedIndex = -1
        Me.CmbEmpresas.SelectedItem = Nothing
        Me.CmbEmpresas.Size = New System.Drawing.Size(120, 21)
        Me.CmbEmpresas.TabIndex = 69
        Me.CmbEmpresas.ValueMember = "IDBaseDatos"
        Me.CmbEmpresas.Visible = False
        '
        'LblEmpresa
        '
        Me.LblEmpresa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblEmpresa.Location = New System.Drawing.Point(256, 100)
        Me.LblEmpresa.Name = "LblEmpresa"
        Me.LblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.LblEmpresa.TabIndex = 70
        Me.LblEmpresa.Text = "Empresa"
        Me.LblEmpresa.Visible = False
        '
        'ChkMultiEmpresa
        '
        Me.ChkMultiEmpresa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkMultiEmpresa.Location = New System.Drawing.Point(256, 70)
        Me.ChkMultiEmpresa.Name = "ChkMultiEmpresa"
        Me.ChkMultiEmpresa.Size = New System.Drawing.Size(200, 23)
        Me.ChkMultiEmpresa.TabIndex = 68
        Me.ChkMultiEmpresa.Text = "Multi-Empresa"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(480, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Error"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(480, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "Recuperado"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(480, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "Validado"
        '
        'lblCodigo
        '
        Me.lblCodigo.Location = New System.Drawing.Point(24, 72)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(76, 13)
        Me.lblCodigo.TabIndex = 64
        Me.lblCodigo.Text = "Código Foss"
        '
        'lblFechaFilter
        '
        Me.lblFechaFilter.Location = New System.Drawing.Point(256, 48)
        Me.lblFechaFilter.Name = "lblFechaFilter"
        Me.lblFechaFilter.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaFilter.TabIndex = 54
        Me.lblFechaFilter.Text = "Fecha Desde"
        '
        'lblFechaFilter1
        '
        Me.lblFechaFilter1.Location = New System.Drawing.Point(256, 24)
        Me.lblFechaFilter1.Name = "lblFechaFilter1"
        Me.lblFechaFilter1.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaFilter1.TabIndex = 57
        Me.lblFechaFilter1.Text = "Fecha Hasta"
        '
        'lblIDDeposito
        '
        Me.lblIDDeposito.Location = New System.Drawing.Point(24, 24)
        Me.lblIDDeposito.Name = "lblIDDeposito"
        Me.lblIDDeposito.Size = New System.Drawing.Size(57, 13)
        Me.lblIDDeposito.TabIndex = 60
        Me.lblIDDeposito.Text = "Depósito"
        '
        'lblIDArticulo
        '
        Me.lblIDArticulo.Location = New System.Drawing.Point(24, 48)
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblIDArticulo.TabIndex = 62
        Me.lblIDArticulo.Text = "Artículo"
        '
        'cbxError
        '
        cbxError_DesignTimeLayout.LayoutString = resources.GetString("cbxError_DesignTimeLayout.LayoutString")
        Me.cbxError.DesignTimeLayout = cbxError_DesignTimeLayout
        Me.cbxError.DisabledBackColor = System.Drawing.Color.White
        Me.cbxError.Location = New System.Drawing.Point(568, 72)
        Me.cbxError.Name = "cbxError"
        Me.cbxError.SelectedIndex = -1
        Me.cbxError.SelectedItem = Nothing
        Me.cbxError.Size = New System.Drawing.Size(104, 21)
        Me.cbxError.TabIndex = 61
        '
        'cbxRecuperado
        '
        cbxRecuperado_DesignTimeLayout.LayoutString = resources.GetString("cbxRecuperado_DesignTimeLayout.LayoutString")
        Me.cbxRecuperado.DesignTimeLayout = cbxRecuperado_DesignTimeLayout
        Me.cbxRecuperado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxRecuperado.Location = New System.Drawing.Point(568, 48)
        Me.cbxRecuperado.Name = "cbxRecuperado"
        Me.cbxRecuperado.SelectedIndex = -1
        Me.cbxRecuperado.SelectedItem = Nothing
        Me.cbxRecuperado.Size = New System.Drawing.Size(104, 21)
        Me.cbxRecuperado.TabIndex = 59
        '
        'cbxValidado
        '
        cbxValidado_DesignTimeLayout.LayoutString = resources.GetString("cbxValidado_DesignTimeLayout.LayoutString")
        Me.cbxValidado.DesignTimeLayout = cbxValidado_DesignTimeLayout
        Me.cbxValidado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxValidado.Location = New System.Drawing.Point(568, 24)
        Me.cbxValidado.Name = "cbxValidado"
        Me.cbxValidado.SelectedIndex = -1
        Me.cbxValidado.SelectedItem = Nothing
        Me.cbxValidado.Size = New System.Drawing.Size(104, 21)
        Me.cbxValidado.TabIndex = 58
        '
        'AdvCodigoFoss
        '
        Me.AdvCodigoFoss.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCodigoFoss.EntityName = "bdgFossVino"
        Me.AdvCodigoFoss.Location = New System.Drawing.Point(112, 72)
        Me.AdvCodigoFoss.Name = "AdvCodigoFoss"
        Me.AdvCodigoFoss.SecondaryDataFields = "CodigoFoss"
        Me.AdvCodigoFoss.Size = New System.Drawing.Size(120, 23)
        Me.AdvCodigoFoss.TabIndex = 53
        Me.AdvCodigoFoss.ViewName = "frmBdgFossVino"
        '
        'LbAnalisisPred
        '
        Me.LbAnalisisPred.AutoSize = False
        Me.LbAnalisisPred.Location = New System.Drawing.Point(240, 72)
        Me.LbAnalisisPred.Name = "LbAnalisisPred"
        Me.LbAnalisisPred.Size = New System.Drawing.Size(216, 21)
        Me.LbAnalisisPred.TabIndex = 63
        '
        'advIDArticulo
        '
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.DisplayField = "IDArticulo"
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(112, 48)
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(121, 23)
        Me.advIDArticulo.TabIndex = 52
        '
        'advIDDeposito
        '
        Me.advIDDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.advIDDeposito.DisplayField = "IDDeposito"
        Me.advIDDeposito.EntityName = "BdgDeposito"
        Me.advIDDeposito.Location = New System.Drawing.Point(112, 24)
        Me.advIDDeposito.Name = "advIDDeposito"
        Me.advIDDeposito.PrimaryDataFields = "IDDeposito"
        Me.advIDDeposito.Size = New System.Drawing.Size(121, 23)
        Me.advIDDeposito.TabIndex = 51
        '
        'clbFechaFilterHasta
        '
        Me.clbFechaFilterHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFilterHasta.ForeColor = System.Drawing.Color.FromArgb(96, 96, 80)
        Me.clbFechaFilterHasta.Location = New System.Drawing.Point(336, 24)
        Me.clbFechaFilterHasta.Name = "clbFechaFilterHasta"
        Me.clbFechaFilterHasta.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaFilterHasta.TabIndex = 55
        '
        'clbFechaFilterDesde
        '
        Me.clbFechaFilterDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFilterDesde.ForeColor = System.Drawing.Color.FromArgb(96, 96, 80)
        Me.clbFechaFilterDesde.Location = New System.Drawing.Point(336, 48)
        Me.clbFechaFilterDesde.Name = "clbFechaFilterDesde"
        Me.clbFechaFilterDesde.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaFilterDesde.TabIndex = 56
        '
        'Tab
        '
        Me.Tab.BackColor = System.Drawing.Color.White
        Me.Tab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab.Location = New System.Drawing.Point(0, 48)
        Me.Tab.Name = "Tab"
        Me.Tab.Size = New System.Drawing.Size(696, 190)
        Me.Tab.TabIndex = 2
        Me.Tab.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UITabPageVino, Me.UITabPageDeposito})
        Me.Tab.UseThemes = True
        '
        'UITabPageVino
        '
        Me.UITabPageVino.Controls.Add(Me.grdVino)
        Me.UITabPageVino.Key = "Vino"
        Me.UITabPageVino.Location = New System.Drawing.Point(1, 21)
        Me.UITabPageVino.Name = "UITabPageVino"
        Me.UITabPageVino.Size = New System.Drawing.Size(694, 168)
        Me.UITabPageVino.TabStop = True
        Me.UITabPageVino.Text = "Vino"
        '
        'grdVino
        '
        grdVino_DesignTimeLayout_Reference_0.Instance = resources.GetObject("grdVino_DesignTimeLayout_Reference_0.Instance")
        grdVino_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {grdVino_DesignTimeLayout_Reference_0})
        grdVino_DesignTimeLayout.LayoutString = resources.GetString("grdVino_DesignTimeLayout.LayoutString")
        Me.grdVino.DesignTimeLayout = grdVino_DesignTimeLayout
        Me.grdVino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdVino.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdVino.EntityName = "BdgFossVino"
        Me.grdVino.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdVino.ImageList = Me.ImageList1
        Me.grdVino.KeyField = "IDFossVino;Empresa"
        Me.grdVino.Location = New System.Drawing.Point(0, 0)
        Me.grdVino.Name = "grdVino"
        Me.grdVino.PrimaryDataFields = Nothing
        Me.grdVino.SecondaryDataFields = Nothing
        Me.grdVino.Size = New System.Drawing.Size(694, 168)
        Me.grdVino.TabIndex = 0
        Me.grdVino.UseCheck = True
        Me.grdVino.ViewName = "frmBdgFossVino"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "find_again.ico")
        '
        'UITabPageDeposito
        '
        Me.UITabPageDeposito.Controls.Add(Me.grdDeposito)
        Me.UITabPageDeposito.Key = "Deposito"
        Me.UITabPageDeposito.Location = New System.Drawing.Point(1, 21)
        Me.UITabPageDeposito.Name = "UITabPageDeposito"
        Me.UITabPageDeposito.Size = New System.Drawing.Size(694, 168)
        Me.UITabPageDeposito.TabStop = True
        Me.UITabPageDeposito.Text = "Deposito"
        '
        'grdDeposito
        '
        grdDeposito_DesignTimeLayout_Reference_0.Instance = resources.GetObject("grdDeposito_DesignTimeLayout_Reference_0.Instance")
        grdDeposito_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {grdDeposito_DesignTimeLayout_Reference_0})
        grdDeposito_DesignTimeLayout.LayoutString = resources.GetString("grdDeposito_DesignTimeLayout.LayoutString")
        Me.grdDeposito.DesignTimeLayout = grdDeposito_DesignTimeLayout
        Me.grdDeposito.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDeposito.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdDeposito.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdDeposito.EntityName = "BdgFossVino"
        Me.grdDeposito.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdDeposito.ImageList = Me.ImageList1
        Me.grdDeposito.KeyField = "IDFossVino;Empresa"
        Me.grdDeposito.Location = New System.Drawing.Point(0, 0)
        Me.grdDeposito.Name = "grdDeposito"
        Me.grdDeposito.PrimaryDataFields = Nothing
        Me.grdDeposito.SecondaryDataFields = Nothing
        Me.grdDeposito.Size = New System.Drawing.Size(694, 168)
        Me.grdDeposito.TabIndex = 0
        Me.grdDeposito.UseCheck = True
        Me.grdDeposito.ViewName = "frmBdgFossDeposito"
        '
        'FossVino
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(704, 450)
        Me.EntityName = "BdgFossVino"
        Me.Name = "FossVino"
        Me.Text = "Foss Vino"
        Me.UseCheck = True
        Me.ViewName = "frmBdgFossVino"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.CmbEmpresas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxRecuperado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxValidado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        Me.UITabPageVino.ResumeLayout(False)
        CType(Me.grdVino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UITabPageDeposito.ResumeLayout(False)
        CType(Me.grdDeposito, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
