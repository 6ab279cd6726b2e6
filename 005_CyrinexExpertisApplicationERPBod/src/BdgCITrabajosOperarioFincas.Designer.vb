<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial  Class BdgCITrabajosOperarioFincas
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    Friend WithEvents TabSeleccion As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UiTabPageGeneral As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblNObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNObra1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDOperario1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDHora As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaInicioD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaInicio1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFinD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFin1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advNObraD As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advNObraH As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDOperarioD As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDOperarioH As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDCategoria As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDHora As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents clbFechaInicioD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaInicioH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaFinD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaFinH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents UiTabPageFincas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents fwiAdvPropietario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblPropietario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAdvMunicipio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblMunicipio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAdvFincaPadre As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFincaPadre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAdvExplotacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblExplotacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAdvZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAdvVariedad As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblVariedad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAdvFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCITrabajosOperarioFincas))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabSeleccion = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiTabPageGeneral = New Janus.Windows.UI.Tab.UITabPage
        Me.lblNObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNObra1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDOperario1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDHora = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaInicioD = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaInicio1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFinD = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFin1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advNObraD = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advNObraH = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDOperarioD = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDOperarioH = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDHora = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.clbFechaInicioD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaInicioH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaFinD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaFinH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.UiTabPageFincas = New Janus.Windows.UI.Tab.UITabPage
        Me.fwiAdvPropietario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblPropietario = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAdvMunicipio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblMunicipio = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAdvFincaPadre = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFincaPadre = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAdvExplotacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblExplotacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAdvZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAdvVariedad = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblVariedad = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAdvFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.TabSeleccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSeleccion.SuspendLayout()
        Me.UiTabPageGeneral.SuspendLayout()
        Me.UiTabPageFincas.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.TabSeleccion)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 177)
        Me.FilterPanel.Size = New System.Drawing.Size(640, 156)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(640, 177)
        '
        'Grid
        '
        Grid_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "ObraMODControl"
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.Size = New System.Drawing.Size(640, 177)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vBdgConsultaTrabajoOperarioFinca"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(640, 333)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(640, 333)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        '
        'TabSeleccion
        '
        Me.TabSeleccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabSeleccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabSeleccion.Location = New System.Drawing.Point(3, 17)
        Me.TabSeleccion.Name = "TabSeleccion"
        Me.TabSeleccion.Size = New System.Drawing.Size(634, 136)
        Me.TabSeleccion.TabIndex = 0
        Me.TabSeleccion.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageGeneral, Me.UiTabPageFincas})
        Me.TabSeleccion.UseThemes = True
        '
        'UiTabPageGeneral
        '
        Me.UiTabPageGeneral.Controls.Add(Me.lblNObra)
        Me.UiTabPageGeneral.Controls.Add(Me.lblNObra1)
        Me.UiTabPageGeneral.Controls.Add(Me.lblIDOperario)
        Me.UiTabPageGeneral.Controls.Add(Me.lblIDOperario1)
        Me.UiTabPageGeneral.Controls.Add(Me.lblIDCategoria)
        Me.UiTabPageGeneral.Controls.Add(Me.lblIDHora)
        Me.UiTabPageGeneral.Controls.Add(Me.lblFechaInicioD)
        Me.UiTabPageGeneral.Controls.Add(Me.lblFechaInicio1)
        Me.UiTabPageGeneral.Controls.Add(Me.lblFechaFinD)
        Me.UiTabPageGeneral.Controls.Add(Me.lblFechaFin1)
        Me.UiTabPageGeneral.Controls.Add(Me.advNObraD)
        Me.UiTabPageGeneral.Controls.Add(Me.advNObraH)
        Me.UiTabPageGeneral.Controls.Add(Me.advIDOperarioD)
        Me.UiTabPageGeneral.Controls.Add(Me.advIDOperarioH)
        Me.UiTabPageGeneral.Controls.Add(Me.advIDCategoria)
        Me.UiTabPageGeneral.Controls.Add(Me.advIDHora)
        Me.UiTabPageGeneral.Controls.Add(Me.clbFechaInicioD)
        Me.UiTabPageGeneral.Controls.Add(Me.clbFechaInicioH)
        Me.UiTabPageGeneral.Controls.Add(Me.clbFechaFinD)
        Me.UiTabPageGeneral.Controls.Add(Me.clbFechaFinH)
        Me.UiTabPageGeneral.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageGeneral.Name = "UiTabPageGeneral"
        Me.UiTabPageGeneral.Size = New System.Drawing.Size(632, 114)
        Me.UiTabPageGeneral.TabStop = True
        Me.UiTabPageGeneral.Text = "General"
        '
        'lblNObra
        '
        Me.lblNObra.Location = New System.Drawing.Point(12, 9)
        Me.lblNObra.Name = "lblNObra"
        Me.lblNObra.Size = New System.Drawing.Size(97, 13)
        Me.lblNObra.TabIndex = 20
        Me.lblNObra.Text = "Proyecto Desde"
        '
        'lblNObra1
        '
        Me.lblNObra1.Location = New System.Drawing.Point(12, 33)
        Me.lblNObra1.Name = "lblNObra1"
        Me.lblNObra1.Size = New System.Drawing.Size(93, 13)
        Me.lblNObra1.TabIndex = 22
        Me.lblNObra1.Text = "Proyecto Hasta"
        '
        'lblIDOperario
        '
        Me.lblIDOperario.Location = New System.Drawing.Point(12, 57)
        Me.lblIDOperario.Name = "lblIDOperario"
        Me.lblIDOperario.Size = New System.Drawing.Size(97, 13)
        Me.lblIDOperario.TabIndex = 24
        Me.lblIDOperario.Text = "Operario Desde"
        '
        'lblIDOperario1
        '
        Me.lblIDOperario1.Location = New System.Drawing.Point(12, 81)
        Me.lblIDOperario1.Name = "lblIDOperario1"
        Me.lblIDOperario1.Size = New System.Drawing.Size(93, 13)
        Me.lblIDOperario1.TabIndex = 26
        Me.lblIDOperario1.Text = "Operario Hasta"
        '
        'lblIDCategoria
        '
        Me.lblIDCategoria.Location = New System.Drawing.Point(308, 9)
        Me.lblIDCategoria.Name = "lblIDCategoria"
        Me.lblIDCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblIDCategoria.TabIndex = 28
        Me.lblIDCategoria.Text = "Categoría"
        '
        'lblIDHora
        '
        Me.lblIDHora.Location = New System.Drawing.Point(308, 33)
        Me.lblIDHora.Name = "lblIDHora"
        Me.lblIDHora.Size = New System.Drawing.Size(62, 13)
        Me.lblIDHora.TabIndex = 30
        Me.lblIDHora.Text = "Tipo Hora"
        '
        'lblFechaInicioD
        '
        Me.lblFechaInicioD.Location = New System.Drawing.Point(308, 56)
        Me.lblFechaInicioD.Name = "lblFechaInicioD"
        Me.lblFechaInicioD.Size = New System.Drawing.Size(92, 13)
        Me.lblFechaInicioD.TabIndex = 32
        Me.lblFechaInicioD.Text = "Fecha Inicio D."
        '
        'lblFechaInicio1
        '
        Me.lblFechaInicio1.Location = New System.Drawing.Point(506, 56)
        Me.lblFechaInicio1.Name = "lblFechaInicio1"
        Me.lblFechaInicio1.Size = New System.Drawing.Size(12, 13)
        Me.lblFechaInicio1.TabIndex = 34
        Me.lblFechaInicio1.Text = "-"
        '
        'lblFechaFinD
        '
        Me.lblFechaFinD.Location = New System.Drawing.Point(308, 80)
        Me.lblFechaFinD.Name = "lblFechaFinD"
        Me.lblFechaFinD.Size = New System.Drawing.Size(77, 13)
        Me.lblFechaFinD.TabIndex = 36
        Me.lblFechaFinD.Text = "Fecha Fin D."
        '
        'lblFechaFin1
        '
        Me.lblFechaFin1.Location = New System.Drawing.Point(506, 79)
        Me.lblFechaFin1.Name = "lblFechaFin1"
        Me.lblFechaFin1.Size = New System.Drawing.Size(12, 13)
        Me.lblFechaFin1.TabIndex = 38
        Me.lblFechaFin1.Text = "-"
        '
        'advNObraD
        '
        Me.advNObraD.DisabledBackColor = System.Drawing.Color.White
        Me.advNObraD.DisplayField = "NObra"
        Me.advNObraD.EntityName = "ObraCabecera"
        Me.advNObraD.Location = New System.Drawing.Point(114, 4)
        Me.advNObraD.Name = "advNObraD"
        Me.advNObraD.SecondaryDataFields = "IDObra"
        Me.advNObraD.Size = New System.Drawing.Size(104, 23)
        Me.advNObraD.TabIndex = 21
        '
        'advNObraH
        '
        Me.advNObraH.DisabledBackColor = System.Drawing.Color.White
        Me.advNObraH.DisplayField = "NObra"
        Me.advNObraH.EntityName = "ObraCabecera"
        Me.advNObraH.Location = New System.Drawing.Point(114, 28)
        Me.advNObraH.Name = "advNObraH"
        Me.advNObraH.SecondaryDataFields = "IDObra"
        Me.advNObraH.Size = New System.Drawing.Size(104, 23)
        Me.advNObraH.TabIndex = 23
        '
        'advIDOperarioD
        '
        Me.advIDOperarioD.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperarioD.EntityName = "Operario"
        Me.advIDOperarioD.Location = New System.Drawing.Point(114, 52)
        Me.advIDOperarioD.Name = "advIDOperarioD"
        Me.advIDOperarioD.SecondaryDataFields = "IDOperario"
        Me.advIDOperarioD.Size = New System.Drawing.Size(104, 23)
        Me.advIDOperarioD.TabIndex = 25
        '
        'advIDOperarioH
        '
        Me.advIDOperarioH.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperarioH.EntityName = "Operario"
        Me.advIDOperarioH.Location = New System.Drawing.Point(114, 76)
        Me.advIDOperarioH.Name = "advIDOperarioH"
        Me.advIDOperarioH.SecondaryDataFields = "IDOperario"
        Me.advIDOperarioH.Size = New System.Drawing.Size(104, 23)
        Me.advIDOperarioH.TabIndex = 27
        '
        'advIDCategoria
        '
        Me.advIDCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCategoria.EntityName = "Categoria"
        Me.advIDCategoria.Location = New System.Drawing.Point(404, 4)
        Me.advIDCategoria.Name = "advIDCategoria"
        Me.advIDCategoria.SecondaryDataFields = "IDCategoria"
        Me.advIDCategoria.Size = New System.Drawing.Size(96, 23)
        Me.advIDCategoria.TabIndex = 29
        '
        'advIDHora
        '
        Me.advIDHora.DisabledBackColor = System.Drawing.Color.White
        Me.advIDHora.EntityName = "Hora"
        Me.advIDHora.Location = New System.Drawing.Point(404, 28)
        Me.advIDHora.Name = "advIDHora"
        Me.advIDHora.SecondaryDataFields = "IDHora"
        Me.advIDHora.Size = New System.Drawing.Size(96, 23)
        Me.advIDHora.TabIndex = 31
        '
        'clbFechaInicioD
        '
        Me.clbFechaInicioD.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaInicioD.Location = New System.Drawing.Point(404, 52)
        Me.clbFechaInicioD.Name = "clbFechaInicioD"
        Me.clbFechaInicioD.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaInicioD.TabIndex = 33
        '
        'clbFechaInicioH
        '
        Me.clbFechaInicioH.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaInicioH.Location = New System.Drawing.Point(524, 52)
        Me.clbFechaInicioH.Name = "clbFechaInicioH"
        Me.clbFechaInicioH.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaInicioH.TabIndex = 35
        '
        'clbFechaFinD
        '
        Me.clbFechaFinD.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFinD.Location = New System.Drawing.Point(404, 76)
        Me.clbFechaFinD.Name = "clbFechaFinD"
        Me.clbFechaFinD.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaFinD.TabIndex = 37
        '
        'clbFechaFinH
        '
        Me.clbFechaFinH.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFinH.Location = New System.Drawing.Point(524, 76)
        Me.clbFechaFinH.Name = "clbFechaFinH"
        Me.clbFechaFinH.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaFinH.TabIndex = 39
        '
        'UiTabPageFincas
        '
        Me.UiTabPageFincas.Controls.Add(Me.fwiAdvPropietario)
        Me.UiTabPageFincas.Controls.Add(Me.LblPropietario)
        Me.UiTabPageFincas.Controls.Add(Me.fwiAdvMunicipio)
        Me.UiTabPageFincas.Controls.Add(Me.LblMunicipio)
        Me.UiTabPageFincas.Controls.Add(Me.fwiAdvFincaPadre)
        Me.UiTabPageFincas.Controls.Add(Me.LblFincaPadre)
        Me.UiTabPageFincas.Controls.Add(Me.fwiAdvExplotacion)
        Me.UiTabPageFincas.Controls.Add(Me.lblExplotacion)
        Me.UiTabPageFincas.Controls.Add(Me.fwiAdvZona)
        Me.UiTabPageFincas.Controls.Add(Me.lblZona)
        Me.UiTabPageFincas.Controls.Add(Me.fwiAdvVariedad)
        Me.UiTabPageFincas.Controls.Add(Me.lblVariedad)
        Me.UiTabPageFincas.Controls.Add(Me.fwiAdvFinca)
        Me.UiTabPageFincas.Controls.Add(Me.lblFinca)
        Me.UiTabPageFincas.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageFincas.Name = "UiTabPageFincas"
        Me.UiTabPageFincas.Size = New System.Drawing.Size(632, 114)
        Me.UiTabPageFincas.TabStop = True
        Me.UiTabPageFincas.Text = "Fincas"
        '
        'fwiAdvPropietario
        '
        Me.fwiAdvPropietario.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAdvPropietario.EntityName = "Proveedor"
        Me.fwiAdvPropietario.Location = New System.Drawing.Point(358, 61)
        Me.fwiAdvPropietario.Name = "fwiAdvPropietario"
        Me.fwiAdvPropietario.PrimaryDataFields = "IDProveedor"
        Me.fwiAdvPropietario.SecondaryDataFields = "IDProveedor"
        Me.fwiAdvPropietario.Size = New System.Drawing.Size(100, 23)
        Me.fwiAdvPropietario.TabIndex = 29
        '
        'LblPropietario
        '
        Me.LblPropietario.Location = New System.Drawing.Point(270, 66)
        Me.LblPropietario.Name = "LblPropietario"
        Me.LblPropietario.Size = New System.Drawing.Size(69, 13)
        Me.LblPropietario.TabIndex = 28
        Me.LblPropietario.Text = "Propietario"
        '
        'fwiAdvMunicipio
        '
        Me.fwiAdvMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAdvMunicipio.EntityName = "BdgMunicipio"
        Me.fwiAdvMunicipio.Location = New System.Drawing.Point(358, 35)
        Me.fwiAdvMunicipio.Name = "fwiAdvMunicipio"
        Me.fwiAdvMunicipio.PrimaryDataFields = "IDMunicipio"
        Me.fwiAdvMunicipio.SecondaryDataFields = "IDMunicipio"
        Me.fwiAdvMunicipio.Size = New System.Drawing.Size(100, 23)
        Me.fwiAdvMunicipio.TabIndex = 27
        '
        'LblMunicipio
        '
        Me.LblMunicipio.Location = New System.Drawing.Point(270, 40)
        Me.LblMunicipio.Name = "LblMunicipio"
        Me.LblMunicipio.Size = New System.Drawing.Size(59, 13)
        Me.LblMunicipio.TabIndex = 26
        Me.LblMunicipio.Text = "Municipio"
        '
        'fwiAdvFincaPadre
        '
        Me.fwiAdvFincaPadre.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAdvFincaPadre.EntityName = "BdgFinca"
        Me.fwiAdvFincaPadre.Location = New System.Drawing.Point(358, 9)
        Me.fwiAdvFincaPadre.Name = "fwiAdvFincaPadre"
        Me.fwiAdvFincaPadre.PrimaryDataFields = "IDFinca"
        Me.fwiAdvFincaPadre.SecondaryDataFields = "CFinca"
        Me.fwiAdvFincaPadre.Size = New System.Drawing.Size(100, 23)
        Me.fwiAdvFincaPadre.TabIndex = 25
        '
        'LblFincaPadre
        '
        Me.LblFincaPadre.Location = New System.Drawing.Point(270, 14)
        Me.LblFincaPadre.Name = "LblFincaPadre"
        Me.LblFincaPadre.Size = New System.Drawing.Size(69, 13)
        Me.LblFincaPadre.TabIndex = 24
        Me.LblFincaPadre.Text = "FincaPadre"
        '
        'fwiAdvExplotacion
        '
        Me.fwiAdvExplotacion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAdvExplotacion.EntityName = "BdgExplotacionFinca"
        Me.fwiAdvExplotacion.Location = New System.Drawing.Point(95, 85)
        Me.fwiAdvExplotacion.Name = "fwiAdvExplotacion"
        Me.fwiAdvExplotacion.PrimaryDataFields = "IDExplotacionFinca"
        Me.fwiAdvExplotacion.SecondaryDataFields = "IDExplotacionFinca"
        Me.fwiAdvExplotacion.Size = New System.Drawing.Size(100, 23)
        Me.fwiAdvExplotacion.TabIndex = 23
        '
        'lblExplotacion
        '
        Me.lblExplotacion.Location = New System.Drawing.Point(16, 90)
        Me.lblExplotacion.Name = "lblExplotacion"
        Me.lblExplotacion.Size = New System.Drawing.Size(72, 13)
        Me.lblExplotacion.TabIndex = 22
        Me.lblExplotacion.Text = "Explotación"
        '
        'fwiAdvZona
        '
        Me.fwiAdvZona.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAdvZona.EntityName = "BdgZonaFinca"
        Me.fwiAdvZona.Location = New System.Drawing.Point(95, 61)
        Me.fwiAdvZona.Name = "fwiAdvZona"
        Me.fwiAdvZona.PrimaryDataFields = "IDZonaFinca"
        Me.fwiAdvZona.SecondaryDataFields = "IDZonaFinca"
        Me.fwiAdvZona.Size = New System.Drawing.Size(100, 23)
        Me.fwiAdvZona.TabIndex = 21
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(16, 66)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 20
        Me.lblZona.Text = "Zona"
        '
        'fwiAdvVariedad
        '
        Me.fwiAdvVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAdvVariedad.EntityName = "BdgVariedad"
        Me.fwiAdvVariedad.Location = New System.Drawing.Point(95, 35)
        Me.fwiAdvVariedad.Name = "fwiAdvVariedad"
        Me.fwiAdvVariedad.PrimaryDataFields = "IDVariedad"
        Me.fwiAdvVariedad.SecondaryDataFields = "IDVariedad"
        Me.fwiAdvVariedad.Size = New System.Drawing.Size(100, 23)
        Me.fwiAdvVariedad.TabIndex = 19
        '
        'lblVariedad
        '
        Me.lblVariedad.Location = New System.Drawing.Point(16, 40)
        Me.lblVariedad.Name = "lblVariedad"
        Me.lblVariedad.Size = New System.Drawing.Size(57, 13)
        Me.lblVariedad.TabIndex = 18
        Me.lblVariedad.Text = "Variedad"
        '
        'fwiAdvFinca
        '
        Me.fwiAdvFinca.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAdvFinca.EntityName = "BdgFinca"
        Me.fwiAdvFinca.Location = New System.Drawing.Point(95, 9)
        Me.fwiAdvFinca.Name = "fwiAdvFinca"
        Me.fwiAdvFinca.PrimaryDataFields = "IDFinca"
        Me.fwiAdvFinca.SecondaryDataFields = "CFinca"
        Me.fwiAdvFinca.Size = New System.Drawing.Size(100, 23)
        Me.fwiAdvFinca.TabIndex = 17
        '
        'lblFinca
        '
        Me.lblFinca.Location = New System.Drawing.Point(16, 14)
        Me.lblFinca.Name = "lblFinca"
        Me.lblFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblFinca.TabIndex = 16
        Me.lblFinca.Text = "Finca"
        '
        'BdgCITrabajosOperarioFincas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(648, 421)
        Me.EntityName = "ObraMODControl"
        Me.Name = "BdgCITrabajosOperarioFincas"
        Me.Text = "BdgCITrabajosOperarioFincas"
        Me.ViewName = "vBdgConsultaTrabajoOperarioFinca"
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.TabSeleccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSeleccion.ResumeLayout(False)
        Me.UiTabPageGeneral.ResumeLayout(False)
        Me.UiTabPageGeneral.PerformLayout()
        Me.UiTabPageFincas.ResumeLayout(False)
        Me.UiTabPageFincas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
