<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class CIDocumentos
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents LblCampo5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCampo2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCampo3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCampo4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCampo1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDDocumento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents IDDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaDocumento As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDEntidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbEntidades As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbCampo1 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbCampo2 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbCampo3 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbCampo4 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbCampo5 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvTipoDocumento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents LblTipoDocumento As Cyrinex.Expertis.Engine.UI.Label


    <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout7 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIDocumentos))
        Me.LblCampo5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCampo2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCampo3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCampo4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCampo1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDDocumento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.IDDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaDocumento = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIDEntidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbEntidades = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbCampo1 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbCampo2 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbCampo3 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbCampo4 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbCampo5 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.AdvTipoDocumento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTipoDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cmbEntidades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCampo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCampo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCampo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCampo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCampo5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvTipoDocumento)
        Me.FilterPanel.Controls.Add(Me.LblTipoDocumento)
        Me.FilterPanel.Controls.Add(Me.cmbCampo5)
        Me.FilterPanel.Controls.Add(Me.cmbCampo4)
        Me.FilterPanel.Controls.Add(Me.cmbCampo3)
        Me.FilterPanel.Controls.Add(Me.cmbCampo2)
        Me.FilterPanel.Controls.Add(Me.cmbCampo1)
        Me.FilterPanel.Controls.Add(Me.cmbEntidades)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDocumento)
        Me.FilterPanel.Controls.Add(Me.AdvIDDocumento)
        Me.FilterPanel.Controls.Add(Me.IDDocumento)
        Me.FilterPanel.Controls.Add(Me.LblIDEntidad)
        Me.FilterPanel.Controls.Add(Me.LblFechaDocumento)
        Me.FilterPanel.Controls.Add(Me.LblCampo1)
        Me.FilterPanel.Controls.Add(Me.LblCampo2)
        Me.FilterPanel.Controls.Add(Me.LblCampo3)
        Me.FilterPanel.Controls.Add(Me.LblCampo4)
        Me.FilterPanel.Controls.Add(Me.LblCampo5)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 287)
        Me.FilterPanel.Size = New System.Drawing.Size(698, 97)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(698, 287)
        '
        'Grid
        '
        JanusLayoutReference1.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "DcmMaestroDocumento"
        Me.Grid.FrozenColumns = 2
        Me.Grid.ImageList = Me.ImgList
        Me.Grid.Size = New System.Drawing.Size(698, 287)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCIDocumentos"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(698, 384)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(698, 384)
        Me.MainPanelCIMntoContainer.Controls.SetChildIndex(Me.MainPanel, 0)
        '
        'LblCampo5
        '
        Me.LblCampo5.Location = New System.Drawing.Point(377, 74)
        Me.LblCampo5.Name = "LblCampo5"
        Me.LblCampo5.Size = New System.Drawing.Size(59, 13)
        Me.LblCampo5.TabIndex = 1
        Me.LblCampo5.Text = "Campo 5"
        '
        'LblCampo2
        '
        Me.LblCampo2.Location = New System.Drawing.Point(377, 50)
        Me.LblCampo2.Name = "LblCampo2"
        Me.LblCampo2.Size = New System.Drawing.Size(59, 13)
        Me.LblCampo2.TabIndex = 1
        Me.LblCampo2.Text = "Campo 2"
        '
        'LblCampo3
        '
        Me.LblCampo3.Location = New System.Drawing.Point(537, 50)
        Me.LblCampo3.Name = "LblCampo3"
        Me.LblCampo3.Size = New System.Drawing.Size(59, 13)
        Me.LblCampo3.TabIndex = 1
        Me.LblCampo3.Text = "Campo 3"
        '
        'LblCampo4
        '
        Me.LblCampo4.Location = New System.Drawing.Point(216, 74)
        Me.LblCampo4.Name = "LblCampo4"
        Me.LblCampo4.Size = New System.Drawing.Size(59, 13)
        Me.LblCampo4.TabIndex = 1
        Me.LblCampo4.Text = "Campo 4"
        '
        'LblCampo1
        '
        Me.LblCampo1.Location = New System.Drawing.Point(216, 50)
        Me.LblCampo1.Name = "LblCampo1"
        Me.LblCampo1.Size = New System.Drawing.Size(59, 13)
        Me.LblCampo1.TabIndex = 1
        Me.LblCampo1.Text = "Campo 1"
        '
        'AdvIDDocumento
        '
        Me.AdvIDDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDDocumento.DisplayField = "NDocumento"
        Me.AdvIDDocumento.EntityName = "DcmMaestroDocumento"
        Me.AdvIDDocumento.Location = New System.Drawing.Point(110, 19)
        Me.AdvIDDocumento.Name = "AdvIDDocumento"
        Me.AdvIDDocumento.SecondaryDataFields = "IdDocumento"
        Me.AdvIDDocumento.Size = New System.Drawing.Size(101, 23)
        Me.AdvIDDocumento.TabIndex = 0
        Me.AdvIDDocumento.ViewName = "tbDcmMaestroDocumento"
        '
        'IDDocumento
        '
        Me.IDDocumento.Location = New System.Drawing.Point(5, 24)
        Me.IDDocumento.Name = "IDDocumento"
        Me.IDDocumento.Size = New System.Drawing.Size(72, 13)
        Me.IDDocumento.TabIndex = 1
        Me.IDDocumento.Text = "Documento"
        '
        'ClbFechaDocumento
        '
        Me.ClbFechaDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDocumento.Location = New System.Drawing.Point(110, 70)
        Me.ClbFechaDocumento.Name = "ClbFechaDocumento"
        Me.ClbFechaDocumento.Size = New System.Drawing.Size(101, 21)
        Me.ClbFechaDocumento.TabIndex = 3
        '
        'LblFechaDocumento
        '
        Me.LblFechaDocumento.Location = New System.Drawing.Point(5, 72)
        Me.LblFechaDocumento.Name = "LblFechaDocumento"
        Me.LblFechaDocumento.Size = New System.Drawing.Size(86, 13)
        Me.LblFechaDocumento.TabIndex = 1
        Me.LblFechaDocumento.Text = "F. Documento"
        '
        'LblIDEntidad
        '
        Me.LblIDEntidad.Location = New System.Drawing.Point(216, 24)
        Me.LblIDEntidad.Name = "LblIDEntidad"
        Me.LblIDEntidad.Size = New System.Drawing.Size(49, 13)
        Me.LblIDEntidad.TabIndex = 1
        Me.LblIDEntidad.Text = "Entidad"
        '
        'cmbEntidades
        '
        GridEXLayout2.LayoutString = resources.GetString("cmbEntidades_DesignTimeLayout.LayoutString")
        Me.cmbEntidades.DesignTimeLayout = GridEXLayout2
        Me.cmbEntidades.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEntidades.DisplayMember = "Entidad"
        Me.cmbEntidades.Location = New System.Drawing.Point(279, 21)
        Me.cmbEntidades.Name = "cmbEntidades"
        Me.cmbEntidades.SelectedIndex = -1
        Me.cmbEntidades.SelectedItem = Nothing
        Me.cmbEntidades.Size = New System.Drawing.Size(285, 21)
        Me.cmbEntidades.TabIndex = 1
        Me.cmbEntidades.ValueMember = "Entidad"
        '
        'cmbCampo1
        '
        GridEXLayout3.LayoutString = resources.GetString("cmbCampo1_DesignTimeLayout.LayoutString")
        Me.cmbCampo1.DesignTimeLayout = GridEXLayout3
        Me.cmbCampo1.DisabledBackColor = System.Drawing.Color.White
        Me.cmbCampo1.DisplayMember = "Campo1"
        Me.cmbCampo1.Location = New System.Drawing.Point(280, 46)
        Me.cmbCampo1.Name = "cmbCampo1"
        Me.cmbCampo1.SelectedIndex = -1
        Me.cmbCampo1.SelectedItem = Nothing
        Me.cmbCampo1.Size = New System.Drawing.Size(91, 21)
        Me.cmbCampo1.TabIndex = 4
        Me.cmbCampo1.ValueMember = "Campo"
        '
        'cmbCampo2
        '
        GridEXLayout4.LayoutString = resources.GetString("cmbCampo2_DesignTimeLayout.LayoutString")
        Me.cmbCampo2.DesignTimeLayout = GridEXLayout4
        Me.cmbCampo2.DisabledBackColor = System.Drawing.Color.White
        Me.cmbCampo2.DisplayMember = "Campo2"
        Me.cmbCampo2.Location = New System.Drawing.Point(441, 46)
        Me.cmbCampo2.Name = "cmbCampo2"
        Me.cmbCampo2.SelectedIndex = -1
        Me.cmbCampo2.SelectedItem = Nothing
        Me.cmbCampo2.Size = New System.Drawing.Size(91, 21)
        Me.cmbCampo2.TabIndex = 5
        Me.cmbCampo2.ValueMember = "Campo"
        '
        'cmbCampo3
        '
        GridEXLayout5.LayoutString = resources.GetString("cmbCampo3_DesignTimeLayout.LayoutString")
        Me.cmbCampo3.DesignTimeLayout = GridEXLayout5
        Me.cmbCampo3.DisabledBackColor = System.Drawing.Color.White
        Me.cmbCampo3.DisplayMember = "Campo3"
        Me.cmbCampo3.Location = New System.Drawing.Point(601, 46)
        Me.cmbCampo3.Name = "cmbCampo3"
        Me.cmbCampo3.SelectedIndex = -1
        Me.cmbCampo3.SelectedItem = Nothing
        Me.cmbCampo3.Size = New System.Drawing.Size(91, 21)
        Me.cmbCampo3.TabIndex = 6
        Me.cmbCampo3.ValueMember = "Campo"
        '
        'cmbCampo4
        '
        GridEXLayout6.LayoutString = resources.GetString("cmbCampo4_DesignTimeLayout.LayoutString")
        Me.cmbCampo4.DesignTimeLayout = GridEXLayout6
        Me.cmbCampo4.DisabledBackColor = System.Drawing.Color.White
        Me.cmbCampo4.DisplayMember = "Campo4"
        Me.cmbCampo4.Location = New System.Drawing.Point(280, 70)
        Me.cmbCampo4.Name = "cmbCampo4"
        Me.cmbCampo4.SelectedIndex = -1
        Me.cmbCampo4.SelectedItem = Nothing
        Me.cmbCampo4.Size = New System.Drawing.Size(91, 21)
        Me.cmbCampo4.TabIndex = 7
        Me.cmbCampo4.ValueMember = "Campo"
        '
        'cmbCampo5
        '
        GridEXLayout7.LayoutString = resources.GetString("cmbCampo5_DesignTimeLayout.LayoutString")
        Me.cmbCampo5.DesignTimeLayout = GridEXLayout7
        Me.cmbCampo5.DisabledBackColor = System.Drawing.Color.White
        Me.cmbCampo5.DisplayMember = "Campo5"
        Me.cmbCampo5.Location = New System.Drawing.Point(441, 70)
        Me.cmbCampo5.Name = "cmbCampo5"
        Me.cmbCampo5.SelectedIndex = -1
        Me.cmbCampo5.SelectedItem = Nothing
        Me.cmbCampo5.Size = New System.Drawing.Size(91, 21)
        Me.cmbCampo5.TabIndex = 8
        Me.cmbCampo5.ValueMember = "Campo"
        '
        'AdvTipoDocumento
        '
        Me.AdvTipoDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoDocumento.EntityName = "DcmTipoDocumento"
        Me.AdvTipoDocumento.Location = New System.Drawing.Point(110, 44)
        Me.AdvTipoDocumento.Name = "AdvTipoDocumento"
        Me.AdvTipoDocumento.SecondaryDataFields = "IDTipoDocumento"
        Me.AdvTipoDocumento.Size = New System.Drawing.Size(101, 23)
        Me.AdvTipoDocumento.TabIndex = 2
        Me.AdvTipoDocumento.ViewName = "tbDcmTipoDocumento"
        '
        'LblTipoDocumento
        '
        Me.LblTipoDocumento.Location = New System.Drawing.Point(5, 48)
        Me.LblTipoDocumento.Name = "LblTipoDocumento"
        Me.LblTipoDocumento.Size = New System.Drawing.Size(100, 13)
        Me.LblTipoDocumento.TabIndex = 15
        Me.LblTipoDocumento.Text = "Tipo Documento"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "document_view.ico")
        '
        'CIDocumentos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(706, 472)
        Me.EntityName = "DcmMaestroDocumento"
        Me.KeyField = ""
        Me.Name = "CIDocumentos"
        Me.ViewName = "vCIDocumentos"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cmbEntidades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCampo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCampo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCampo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCampo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCampo5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
