Partial Class PautaProceso
    Inherits Cyrinex.Expertis.Application.ERP.Calidad.Pautas

    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents LblRuta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvRuta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblOperacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents UlblOperacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvOperacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents UlblRuta As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridPauta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridPauta_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column6.ButtonImage")
        Dim GridPauta_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridRef_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PautaProceso))
        Me.LblRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvRuta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblOperacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvOperacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.UlblRuta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.PCriterios.SuspendLayout()
        CType(Me.GridPauta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'PCriterios
        '
        Me.PCriterios.Controls.Add(Me.LblRuta)
        Me.PCriterios.Controls.Add(Me.AdvRuta)
        Me.PCriterios.Controls.Add(Me.LblOperacion)
        Me.PCriterios.Controls.Add(Me.UlblOperacion)
        Me.PCriterios.Controls.Add(Me.AdvOperacion)
        Me.PCriterios.Controls.Add(Me.UlblRuta)
        Me.PCriterios.Controls.SetChildIndex(Me.UlblRuta, 0)
        Me.PCriterios.Controls.SetChildIndex(Me.AdvOperacion, 0)
        Me.PCriterios.Controls.SetChildIndex(Me.UlblOperacion, 0)
        Me.PCriterios.Controls.SetChildIndex(Me.LblOperacion, 0)
        Me.PCriterios.Controls.SetChildIndex(Me.AdvRuta, 0)
        Me.PCriterios.Controls.SetChildIndex(Me.LblRuta, 0)
        '
        'GridPauta
        '
        GridPauta_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridPauta_DesignTimeLayout_Reference_0.Instance"), Object)
        GridPauta_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridPauta_DesignTimeLayout_Reference_1.Instance"), Object)
        GridPauta_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridPauta_DesignTimeLayout_Reference_0, GridPauta_DesignTimeLayout_Reference_1})
        GridPauta_DesignTimeLayout.LayoutString = resources.GetString("GridPauta_DesignTimeLayout.LayoutString")
        Me.GridPauta.DesignTimeLayout = GridPauta_DesignTimeLayout
        Me.GridPauta.Size = New System.Drawing.Size(796, 335)
        '
        'GridRef
        '
        GridRef_DesignTimeLayout.LayoutString = resources.GetString("GridRef_DesignTimeLayout.LayoutString")
        Me.GridRef.DesignTimeLayout = GridRef_DesignTimeLayout
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(798, 437)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(798, 437)
        '
        'LblRuta
        '
        Me.LblRuta.Location = New System.Drawing.Point(16, 48)
        Me.LblRuta.Name = "LblRuta"
        Me.LblRuta.Size = New System.Drawing.Size(33, 13)
        Me.LblRuta.TabIndex = 53
        Me.LblRuta.Text = "Ruta"
        Me.LblRuta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvRuta
        '
        Me.AdvRuta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvRuta.Location = New System.Drawing.Point(80, 48)
        Me.AdvRuta.Name = "AdvRuta"
        Me.AdvRuta.Size = New System.Drawing.Size(120, 23)
        Me.AdvRuta.TabIndex = 52
        '
        'LblOperacion
        '
        Me.LblOperacion.Location = New System.Drawing.Point(408, 48)
        Me.LblOperacion.Name = "LblOperacion"
        Me.LblOperacion.Size = New System.Drawing.Size(65, 13)
        Me.LblOperacion.TabIndex = 50
        Me.LblOperacion.Text = "Operación"
        Me.LblOperacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UlblOperacion
        '
        Me.UlblOperacion.Location = New System.Drawing.Point(608, 48)
        Me.UlblOperacion.Name = "UlblOperacion"
        Me.UlblOperacion.Size = New System.Drawing.Size(184, 24)
        Me.UlblOperacion.TabIndex = 51
        '
        'AdvOperacion
        '
        Me.AdvOperacion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperacion", Me.UlblOperacion)})
        Me.AdvOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOperacion.DisplayField = "IDOperacion"
        Me.AdvOperacion.EntityName = "Ruta"
        Me.AdvOperacion.Location = New System.Drawing.Point(472, 48)
        Me.AdvOperacion.Name = "AdvOperacion"
        Me.AdvOperacion.SecondaryDataFields = "IDRutaOp"
        Me.AdvOperacion.Size = New System.Drawing.Size(120, 23)
        Me.AdvOperacion.TabIndex = 49
        '
        'UlblRuta
        '
        Me.UlblRuta.Location = New System.Drawing.Point(208, 48)
        Me.UlblRuta.Name = "UlblRuta"
        Me.UlblRuta.Size = New System.Drawing.Size(192, 24)
        Me.UlblRuta.TabIndex = 48
        '
        'PautaProceso
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(806, 525)
        Me.Name = "PautaProceso"
        Me.Text = "PautaProceso"
        Me.PCriterios.ResumeLayout(False)
        Me.PCriterios.PerformLayout()
        CType(Me.GridPauta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
