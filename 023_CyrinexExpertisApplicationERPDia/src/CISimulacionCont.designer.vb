Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class CISimulacionCont
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents Print As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Aceptar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommandBar1 As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents Print1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents IncrementarNAsiento1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Aceptar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblfwiSaldoCuenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDescCContable As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiTotalDebe As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalDebe As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalHaber As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalHaber As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalDescuadre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalDescuadre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiDescCContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiSaldoCuenta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents jngDescuadres As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PanelPic As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents tbsEjercicio As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPagePicCriterios As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Export As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Edit As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents XML As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CSV As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Excel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Edit1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents XML1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CSV1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Excel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents lblfwiDescEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDescEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents chkNIIF As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkTributario As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiTotalDebeB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiTotalHaberB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiTotalDescuadreB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jngDescuadres_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CISimulacionCont))
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.UiCommandBar1 = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.Print1 = New Janus.Windows.UI.CommandBars.UICommand("Print")
        Me.IncrementarNAsiento1 = New Janus.Windows.UI.CommandBars.UICommand("Export")
        Me.Aceptar1 = New Janus.Windows.UI.CommandBars.UICommand("Aceptar")
        Me.Print = New Janus.Windows.UI.CommandBars.UICommand("Print")
        Me.Export = New Janus.Windows.UI.CommandBars.UICommand("Export")
        Me.Edit1 = New Janus.Windows.UI.CommandBars.UICommand("Edit")
        Me.XML1 = New Janus.Windows.UI.CommandBars.UICommand("XML")
        Me.CSV1 = New Janus.Windows.UI.CommandBars.UICommand("CSV")
        Me.Excel1 = New Janus.Windows.UI.CommandBars.UICommand("Excel")
        Me.Edit = New Janus.Windows.UI.CommandBars.UICommand("Edit")
        Me.XML = New Janus.Windows.UI.CommandBars.UICommand("XML")
        Me.CSV = New Janus.Windows.UI.CommandBars.UICommand("CSV")
        Me.Excel = New Janus.Windows.UI.CommandBars.UICommand("Excel")
        Me.Aceptar = New Janus.Windows.UI.CommandBars.UICommand("Aceptar")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiTotalDebeB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiTotalHaberB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiTotalDescuadreB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.chkNIIF = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkTributario = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiDescEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiDescEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.jngDescuadres = New Cyrinex.Expertis.Engine.UI.Grid
        Me.lblfwiSaldoCuenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDescCContable = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiTotalDebe = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalDebe = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalHaber = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalHaber = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalDescuadre = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalDescuadre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiDescCContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiSaldoCuenta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.PanelPic = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.tbsEjercicio = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagePicCriterios = New Janus.Windows.UI.Tab.UITabPage
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.FraCriterios.SuspendLayout()
        CType(Me.jngDescuadres, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPic.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbsEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbsEjercicio.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBar1})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Print, Me.Export, Me.Edit, Me.XML, Me.CSV, Me.Excel, Me.Aceptar})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.Id = New System.Guid("938f1870-2a72-48c3-b659-7eec2e141282")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 0)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'UiCommandBar1
        '
        Me.UiCommandBar1.CommandManager = Me.UiCommandManager1
        Me.UiCommandBar1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Print1, Me.IncrementarNAsiento1, Me.Aceptar1})
        Me.UiCommandBar1.Key = "Toolbar"
        Me.UiCommandBar1.Location = New System.Drawing.Point(0, 0)
        Me.UiCommandBar1.Name = "UiCommandBar1"
        Me.UiCommandBar1.RowIndex = 0
        Me.UiCommandBar1.Size = New System.Drawing.Size(174, 28)
        Me.UiCommandBar1.Text = "CommandBar1"
        '
        'Print1
        '
        Me.Print1.Key = "Print"
        Me.Print1.Name = "Print1"
        '
        'IncrementarNAsiento1
        '
        Me.IncrementarNAsiento1.Key = "Export"
        Me.IncrementarNAsiento1.Name = "IncrementarNAsiento1"
        '
        'Aceptar1
        '
        Me.Aceptar1.Key = "Aceptar"
        Me.Aceptar1.Name = "Aceptar1"
        '
        'Print
        '
        Me.Print.Key = "Print"
        Me.Print.Name = "Print"
        Me.Print.Text = "Print"
        '
        'Export
        '
        Me.Export.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Edit1, Me.XML1, Me.CSV1, Me.Excel1})
        Me.Export.Key = "Export"
        Me.Export.Name = "Export"
        Me.Export.Text = "Export"
        '
        'Edit1
        '
        Me.Edit1.Key = "Edit"
        Me.Edit1.Name = "Edit1"
        '
        'XML1
        '
        Me.XML1.Key = "XML"
        Me.XML1.Name = "XML1"
        '
        'CSV1
        '
        Me.CSV1.Key = "CSV"
        Me.CSV1.Name = "CSV1"
        '
        'Excel1
        '
        Me.Excel1.Key = "Excel"
        Me.Excel1.Name = "Excel1"
        '
        'Edit
        '
        Me.Edit.Key = "Edit"
        Me.Edit.Name = "Edit"
        Me.Edit.Text = "Edit"
        '
        'XML
        '
        Me.XML.Key = "XML"
        Me.XML.Name = "XML"
        Me.XML.Text = "A XML"
        '
        'CSV
        '
        Me.CSV.Key = "CSV"
        Me.CSV.Name = "CSV"
        Me.CSV.Text = "A CSV"
        '
        'Excel
        '
        Me.Excel.Key = "Excel"
        Me.Excel.Name = "Excel"
        Me.Excel.Text = "A Excel"
        '
        'Aceptar
        '
        Me.Aceptar.Key = "Aceptar"
        Me.Aceptar.Name = "Aceptar"
        Me.Aceptar.Shortcut = System.Windows.Forms.Shortcut.F9
        Me.Aceptar.Text = "Aceptar"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBar1})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.UiCommandBar1)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(696, 28)
        '
        'FraCriterios
        '
        Me.FraCriterios.Controls.Add(Me.fwiTotalDebeB)
        Me.FraCriterios.Controls.Add(Me.fwiTotalHaberB)
        Me.FraCriterios.Controls.Add(Me.fwiTotalDescuadreB)
        Me.FraCriterios.Controls.Add(Me.chkNIIF)
        Me.FraCriterios.Controls.Add(Me.chkTributario)
        Me.FraCriterios.Controls.Add(Me.fwiDescEjercicio)
        Me.FraCriterios.Controls.Add(Me.lblfwiDescEjercicio)
        Me.FraCriterios.Controls.Add(Me.jngDescuadres)
        Me.FraCriterios.Controls.Add(Me.lblfwiSaldoCuenta)
        Me.FraCriterios.Controls.Add(Me.fwiDescCContable)
        Me.FraCriterios.Controls.Add(Me.lblfwiTotalDebe)
        Me.FraCriterios.Controls.Add(Me.fwiTotalDebe)
        Me.FraCriterios.Controls.Add(Me.lblfwiTotalHaber)
        Me.FraCriterios.Controls.Add(Me.fwiTotalHaber)
        Me.FraCriterios.Controls.Add(Me.lblfwiTotalDescuadre)
        Me.FraCriterios.Controls.Add(Me.fwiTotalDescuadre)
        Me.FraCriterios.Controls.Add(Me.lblfwiDescCContable)
        Me.FraCriterios.Controls.Add(Me.fwiSaldoCuenta)
        Me.FraCriterios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCriterios.Location = New System.Drawing.Point(0, 335)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(696, 174)
        Me.FraCriterios.TabIndex = 5
        Me.FraCriterios.TabStop = False
        '
        'fwiTotalDebeB
        '
        Me.fwiTotalDebeB.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalDebeB.Enabled = False
        Me.fwiTotalDebeB.Location = New System.Drawing.Point(376, 56)
        Me.fwiTotalDebeB.Name = "fwiTotalDebeB"
        Me.fwiTotalDebeB.ReadOnly = True
        Me.fwiTotalDebeB.Size = New System.Drawing.Size(96, 21)
        Me.fwiTotalDebeB.TabIndex = 22
        '
        'fwiTotalHaberB
        '
        Me.fwiTotalHaberB.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalHaberB.Enabled = False
        Me.fwiTotalHaberB.Location = New System.Drawing.Point(484, 56)
        Me.fwiTotalHaberB.Name = "fwiTotalHaberB"
        Me.fwiTotalHaberB.ReadOnly = True
        Me.fwiTotalHaberB.Size = New System.Drawing.Size(96, 21)
        Me.fwiTotalHaberB.TabIndex = 21
        '
        'fwiTotalDescuadreB
        '
        Me.fwiTotalDescuadreB.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalDescuadreB.Enabled = False
        Me.fwiTotalDescuadreB.Location = New System.Drawing.Point(592, 56)
        Me.fwiTotalDescuadreB.Name = "fwiTotalDescuadreB"
        Me.fwiTotalDescuadreB.ReadOnly = True
        Me.fwiTotalDescuadreB.Size = New System.Drawing.Size(96, 21)
        Me.fwiTotalDescuadreB.TabIndex = 20
        '
        'chkNIIF
        '
        Me.chkNIIF.Location = New System.Drawing.Point(154, 111)
        Me.chkNIIF.Name = "chkNIIF"
        Me.chkNIIF.Size = New System.Drawing.Size(104, 23)
        Me.chkNIIF.TabIndex = 19
        Me.chkNIIF.Text = "NIIF"
        '
        'chkTributario
        '
        Me.chkTributario.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.chkTributario.Location = New System.Drawing.Point(13, 111)
        Me.chkTributario.Name = "chkTributario"
        Me.chkTributario.Size = New System.Drawing.Size(104, 23)
        Me.chkTributario.TabIndex = 18
        Me.chkTributario.Text = "Tributario"
        '
        'fwiDescEjercicio
        '
        Me.fwiDescEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescEjercicio.Enabled = False
        Me.fwiDescEjercicio.Location = New System.Drawing.Point(84, 14)
        Me.fwiDescEjercicio.Name = "fwiDescEjercicio"
        Me.fwiDescEjercicio.Size = New System.Drawing.Size(236, 21)
        Me.fwiDescEjercicio.TabIndex = 17
        '
        'lblfwiDescEjercicio
        '
        Me.lblfwiDescEjercicio.Location = New System.Drawing.Point(10, 16)
        Me.lblfwiDescEjercicio.Name = "lblfwiDescEjercicio"
        Me.lblfwiDescEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiDescEjercicio.TabIndex = 16
        Me.lblfwiDescEjercicio.Text = "Ejercicio"
        '
        'jngDescuadres
        '
        Me.jngDescuadres.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngDescuadres.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngDescuadres.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        jngDescuadres_DesignTimeLayout.LayoutString = resources.GetString("jngDescuadres_DesignTimeLayout.LayoutString")
        Me.jngDescuadres.DesignTimeLayout = jngDescuadres_DesignTimeLayout
        Me.jngDescuadres.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.jngDescuadres.EntityName = Nothing
        Me.jngDescuadres.Location = New System.Drawing.Point(376, 82)
        Me.jngDescuadres.Name = "jngDescuadres"
        Me.jngDescuadres.PrimaryDataFields = Nothing
        Me.jngDescuadres.SecondaryDataFields = Nothing
        Me.jngDescuadres.Size = New System.Drawing.Size(312, 86)
        Me.jngDescuadres.TabIndex = 15
        Me.jngDescuadres.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngDescuadres.ViewName = Nothing
        '
        'lblfwiSaldoCuenta
        '
        Me.lblfwiSaldoCuenta.Location = New System.Drawing.Point(10, 40)
        Me.lblfwiSaldoCuenta.Name = "lblfwiSaldoCuenta"
        Me.lblfwiSaldoCuenta.Size = New System.Drawing.Size(39, 13)
        Me.lblfwiSaldoCuenta.TabIndex = 3
        Me.lblfwiSaldoCuenta.Text = "Saldo"
        '
        'fwiDescCContable
        '
        Me.fwiDescCContable.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescCContable.Enabled = False
        Me.fwiDescCContable.Location = New System.Drawing.Point(84, 62)
        Me.fwiDescCContable.Name = "fwiDescCContable"
        Me.fwiDescCContable.ReadOnly = True
        Me.fwiDescCContable.Size = New System.Drawing.Size(284, 21)
        Me.fwiDescCContable.TabIndex = 8
        '
        'lblfwiTotalDebe
        '
        Me.lblfwiTotalDebe.Location = New System.Drawing.Point(376, 9)
        Me.lblfwiTotalDebe.Name = "lblfwiTotalDebe"
        Me.lblfwiTotalDebe.Size = New System.Drawing.Size(37, 13)
        Me.lblfwiTotalDebe.TabIndex = 11
        Me.lblfwiTotalDebe.Text = "Debe"
        '
        'fwiTotalDebe
        '
        Me.fwiTotalDebe.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalDebe.Enabled = False
        Me.fwiTotalDebe.Location = New System.Drawing.Point(376, 32)
        Me.fwiTotalDebe.Name = "fwiTotalDebe"
        Me.fwiTotalDebe.ReadOnly = True
        Me.fwiTotalDebe.Size = New System.Drawing.Size(96, 21)
        Me.fwiTotalDebe.TabIndex = 6
        '
        'lblfwiTotalHaber
        '
        Me.lblfwiTotalHaber.Location = New System.Drawing.Point(484, 9)
        Me.lblfwiTotalHaber.Name = "lblfwiTotalHaber"
        Me.lblfwiTotalHaber.Size = New System.Drawing.Size(41, 13)
        Me.lblfwiTotalHaber.TabIndex = 12
        Me.lblfwiTotalHaber.Text = "Haber"
        '
        'fwiTotalHaber
        '
        Me.fwiTotalHaber.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalHaber.Enabled = False
        Me.fwiTotalHaber.Location = New System.Drawing.Point(484, 32)
        Me.fwiTotalHaber.Name = "fwiTotalHaber"
        Me.fwiTotalHaber.ReadOnly = True
        Me.fwiTotalHaber.Size = New System.Drawing.Size(96, 21)
        Me.fwiTotalHaber.TabIndex = 5
        '
        'lblfwiTotalDescuadre
        '
        Me.lblfwiTotalDescuadre.Location = New System.Drawing.Point(592, 9)
        Me.lblfwiTotalDescuadre.Name = "lblfwiTotalDescuadre"
        Me.lblfwiTotalDescuadre.Size = New System.Drawing.Size(68, 13)
        Me.lblfwiTotalDescuadre.TabIndex = 13
        Me.lblfwiTotalDescuadre.Text = "Descuadre"
        '
        'fwiTotalDescuadre
        '
        Me.fwiTotalDescuadre.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalDescuadre.Enabled = False
        Me.fwiTotalDescuadre.Location = New System.Drawing.Point(592, 32)
        Me.fwiTotalDescuadre.Name = "fwiTotalDescuadre"
        Me.fwiTotalDescuadre.ReadOnly = True
        Me.fwiTotalDescuadre.Size = New System.Drawing.Size(96, 21)
        Me.fwiTotalDescuadre.TabIndex = 4
        '
        'lblfwiDescCContable
        '
        Me.lblfwiDescCContable.Location = New System.Drawing.Point(10, 64)
        Me.lblfwiDescCContable.Name = "lblfwiDescCContable"
        Me.lblfwiDescCContable.Size = New System.Drawing.Size(71, 13)
        Me.lblfwiDescCContable.TabIndex = 14
        Me.lblfwiDescCContable.Text = "C.Contable"
        '
        'fwiSaldoCuenta
        '
        Me.fwiSaldoCuenta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiSaldoCuenta.Enabled = False
        Me.fwiSaldoCuenta.Location = New System.Drawing.Point(84, 38)
        Me.fwiSaldoCuenta.Name = "fwiSaldoCuenta"
        Me.fwiSaldoCuenta.ReadOnly = True
        Me.fwiSaldoCuenta.Size = New System.Drawing.Size(136, 21)
        Me.fwiSaldoCuenta.TabIndex = 3
        '
        'PanelPic
        '
        Me.PanelPic.Controls.Add(Me.Grid)
        Me.PanelPic.Controls.Add(Me.tbsEjercicio)
        Me.PanelPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPic.Location = New System.Drawing.Point(0, 28)
        Me.PanelPic.Name = "PanelPic"
        Me.PanelPic.Size = New System.Drawing.Size(696, 307)
        Me.PanelPic.TabIndex = 6
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCContable", "PlanContable", "IDCContable"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NObra", "ObraCabecera", "NObra", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDObra", "IDObra")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDMoneda", "Moneda", "IDMoneda")})
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Grid_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.Grid.EntityName = "DiarioContable"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.Location = New System.Drawing.Point(0, 0)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.RequeryManually = True
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(696, 283)
        Me.Grid.TabIndex = 8
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'tbsEjercicio
        '
        Me.tbsEjercicio.BackColor = System.Drawing.Color.Silver
        Me.tbsEjercicio.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbsEjercicio.Location = New System.Drawing.Point(0, 283)
        Me.tbsEjercicio.Name = "tbsEjercicio"
        Me.tbsEjercicio.Size = New System.Drawing.Size(696, 24)
        Me.tbsEjercicio.TabIndex = 7
        Me.tbsEjercicio.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagePicCriterios})
        Me.tbsEjercicio.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Bottom
        Me.tbsEjercicio.UseThemes = True
        '
        'TabPagePicCriterios
        '
        Me.TabPagePicCriterios.Location = New System.Drawing.Point(1, 1)
        Me.TabPagePicCriterios.Name = "TabPagePicCriterios"
        Me.TabPagePicCriterios.Size = New System.Drawing.Size(694, 2)
        Me.TabPagePicCriterios.TabStop = True
        Me.TabPagePicCriterios.Text = "PicCriterios"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder.ico")
        Me.ImageList1.Images.SetKeyName(1, "folder_view.ico")
        Me.ImageList1.Images.SetKeyName(2, "folder_delete.ico")
        Me.ImageList1.Images.SetKeyName(3, "note_edit.ico")
        '
        'CISimulacionCont
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.Controls.Add(Me.PanelPic)
        Me.Controls.Add(Me.FraCriterios)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "CISimulacionCont"
        Me.NavigationFields = ""
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.FraCriterios.ResumeLayout(False)
        Me.FraCriterios.PerformLayout()
        CType(Me.jngDescuadres, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPic.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbsEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbsEjercicio.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
End Class
End Namespace
