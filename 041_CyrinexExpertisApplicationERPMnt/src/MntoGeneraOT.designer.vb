Partial Class MntoGeneraOT
#Region "Código generado por el Diseñador de Windows Forms "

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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cIndiceOT_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoGeneraOT))
        Me.cFechaSolicitudHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaSolicitudHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cFechaSolicitud = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaSolicitud = New Cyrinex.Expertis.Engine.UI.Label
        Me.advRuta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.advZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.advClaseActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblClaseActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCentroCoste = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCentroCoste = New Cyrinex.Expertis.Engine.UI.Label
        Me.cIndiceOT = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblIndiceOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDPrioridad = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDPrioridad = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDPreventivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDPreventivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDTipoOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDEstadoOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDEstadoOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.pnlPlanificacion = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fPlanificacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaPlanificadaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaPlanificada = New Cyrinex.Expertis.Engine.UI.Label
        Me.cFechaPlanificadaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cFechaPlanificada = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cIndiceOT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPlanificacion.suspendlayout()
        Me.fPlanificacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Frame2)
        Me.FilterPanel.Controls.Add(Me.Frame1)
        Me.FilterPanel.Controls.Add(Me.lblTipoOT)
        Me.FilterPanel.Controls.Add(Me.lblFechaSolicitudHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaSolicitud)
        Me.FilterPanel.Controls.Add(Me.lblRuta)
        Me.FilterPanel.Controls.Add(Me.lblZona)
        Me.FilterPanel.Controls.Add(Me.lblClaseActivo)
        Me.FilterPanel.Controls.Add(Me.lblCentroCoste)
        Me.FilterPanel.Controls.Add(Me.lblIndiceOT)
        Me.FilterPanel.Controls.Add(Me.lblIDPrioridad)
        Me.FilterPanel.Controls.Add(Me.lblIDPreventivo)
        Me.FilterPanel.Controls.Add(Me.lblIDActivo)
        Me.FilterPanel.Controls.Add(Me.lblIDEstadoOT)
        Me.FilterPanel.Controls.Add(Me.lblIDOT)
        Me.FilterPanel.Controls.Add(Me.cFechaSolicitudHasta)
        Me.FilterPanel.Controls.Add(Me.cFechaSolicitud)
        Me.FilterPanel.Controls.Add(Me.advRuta)
        Me.FilterPanel.Controls.Add(Me.advZona)
        Me.FilterPanel.Controls.Add(Me.advClaseActivo)
        Me.FilterPanel.Controls.Add(Me.advCentroCoste)
        Me.FilterPanel.Controls.Add(Me.cIndiceOT)
        Me.FilterPanel.Controls.Add(Me.advIDPrioridad)
        Me.FilterPanel.Controls.Add(Me.advIDPreventivo)
        Me.FilterPanel.Controls.Add(Me.advIDTipoOT)
        Me.FilterPanel.Controls.Add(Me.advIDActivo)
        Me.FilterPanel.Controls.Add(Me.advIDEstadoOT)
        Me.FilterPanel.Controls.Add(Me.advIDOT)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 293)
        Me.FilterPanel.Size = New System.Drawing.Size(792, 128)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlPlanificacion)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(792, 293)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlPlanificacion, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "MntoOTGeneraPreventivo"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDOTPreventivo"
        Me.Grid.Location = New System.Drawing.Point(0, 64)
        Me.Grid.Size = New System.Drawing.Size(792, 229)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vMntoOTGeneraPreventivo"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(792, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(792, 421)
        '
        'cFechaSolicitudHasta
        '
        Me.cFechaSolicitudHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cFechaSolicitudHasta.Location = New System.Drawing.Point(240, 96)
        Me.cFechaSolicitudHasta.Name = "cFechaSolicitudHasta"
        Me.cFechaSolicitudHasta.Size = New System.Drawing.Size(100, 21)
        Me.cFechaSolicitudHasta.TabIndex = 4
        '
        'lblFechaSolicitudHasta
        '
        Me.lblFechaSolicitudHasta.Location = New System.Drawing.Point(192, 96)
        Me.lblFechaSolicitudHasta.Name = "lblFechaSolicitudHasta"
        Me.lblFechaSolicitudHasta.Size = New System.Drawing.Size(48, 13)
        Me.lblFechaSolicitudHasta.TabIndex = 0
        Me.lblFechaSolicitudHasta.Text = "- Hasta"
        '
        'cFechaSolicitud
        '
        Me.cFechaSolicitud.DisabledBackColor = System.Drawing.Color.White
        Me.cFechaSolicitud.Location = New System.Drawing.Point(88, 96)
        Me.cFechaSolicitud.Name = "cFechaSolicitud"
        Me.cFechaSolicitud.Size = New System.Drawing.Size(100, 21)
        Me.cFechaSolicitud.TabIndex = 3
        '
        'lblFechaSolicitud
        '
        Me.lblFechaSolicitud.Location = New System.Drawing.Point(8, 96)
        Me.lblFechaSolicitud.Name = "lblFechaSolicitud"
        Me.lblFechaSolicitud.Size = New System.Drawing.Size(69, 13)
        Me.lblFechaSolicitud.TabIndex = 18
        Me.lblFechaSolicitud.Text = "F. Solicitud"
        '
        'advRuta
        '
        Me.advRuta.DisabledBackColor = System.Drawing.Color.White
        Me.advRuta.EntityName = "MntoOTRuta"
        Me.advRuta.Location = New System.Drawing.Point(680, 48)
        Me.advRuta.Name = "advRuta"
        Me.advRuta.SecondaryDataFields = "IDRutaOT"
        Me.advRuta.Size = New System.Drawing.Size(100, 23)
        Me.advRuta.TabIndex = 12
        '
        'lblRuta
        '
        Me.lblRuta.Location = New System.Drawing.Point(608, 48)
        Me.lblRuta.Name = "lblRuta"
        Me.lblRuta.Size = New System.Drawing.Size(33, 13)
        Me.lblRuta.TabIndex = 19
        Me.lblRuta.Text = "Ruta"
        '
        'advZona
        '
        Me.advZona.DisabledBackColor = System.Drawing.Color.White
        Me.advZona.EntityName = "MntoZona"
        Me.advZona.Location = New System.Drawing.Point(480, 96)
        Me.advZona.Name = "advZona"
        Me.advZona.SecondaryDataFields = "IDZona"
        Me.advZona.Size = New System.Drawing.Size(100, 23)
        Me.advZona.TabIndex = 10
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(392, 96)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 21
        Me.lblZona.Text = "Zona"
        '
        'advClaseActivo
        '
        Me.advClaseActivo.DisabledBackColor = System.Drawing.Color.White
        Me.advClaseActivo.EntityName = "MntoClaseActivo"
        Me.advClaseActivo.Location = New System.Drawing.Point(480, 72)
        Me.advClaseActivo.Name = "advClaseActivo"
        Me.advClaseActivo.SecondaryDataFields = "IDClaseActivo"
        Me.advClaseActivo.Size = New System.Drawing.Size(100, 23)
        Me.advClaseActivo.TabIndex = 9
        '
        'lblClaseActivo
        '
        Me.lblClaseActivo.Location = New System.Drawing.Point(392, 72)
        Me.lblClaseActivo.Name = "lblClaseActivo"
        Me.lblClaseActivo.Size = New System.Drawing.Size(78, 13)
        Me.lblClaseActivo.TabIndex = 23
        Me.lblClaseActivo.Text = "Clase Activo"
        '
        'advCentroCoste
        '
        Me.advCentroCoste.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroCoste.EntityName = "MntoCentroCoste"
        Me.advCentroCoste.Location = New System.Drawing.Point(480, 48)
        Me.advCentroCoste.Name = "advCentroCoste"
        Me.advCentroCoste.SecondaryDataFields = "IDCentroCoste"
        Me.advCentroCoste.Size = New System.Drawing.Size(100, 23)
        Me.advCentroCoste.TabIndex = 8
        '
        'lblCentroCoste
        '
        Me.lblCentroCoste.Location = New System.Drawing.Point(392, 48)
        Me.lblCentroCoste.Name = "lblCentroCoste"
        Me.lblCentroCoste.Size = New System.Drawing.Size(83, 13)
        Me.lblCentroCoste.TabIndex = 25
        Me.lblCentroCoste.Text = "Centro Coste"
        '
        'cIndiceOT
        '
        cIndiceOT_DesignTimeLayout.LayoutString = resources.GetString("cIndiceOT_DesignTimeLayout.LayoutString")
        Me.cIndiceOT.DesignTimeLayout = cIndiceOT_DesignTimeLayout
        Me.cIndiceOT.DisabledBackColor = System.Drawing.Color.White
        Me.cIndiceOT.DisplayMember = "Text"
        Me.cIndiceOT.Location = New System.Drawing.Point(264, 24)
        Me.cIndiceOT.Name = "cIndiceOT"
        Me.cIndiceOT.SelectedIndex = -1
        Me.cIndiceOT.SelectedItem = Nothing
        Me.cIndiceOT.Size = New System.Drawing.Size(100, 21)
        Me.cIndiceOT.TabIndex = 5
        Me.cIndiceOT.ValueMember = "Value"
        '
        'lblIndiceOT
        '
        Me.lblIndiceOT.Location = New System.Drawing.Point(200, 24)
        Me.lblIndiceOT.Name = "lblIndiceOT"
        Me.lblIndiceOT.Size = New System.Drawing.Size(42, 13)
        Me.lblIndiceOT.TabIndex = 27
        Me.lblIndiceOT.Text = "Indice"
        '
        'advIDPrioridad
        '
        Me.advIDPrioridad.DisabledBackColor = System.Drawing.Color.White
        Me.advIDPrioridad.EntityName = "MntoOTPrioridad"
        Me.advIDPrioridad.Location = New System.Drawing.Point(264, 48)
        Me.advIDPrioridad.Name = "advIDPrioridad"
        Me.advIDPrioridad.SecondaryDataFields = "IDPrioridad"
        Me.advIDPrioridad.Size = New System.Drawing.Size(100, 23)
        Me.advIDPrioridad.TabIndex = 6
        '
        'lblIDPrioridad
        '
        Me.lblIDPrioridad.Location = New System.Drawing.Point(200, 48)
        Me.lblIDPrioridad.Name = "lblIDPrioridad"
        Me.lblIDPrioridad.Size = New System.Drawing.Size(58, 13)
        Me.lblIDPrioridad.TabIndex = 28
        Me.lblIDPrioridad.Text = "Prioridad"
        '
        'advIDPreventivo
        '
        Me.advIDPreventivo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDPreventivo.EntityName = "PreventivoCabecera"
        Me.advIDPreventivo.Location = New System.Drawing.Point(680, 24)
        Me.advIDPreventivo.Name = "advIDPreventivo"
        Me.advIDPreventivo.SecondaryDataFields = "IDPreventivo"
        Me.advIDPreventivo.Size = New System.Drawing.Size(100, 23)
        Me.advIDPreventivo.TabIndex = 11
        '
        'lblIDPreventivo
        '
        Me.lblIDPreventivo.Location = New System.Drawing.Point(608, 24)
        Me.lblIDPreventivo.Name = "lblIDPreventivo"
        Me.lblIDPreventivo.Size = New System.Drawing.Size(68, 13)
        Me.lblIDPreventivo.TabIndex = 30
        Me.lblIDPreventivo.Text = "Preventivo"
        '
        'advIDTipoOT
        '
        Me.advIDTipoOT.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipoOT.EntityName = "MntoOTTipo"
        Me.advIDTipoOT.Location = New System.Drawing.Point(88, 72)
        Me.advIDTipoOT.Name = "advIDTipoOT"
        Me.advIDTipoOT.SecondaryDataFields = "IDTipoOT"
        Me.advIDTipoOT.Size = New System.Drawing.Size(100, 23)
        Me.advIDTipoOT.TabIndex = 2
        '
        'advIDActivo
        '
        Me.advIDActivo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDActivo.EntityName = "Activo"
        Me.advIDActivo.Location = New System.Drawing.Point(480, 24)
        Me.advIDActivo.Name = "advIDActivo"
        Me.advIDActivo.SecondaryDataFields = "IDActivo"
        Me.advIDActivo.Size = New System.Drawing.Size(100, 23)
        Me.advIDActivo.TabIndex = 7
        '
        'lblIDActivo
        '
        Me.lblIDActivo.Location = New System.Drawing.Point(392, 24)
        Me.lblIDActivo.Name = "lblIDActivo"
        Me.lblIDActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblIDActivo.TabIndex = 34
        Me.lblIDActivo.Text = "Activo"
        '
        'advIDEstadoOT
        '
        Me.advIDEstadoOT.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEstadoOT.EntityName = "MntoOTEstado"
        Me.advIDEstadoOT.Location = New System.Drawing.Point(88, 48)
        Me.advIDEstadoOT.Name = "advIDEstadoOT"
        Me.advIDEstadoOT.SecondaryDataFields = "IDEstadoOT"
        Me.advIDEstadoOT.Size = New System.Drawing.Size(100, 23)
        Me.advIDEstadoOT.TabIndex = 1
        '
        'lblIDEstadoOT
        '
        Me.lblIDEstadoOT.Location = New System.Drawing.Point(8, 48)
        Me.lblIDEstadoOT.Name = "lblIDEstadoOT"
        Me.lblIDEstadoOT.Size = New System.Drawing.Size(45, 13)
        Me.lblIDEstadoOT.TabIndex = 36
        Me.lblIDEstadoOT.Text = "Estado"
        '
        'advIDOT
        '
        Me.advIDOT.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOT.DisplayField = "NROT"
        Me.advIDOT.EntityName = "MntoOT"
        Me.advIDOT.Location = New System.Drawing.Point(88, 24)
        Me.advIDOT.Name = "advIDOT"
        Me.advIDOT.SecondaryDataFields = "IDOT"
        Me.advIDOT.Size = New System.Drawing.Size(100, 23)
        Me.advIDOT.TabIndex = 0
        '
        'lblIDOT
        '
        Me.lblIDOT.Location = New System.Drawing.Point(8, 24)
        Me.lblIDOT.Name = "lblIDOT"
        Me.lblIDOT.Size = New System.Drawing.Size(23, 13)
        Me.lblIDOT.TabIndex = 38
        Me.lblIDOT.Text = "OT"
        '
        'lblTipoOT
        '
        Me.lblTipoOT.Location = New System.Drawing.Point(8, 72)
        Me.lblTipoOT.Name = "lblTipoOT"
        Me.lblTipoOT.Size = New System.Drawing.Size(51, 13)
        Me.lblTipoOT.TabIndex = 39
        Me.lblTipoOT.Text = "Tipo OT"
        '
        'Frame1
        '
        Me.Frame1.Location = New System.Drawing.Point(376, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(2, 136)
        Me.Frame1.TabIndex = 40
        Me.Frame1.TabStop = False
        '
        'Frame2
        '
        Me.Frame2.Location = New System.Drawing.Point(592, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(2, 136)
        Me.Frame2.TabIndex = 41
        Me.Frame2.TabStop = False
        '
        'pnlPlanificacion
        '
        Me.pnlPlanificacion.Controls.Add(Me.fPlanificacion)
        Me.pnlPlanificacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPlanificacion.Location = New System.Drawing.Point(0, 0)
        Me.pnlPlanificacion.Name = "pnlPlanificacion"
        Me.pnlPlanificacion.Size = New System.Drawing.Size(792, 64)
        Me.pnlPlanificacion.TabIndex = 1
        '
        'fPlanificacion
        '
        Me.fPlanificacion.Controls.Add(Me.lblFechaPlanificadaHasta)
        Me.fPlanificacion.Controls.Add(Me.lblFechaPlanificada)
        Me.fPlanificacion.Controls.Add(Me.cFechaPlanificadaHasta)
        Me.fPlanificacion.Controls.Add(Me.cFechaPlanificada)
        Me.fPlanificacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fPlanificacion.Location = New System.Drawing.Point(0, 0)
        Me.fPlanificacion.Name = "fPlanificacion"
        Me.fPlanificacion.Size = New System.Drawing.Size(792, 64)
        Me.fPlanificacion.TabIndex = 0
        Me.fPlanificacion.TabStop = False
        Me.fPlanificacion.Text = "Periodo Planificación"
        '
        'lblFechaPlanificadaHasta
        '
        Me.lblFechaPlanificadaHasta.Location = New System.Drawing.Point(208, 27)
        Me.lblFechaPlanificadaHasta.Name = "lblFechaPlanificadaHasta"
        Me.lblFechaPlanificadaHasta.Size = New System.Drawing.Size(48, 13)
        Me.lblFechaPlanificadaHasta.TabIndex = 19
        Me.lblFechaPlanificadaHasta.Text = "- Hasta"
        '
        'lblFechaPlanificada
        '
        Me.lblFechaPlanificada.Location = New System.Drawing.Point(16, 27)
        Me.lblFechaPlanificada.Name = "lblFechaPlanificada"
        Me.lblFechaPlanificada.Size = New System.Drawing.Size(82, 13)
        Me.lblFechaPlanificada.TabIndex = 22
        Me.lblFechaPlanificada.Text = "F. Planificada"
        '
        'cFechaPlanificadaHasta
        '
        Me.cFechaPlanificadaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cFechaPlanificadaHasta.Location = New System.Drawing.Point(264, 27)
        Me.cFechaPlanificadaHasta.Name = "cFechaPlanificadaHasta"
        Me.cFechaPlanificadaHasta.Size = New System.Drawing.Size(100, 21)
        Me.cFechaPlanificadaHasta.TabIndex = 21
        '
        'cFechaPlanificada
        '
        Me.cFechaPlanificada.DisabledBackColor = System.Drawing.Color.White
        Me.cFechaPlanificada.Location = New System.Drawing.Point(104, 27)
        Me.cFechaPlanificada.Name = "cFechaPlanificada"
        Me.cFechaPlanificada.Size = New System.Drawing.Size(100, 21)
        Me.cFechaPlanificada.TabIndex = 20
        '
        'MntoGeneraOT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.AutoScroll = False
        Me.ClientSize = New System.Drawing.Size(800, 509)
        Me.EntityName = "MntoOTGeneraPreventivo"
        Me.KeyField = "IDOTPreventivo"
        Me.Name = "MntoGeneraOT"
        Me.UseCheck = True
        Me.ViewName = "vMntoOTGeneraPreventivo"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cIndiceOT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPlanificacion.ResumeLayout(False)
        Me.fPlanificacion.ResumeLayout(False)
        Me.fPlanificacion.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblFwiIDTipoOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cFechaSolicitudHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaSolicitudHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cFechaSolicitud As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaSolicitud As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDTipoOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDEstadoOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDEstadoOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblIndiceOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDPrioridad As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDPrioridad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advClaseActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblClaseActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCentroCoste As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCentroCoste As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advRuta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDPreventivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDPreventivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cIndiceOT As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents pnlPlanificacion As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fPlanificacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFechaPlanificadaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaPlanificada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cFechaPlanificadaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cFechaPlanificada As Cyrinex.Expertis.Engine.UI.CalendarBox
#End Region

End Class
