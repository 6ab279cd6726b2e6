<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIFactElect
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim GrdPendientesPDF_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
		Dim GrdPendientesXML_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
		Dim GrdEnviadosPDF_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
		Dim GrdSinFirmarPDF_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
		Dim GrdSinFirmarXML_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
		Dim GrdEnviadosXML_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIFactElect))
		Me.TbcTipoFichero = New Cyrinex.Expertis.Engine.UI.Tab
		Me.TabFichPDF = New Janus.Windows.UI.Tab.UITabPage
		Me.TbcFicherosPDF = New Cyrinex.Expertis.Engine.UI.Tab
		Me.TbSinFirmarPDF = New Janus.Windows.UI.Tab.UITabPage
		Me.FrmSinFirmarPDF = New Cyrinex.Expertis.Engine.UI.Frame
		Me.GrdSinFirmarPDF = New Cyrinex.Expertis.Engine.UI.Grid
		Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
		Me.TbPendientesPDF = New Janus.Windows.UI.Tab.UITabPage
		Me.FrmListaPendientesPDF = New Cyrinex.Expertis.Engine.UI.Frame
		Me.GrdPendientesPDF = New Cyrinex.Expertis.Engine.UI.Grid
		Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
		Me.FrmListaEnviadosPDF = New Cyrinex.Expertis.Engine.UI.Frame
		Me.GrdEnviadosPDF = New Cyrinex.Expertis.Engine.UI.Grid
		Me.TabFichXML = New Janus.Windows.UI.Tab.UITabPage
		Me.TbcFicherosXML = New Cyrinex.Expertis.Engine.UI.Tab
		Me.TbSinFirmarXML = New Janus.Windows.UI.Tab.UITabPage
		Me.FrmSinFirmarXML = New Cyrinex.Expertis.Engine.UI.Frame
		Me.GrdSinFirmarXML = New Cyrinex.Expertis.Engine.UI.Grid
		Me.TbPendientesXML = New Janus.Windows.UI.Tab.UITabPage
		Me.FrmListaPendientesXML = New Cyrinex.Expertis.Engine.UI.Frame
		Me.GrdPendientesXML = New Cyrinex.Expertis.Engine.UI.Grid
		Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
		Me.GrdEnviadosXML = New Cyrinex.Expertis.Engine.UI.Grid
		Me.cmdMarcar = New Janus.Windows.UI.CommandBars.UICommand("cmdMarcar")
		Me.cmdDesmarcar = New Janus.Windows.UI.CommandBars.UICommand("cmdDesmarcar")
		Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
		Me.cmdMarcar1 = New Janus.Windows.UI.CommandBars.UICommand("cmdMarcar")
		Me.cmdDesmarcar1 = New Janus.Windows.UI.CommandBars.UICommand("cmdDesmarcar")
		CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.MainPanel.SuspendLayout()
		Me.MainPanelCIMntoContainer.SuspendLayout()
		CType(Me.TbcTipoFichero, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TbcTipoFichero.SuspendLayout()
		Me.TabFichPDF.SuspendLayout()
		CType(Me.TbcFicherosPDF, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TbcFicherosPDF.SuspendLayout()
		Me.TbSinFirmarPDF.SuspendLayout()
		Me.FrmSinFirmarPDF.SuspendLayout()
		CType(Me.GrdSinFirmarPDF, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TbPendientesPDF.SuspendLayout()
		Me.FrmListaPendientesPDF.SuspendLayout()
		CType(Me.GrdPendientesPDF, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.UiTabPage1.SuspendLayout()
		Me.FrmListaEnviadosPDF.SuspendLayout()
		CType(Me.GrdEnviadosPDF, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabFichXML.SuspendLayout()
		CType(Me.TbcFicherosXML, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TbcFicherosXML.SuspendLayout()
		Me.TbSinFirmarXML.SuspendLayout()
		Me.FrmSinFirmarXML.SuspendLayout()
		CType(Me.GrdSinFirmarXML, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TbPendientesXML.SuspendLayout()
		Me.FrmListaPendientesXML.SuspendLayout()
		CType(Me.GrdPendientesXML, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.UiTabPage2.SuspendLayout()
		CType(Me.GrdEnviadosXML, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'UiCommandManager1
		'
		Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdMarcar, Me.cmdDesmarcar})
		'
		'CheckAll
		'
		Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
		Me.CheckAll.Text = ""
		'
		'UncheckAll
		'
		Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
		Me.UncheckAll.Text = ""
		'
		'ExecuteQuery
		'
		Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
		Me.ExecuteQuery.Text = ""
		'
		'ShowAllCheckedItems
		'
		Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
		Me.ShowAllCheckedItems.Text = ""
		'
		'ClearFilter
		'
		Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
		Me.ClearFilter.Text = ""
		'
		'Export
		'
		Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
		Me.Export.Text = ""
		'
		'Toolbar
		'
		Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator2, Me.cmdMarcar1, Me.cmdDesmarcar1})
		Me.Toolbar.Location = New System.Drawing.Point(49, 0)
		Me.Toolbar.Size = New System.Drawing.Size(274, 28)
		'
		'Menubar
		'
		Me.Menubar.Location = New System.Drawing.Point(0, 28)
		'
		'MainPanel
		'
		Me.MainPanel.Controls.Add(Me.TbcTipoFichero)
		Me.MainPanel.Size = New System.Drawing.Size(904, 435)
		'
		'ExecuteActions
		'
		Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
		Me.ExecuteActions.Text = ""
		'
		'MainPanelCIMntoContainer
		'
		Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(904, 435)
		'
		'TbcTipoFichero
		'
		Me.TbcTipoFichero.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
		Me.TbcTipoFichero.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TbcTipoFichero.Location = New System.Drawing.Point(0, 0)
		Me.TbcTipoFichero.Name = "TbcTipoFichero"
		Me.TbcTipoFichero.Size = New System.Drawing.Size(904, 435)
		Me.TbcTipoFichero.TabIndex = 10
		Me.TbcTipoFichero.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabFichPDF, Me.TabFichXML})
		Me.TbcTipoFichero.UseThemes = True
		'
		'TabFichPDF
		'
		Me.TabFichPDF.Controls.Add(Me.TbcFicherosPDF)
		Me.TabFichPDF.Key = "tbFichPDF"
		Me.TabFichPDF.Location = New System.Drawing.Point(1, 21)
		Me.TabFichPDF.Name = "TabFichPDF"
		Me.TabFichPDF.Size = New System.Drawing.Size(902, 413)
		Me.TabFichPDF.TabStop = True
		Me.TabFichPDF.Text = "Facturas PDF"
		'
		'TbcFicherosPDF
		'
		Me.TbcFicherosPDF.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
		Me.TbcFicherosPDF.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TbcFicherosPDF.Location = New System.Drawing.Point(0, 0)
		Me.TbcFicherosPDF.Name = "TbcFicherosPDF"
		Me.TbcFicherosPDF.Size = New System.Drawing.Size(902, 413)
		Me.TbcFicherosPDF.TabIndex = 6
		Me.TbcFicherosPDF.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TbSinFirmarPDF, Me.TbPendientesPDF, Me.UiTabPage1})
		Me.TbcFicherosPDF.UseThemes = True
		'
		'TbSinFirmarPDF
		'
		Me.TbSinFirmarPDF.Controls.Add(Me.FrmSinFirmarPDF)
		Me.TbSinFirmarPDF.Key = "TabSinFirmarPDF"
		Me.TbSinFirmarPDF.Location = New System.Drawing.Point(1, 21)
		Me.TbSinFirmarPDF.Name = "TbSinFirmarPDF"
		Me.TbSinFirmarPDF.Size = New System.Drawing.Size(900, 391)
		Me.TbSinFirmarPDF.TabStop = True
		Me.TbSinFirmarPDF.Text = "Ficheros Pendientes de Firmar"
		'
		'FrmSinFirmarPDF
		'
		Me.FrmSinFirmarPDF.Controls.Add(Me.GrdSinFirmarPDF)
		Me.FrmSinFirmarPDF.Dock = System.Windows.Forms.DockStyle.Fill
		Me.FrmSinFirmarPDF.Location = New System.Drawing.Point(0, 0)
		Me.FrmSinFirmarPDF.Name = "FrmSinFirmarPDF"
		Me.FrmSinFirmarPDF.Size = New System.Drawing.Size(900, 391)
		Me.FrmSinFirmarPDF.TabIndex = 5
		Me.FrmSinFirmarPDF.TabStop = False
		Me.FrmSinFirmarPDF.Text = "Lista Sin Firmar"
		'
		'GrdSinFirmarPDF
		'
		Me.GrdSinFirmarPDF.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GrdSinFirmarPDF.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GrdSinFirmarPDF.AlternatingColors = True
		GrdSinFirmarPDF_DesignTimeLayout.LayoutString = resources.GetString("GrdSinFirmarPDF_DesignTimeLayout.LayoutString")
		Me.GrdSinFirmarPDF.DesignTimeLayout = GrdSinFirmarPDF_DesignTimeLayout
		Me.GrdSinFirmarPDF.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GrdSinFirmarPDF.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
		Me.GrdSinFirmarPDF.EntityName = Nothing
		Me.GrdSinFirmarPDF.Font = New System.Drawing.Font("Verdana", 8.25!)
		Me.GrdSinFirmarPDF.ImageList = Me.ImgList
		Me.GrdSinFirmarPDF.Location = New System.Drawing.Point(3, 17)
		Me.GrdSinFirmarPDF.Name = "GrdSinFirmarPDF"
		Me.GrdSinFirmarPDF.PrimaryDataFields = Nothing
		Me.GrdSinFirmarPDF.SecondaryDataFields = Nothing
		Me.GrdSinFirmarPDF.Size = New System.Drawing.Size(894, 371)
		Me.GrdSinFirmarPDF.TabIndex = 0
		Me.GrdSinFirmarPDF.ViewName = Nothing
		'
		'ImgList
		'
		Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
		Me.ImgList.Images.SetKeyName(0, "folder_view.ico")
		'
		'TbPendientesPDF
		'
		Me.TbPendientesPDF.Controls.Add(Me.FrmListaPendientesPDF)
		Me.TbPendientesPDF.Key = "TabPendientesPDF"
		Me.TbPendientesPDF.Location = New System.Drawing.Point(1, 21)
		Me.TbPendientesPDF.Name = "TbPendientesPDF"
		Me.TbPendientesPDF.Size = New System.Drawing.Size(900, 391)
		Me.TbPendientesPDF.TabStop = True
		Me.TbPendientesPDF.Text = "Ficheros Pendientes de Enviar"
		'
		'FrmListaPendientesPDF
		'
		Me.FrmListaPendientesPDF.Controls.Add(Me.GrdPendientesPDF)
		Me.FrmListaPendientesPDF.Dock = System.Windows.Forms.DockStyle.Fill
		Me.FrmListaPendientesPDF.Location = New System.Drawing.Point(0, 0)
		Me.FrmListaPendientesPDF.Name = "FrmListaPendientesPDF"
		Me.FrmListaPendientesPDF.Size = New System.Drawing.Size(900, 391)
		Me.FrmListaPendientesPDF.TabIndex = 4
		Me.FrmListaPendientesPDF.TabStop = False
		Me.FrmListaPendientesPDF.Text = "Lista Pendientes"
		'
		'GrdPendientesPDF
		'
		Me.GrdPendientesPDF.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GrdPendientesPDF.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GrdPendientesPDF.AlternatingColors = True
		GrdPendientesPDF_DesignTimeLayout.LayoutString = resources.GetString("GrdPendientesPDF_DesignTimeLayout.LayoutString")
		Me.GrdPendientesPDF.DesignTimeLayout = GrdPendientesPDF_DesignTimeLayout
		Me.GrdPendientesPDF.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GrdPendientesPDF.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
		Me.GrdPendientesPDF.EntityName = Nothing
		Me.GrdPendientesPDF.Font = New System.Drawing.Font("Verdana", 8.25!)
		Me.GrdPendientesPDF.ImageList = Me.ImgList
		Me.GrdPendientesPDF.Location = New System.Drawing.Point(3, 17)
		Me.GrdPendientesPDF.Name = "GrdPendientesPDF"
		Me.GrdPendientesPDF.PrimaryDataFields = Nothing
		Me.GrdPendientesPDF.SecondaryDataFields = Nothing
		Me.GrdPendientesPDF.Size = New System.Drawing.Size(894, 371)
		Me.GrdPendientesPDF.TabIndex = 0
		Me.GrdPendientesPDF.ViewName = Nothing
		'
		'UiTabPage1
		'
		Me.UiTabPage1.AccessibleName = "TbEnviadosPDF"
		Me.UiTabPage1.Controls.Add(Me.FrmListaEnviadosPDF)
		Me.UiTabPage1.Key = "TabEnviadosPDF"
		Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
		Me.UiTabPage1.Name = "UiTabPage1"
		Me.UiTabPage1.Size = New System.Drawing.Size(900, 391)
		Me.UiTabPage1.TabStop = True
		Me.UiTabPage1.Text = "Ficheros Enviados"
		'
		'FrmListaEnviadosPDF
		'
		Me.FrmListaEnviadosPDF.Controls.Add(Me.GrdEnviadosPDF)
		Me.FrmListaEnviadosPDF.Dock = System.Windows.Forms.DockStyle.Fill
		Me.FrmListaEnviadosPDF.Location = New System.Drawing.Point(0, 0)
		Me.FrmListaEnviadosPDF.Name = "FrmListaEnviadosPDF"
		Me.FrmListaEnviadosPDF.Size = New System.Drawing.Size(900, 391)
		Me.FrmListaEnviadosPDF.TabIndex = 0
		Me.FrmListaEnviadosPDF.TabStop = False
		Me.FrmListaEnviadosPDF.Text = "Lista Enviados"
		'
		'GrdEnviadosPDF
		'
		Me.GrdEnviadosPDF.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GrdEnviadosPDF.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GrdEnviadosPDF.AlternatingColors = True
		GrdEnviadosPDF_DesignTimeLayout.LayoutString = resources.GetString("GrdEnviadosPDF_DesignTimeLayout.LayoutString")
		Me.GrdEnviadosPDF.DesignTimeLayout = GrdEnviadosPDF_DesignTimeLayout
		Me.GrdEnviadosPDF.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GrdEnviadosPDF.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
		Me.GrdEnviadosPDF.EntityName = Nothing
		Me.GrdEnviadosPDF.Font = New System.Drawing.Font("Verdana", 8.25!)
		Me.GrdEnviadosPDF.ImageList = Me.ImgList
		Me.GrdEnviadosPDF.Location = New System.Drawing.Point(3, 17)
		Me.GrdEnviadosPDF.Name = "GrdEnviadosPDF"
		Me.GrdEnviadosPDF.PrimaryDataFields = Nothing
		Me.GrdEnviadosPDF.SecondaryDataFields = Nothing
		Me.GrdEnviadosPDF.Size = New System.Drawing.Size(894, 371)
		Me.GrdEnviadosPDF.TabIndex = 1
		Me.GrdEnviadosPDF.ViewName = Nothing
		'
		'TabFichXML
		'
		Me.TabFichXML.Controls.Add(Me.TbcFicherosXML)
		Me.TabFichXML.Key = "tbFichXML"
		Me.TabFichXML.Location = New System.Drawing.Point(1, 21)
		Me.TabFichXML.Name = "TabFichXML"
		Me.TabFichXML.Size = New System.Drawing.Size(902, 413)
		Me.TabFichXML.TabStop = True
		Me.TabFichXML.Text = "Facturas XML (Facturae)"
		'
		'TbcFicherosXML
		'
		Me.TbcFicherosXML.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
		Me.TbcFicherosXML.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TbcFicherosXML.Location = New System.Drawing.Point(0, 0)
		Me.TbcFicherosXML.Name = "TbcFicherosXML"
		Me.TbcFicherosXML.Size = New System.Drawing.Size(902, 413)
		Me.TbcFicherosXML.TabIndex = 7
		Me.TbcFicherosXML.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TbSinFirmarXML, Me.TbPendientesXML, Me.UiTabPage2})
		Me.TbcFicherosXML.UseThemes = True
		'
		'TbSinFirmarXML
		'
		Me.TbSinFirmarXML.Controls.Add(Me.FrmSinFirmarXML)
		Me.TbSinFirmarXML.Key = "TabSinFirmarXML"
		Me.TbSinFirmarXML.Location = New System.Drawing.Point(1, 21)
		Me.TbSinFirmarXML.Name = "TbSinFirmarXML"
		Me.TbSinFirmarXML.Size = New System.Drawing.Size(900, 391)
		Me.TbSinFirmarXML.TabStop = True
		Me.TbSinFirmarXML.Text = "Ficheros Pendientes de Firmar"
		'
		'FrmSinFirmarXML
		'
		Me.FrmSinFirmarXML.Controls.Add(Me.GrdSinFirmarXML)
		Me.FrmSinFirmarXML.Dock = System.Windows.Forms.DockStyle.Fill
		Me.FrmSinFirmarXML.Location = New System.Drawing.Point(0, 0)
		Me.FrmSinFirmarXML.Name = "FrmSinFirmarXML"
		Me.FrmSinFirmarXML.Size = New System.Drawing.Size(900, 391)
		Me.FrmSinFirmarXML.TabIndex = 5
		Me.FrmSinFirmarXML.TabStop = False
		Me.FrmSinFirmarXML.Text = "Lista Sin Firmar"
		'
		'GrdSinFirmarXML
		'
		Me.GrdSinFirmarXML.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GrdSinFirmarXML.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GrdSinFirmarXML.AlternatingColors = True
		GrdSinFirmarXML_DesignTimeLayout.LayoutString = resources.GetString("GrdSinFirmarXML_DesignTimeLayout.LayoutString")
		Me.GrdSinFirmarXML.DesignTimeLayout = GrdSinFirmarXML_DesignTimeLayout
		Me.GrdSinFirmarXML.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GrdSinFirmarXML.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
		Me.GrdSinFirmarXML.EntityName = Nothing
		Me.GrdSinFirmarXML.Font = New System.Drawing.Font("Verdana", 8.25!)
		Me.GrdSinFirmarXML.ImageList = Me.ImgList
		Me.GrdSinFirmarXML.Location = New System.Drawing.Point(3, 17)
		Me.GrdSinFirmarXML.Name = "GrdSinFirmarXML"
		Me.GrdSinFirmarXML.PrimaryDataFields = Nothing
		Me.GrdSinFirmarXML.SecondaryDataFields = Nothing
		Me.GrdSinFirmarXML.Size = New System.Drawing.Size(894, 371)
		Me.GrdSinFirmarXML.TabIndex = 0
		Me.GrdSinFirmarXML.ViewName = Nothing
		'
		'TbPendientesXML
		'
		Me.TbPendientesXML.Controls.Add(Me.FrmListaPendientesXML)
		Me.TbPendientesXML.Key = "TabPendientesXML"
		Me.TbPendientesXML.Location = New System.Drawing.Point(1, 21)
		Me.TbPendientesXML.Name = "TbPendientesXML"
		Me.TbPendientesXML.Size = New System.Drawing.Size(900, 391)
		Me.TbPendientesXML.TabStop = True
		Me.TbPendientesXML.Text = "Ficheros Pendientes de Enviar"
		'
		'FrmListaPendientesXML
		'
		Me.FrmListaPendientesXML.Controls.Add(Me.GrdPendientesXML)
		Me.FrmListaPendientesXML.Dock = System.Windows.Forms.DockStyle.Fill
		Me.FrmListaPendientesXML.Location = New System.Drawing.Point(0, 0)
		Me.FrmListaPendientesXML.Name = "FrmListaPendientesXML"
		Me.FrmListaPendientesXML.Size = New System.Drawing.Size(900, 391)
		Me.FrmListaPendientesXML.TabIndex = 4
		Me.FrmListaPendientesXML.TabStop = False
		Me.FrmListaPendientesXML.Text = "Lista Pendientes"
		'
		'GrdPendientesXML
		'
		Me.GrdPendientesXML.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GrdPendientesXML.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GrdPendientesXML.AlternatingColors = True
		GrdPendientesXML_DesignTimeLayout.LayoutString = resources.GetString("GrdPendientesXML_DesignTimeLayout.LayoutString")
		Me.GrdPendientesXML.DesignTimeLayout = GrdPendientesXML_DesignTimeLayout
		Me.GrdPendientesXML.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GrdPendientesXML.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
		Me.GrdPendientesXML.EntityName = Nothing
		Me.GrdPendientesXML.Font = New System.Drawing.Font("Verdana", 8.25!)
		Me.GrdPendientesXML.ImageList = Me.ImgList
		Me.GrdPendientesXML.Location = New System.Drawing.Point(3, 17)
		Me.GrdPendientesXML.Name = "GrdPendientesXML"
		Me.GrdPendientesXML.PrimaryDataFields = Nothing
		Me.GrdPendientesXML.SecondaryDataFields = Nothing
		Me.GrdPendientesXML.Size = New System.Drawing.Size(894, 371)
		Me.GrdPendientesXML.TabIndex = 0
		Me.GrdPendientesXML.ViewName = Nothing
		'
		'UiTabPage2
		'
		Me.UiTabPage2.AccessibleName = "TbEnviadosXML"
		Me.UiTabPage2.Controls.Add(Me.GrdEnviadosXML)
		Me.UiTabPage2.Key = "TabEnviadosXML"
		Me.UiTabPage2.Location = New System.Drawing.Point(1, 21)
		Me.UiTabPage2.Name = "UiTabPage2"
		Me.UiTabPage2.Size = New System.Drawing.Size(900, 391)
		Me.UiTabPage2.TabStop = True
		Me.UiTabPage2.Text = "Ficheros Enviados "
		'
		'GrdEnviadosXML
		'
		Me.GrdEnviadosXML.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GrdEnviadosXML.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GrdEnviadosXML.AlternatingColors = True
		GrdEnviadosXML_DesignTimeLayout.LayoutString = resources.GetString("GrdEnviadosXML_DesignTimeLayout.LayoutString")
		Me.GrdEnviadosXML.DesignTimeLayout = GrdEnviadosXML_DesignTimeLayout
		Me.GrdEnviadosXML.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GrdEnviadosXML.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
		Me.GrdEnviadosXML.EntityName = Nothing
		Me.GrdEnviadosXML.Font = New System.Drawing.Font("Verdana", 8.25!)
		Me.GrdEnviadosXML.ImageList = Me.ImgList
		Me.GrdEnviadosXML.Location = New System.Drawing.Point(0, 0)
		Me.GrdEnviadosXML.Name = "GrdEnviadosXML"
		Me.GrdEnviadosXML.PrimaryDataFields = Nothing
		Me.GrdEnviadosXML.SecondaryDataFields = Nothing
		Me.GrdEnviadosXML.Size = New System.Drawing.Size(900, 391)
		Me.GrdEnviadosXML.TabIndex = 2
		Me.GrdEnviadosXML.ViewName = Nothing
		'
		'cmdMarcar
		'
		Me.cmdMarcar.Image = CType(resources.GetObject("cmdMarcar.Image"), System.Drawing.Image)
		Me.cmdMarcar.Key = "cmdMarcar"
		Me.cmdMarcar.Name = "cmdMarcar"
		Me.cmdMarcar.Text = "Marcar"
		Me.cmdMarcar.ToolTipText = "Marcar todos los registro del Grid Actual"
		'
		'cmdDesmarcar
		'
		Me.cmdDesmarcar.Image = CType(resources.GetObject("cmdDesmarcar.Image"), System.Drawing.Image)
		Me.cmdDesmarcar.Key = "cmdDesmarcar"
		Me.cmdDesmarcar.Name = "cmdDesmarcar"
		Me.cmdDesmarcar.Text = "Desmarcar"
		Me.cmdDesmarcar.ToolTipText = "Desmarcar Todos los Registros del Grid Actual"
		'
		'Separator2
		'
		Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
		Me.Separator2.Key = "Separator"
		Me.Separator2.Name = "Separator2"
		'
		'cmdMarcar1
		'
		Me.cmdMarcar1.Key = "cmdMarcar"
		Me.cmdMarcar1.Name = "cmdMarcar1"
		'
		'cmdDesmarcar1
		'
		Me.cmdDesmarcar1.Key = "cmdDesmarcar"
		Me.cmdDesmarcar1.Name = "cmdDesmarcar1"
		'
		'CIFactElect
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(912, 523)
		Me.EntityName = "FacturaVentaCabecera"
		Me.Name = "CIFactElect"
		Me.Text = "CIFactElect"
		CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
		Me.MainPanel.ResumeLayout(False)
		Me.MainPanelCIMntoContainer.ResumeLayout(False)
		CType(Me.TbcTipoFichero, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TbcTipoFichero.ResumeLayout(False)
		Me.TabFichPDF.ResumeLayout(False)
		CType(Me.TbcFicherosPDF, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TbcFicherosPDF.ResumeLayout(False)
		Me.TbSinFirmarPDF.ResumeLayout(False)
		Me.FrmSinFirmarPDF.ResumeLayout(False)
		CType(Me.GrdSinFirmarPDF, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TbPendientesPDF.ResumeLayout(False)
		Me.FrmListaPendientesPDF.ResumeLayout(False)
		CType(Me.GrdPendientesPDF, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UiTabPage1.ResumeLayout(False)
		Me.FrmListaEnviadosPDF.ResumeLayout(False)
		CType(Me.GrdEnviadosPDF, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabFichXML.ResumeLayout(False)
		CType(Me.TbcFicherosXML, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TbcFicherosXML.ResumeLayout(False)
		Me.TbSinFirmarXML.ResumeLayout(False)
		Me.FrmSinFirmarXML.ResumeLayout(False)
		CType(Me.GrdSinFirmarXML, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TbPendientesXML.ResumeLayout(False)
		Me.FrmListaPendientesXML.ResumeLayout(False)
		CType(Me.GrdPendientesXML, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UiTabPage2.ResumeLayout(False)
		CType(Me.GrdEnviadosXML, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents TbcTipoFichero As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabFichPDF As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TbcFicherosPDF As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TbPendientesPDF As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FrmListaPendientesPDF As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdPendientesPDF As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TbSinFirmarPDF As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FrmSinFirmarPDF As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdSinFirmarPDF As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabFichXML As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TbcFicherosXML As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TbPendientesXML As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FrmListaPendientesXML As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdPendientesXML As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TbSinFirmarXML As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FrmSinFirmarXML As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdSinFirmarXML As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents cmdMarcar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdDesmarcar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdMarcar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdDesmarcar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FrmListaEnviadosPDF As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdEnviadosPDF As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GrdEnviadosXML As Cyrinex.Expertis.Engine.UI.Grid
End Class
