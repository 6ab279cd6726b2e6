Partial Class CIElemAmortSeccion
    Inherits Engine.UI.cimnto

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

    Friend WithEvents AdvIDCentroGestion As Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIDCentroGestion As Expertis.Engine.UI.Label
    Friend WithEvents ULblIDCentroGestion As Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDCentroCoste As Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIDCentroCoste As Expertis.Engine.UI.Label
    Friend WithEvents ULblIDCentroCoste As Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDElemento As Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIDElemento As Expertis.Engine.UI.Label
    Friend WithEvents ULblIDElemento As Expertis.Engine.UI.UnderLineLabel
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIElemAmortSeccion))
        Me.AdvIDCentroGestion = New Expertis.Engine.UI.AdvSearch()
        Me.ULblIDCentroGestion = New Expertis.Engine.UI.UnderLineLabel()
        Me.LblIDCentroGestion = New Expertis.Engine.UI.Label()
        Me.AdvIDCentroCoste = New Expertis.Engine.UI.AdvSearch()
        Me.ULblIDCentroCoste = New Expertis.Engine.UI.UnderLineLabel()
        Me.LblIDCentroCoste = New Expertis.Engine.UI.Label()
        Me.AdvIDElemento = New Expertis.Engine.UI.AdvSearch()
        Me.ULblIDElemento = New Expertis.Engine.UI.UnderLineLabel()
        Me.LblIDElemento = New Expertis.Engine.UI.Label()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblIDCentroGestion)
        Me.FilterPanel.Controls.Add(Me.ULblIDCentroGestion)
        Me.FilterPanel.Controls.Add(Me.AdvIDCentroGestion)
        Me.FilterPanel.Controls.Add(Me.LblIDCentroCoste)
        Me.FilterPanel.Controls.Add(Me.ULblIDCentroCoste)
        Me.FilterPanel.Controls.Add(Me.AdvIDCentroCoste)
        Me.FilterPanel.Controls.Add(Me.LblIDElemento)
        Me.FilterPanel.Controls.Add(Me.ULblIDElemento)
        Me.FilterPanel.Controls.Add(Me.AdvIDElemento)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 341)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 341)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "ElementoAnalitica"
        Me.Grid.KeyField = "IdElementoAnalitica"
        Me.Grid.Size = New System.Drawing.Size(688, 341)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vFrmCIElementoAmortizableSeccion"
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
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'AdvIDCentroGestion
        '
        Me.AdvIDCentroGestion.ASSelectedFields = New Expertis.Engine.UI.ASSelectedFields(New Expertis.Engine.UI.ASSelectedField() {New Expertis.Engine.UI.ASSelectedField("DescCentroGestion", Me.ULblIDCentroGestion)})
        Me.AdvIDCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCentroGestion.EntityName = "CentroGestion"
        Me.AdvIDCentroGestion.Location = New System.Drawing.Point(449, 51)
        Me.AdvIDCentroGestion.Name = "AdvIDCentroGestion"
        Me.AdvIDCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.AdvIDCentroGestion.Size = New System.Drawing.Size(67, 23)
        Me.AdvIDCentroGestion.TabIndex = 2
        '
        'ULblIDCentroGestion
        '
        Me.ULblIDCentroGestion.Location = New System.Drawing.Point(522, 51)
        Me.ULblIDCentroGestion.Name = "ULblIDCentroGestion"
        Me.ULblIDCentroGestion.Size = New System.Drawing.Size(150, 21)
        Me.ULblIDCentroGestion.TabIndex = 1
        '
        'LblIDCentroGestion
        '
        Me.LblIDCentroGestion.Location = New System.Drawing.Point(352, 53)
        Me.LblIDCentroGestion.Name = "LblIDCentroGestion"
        Me.LblIDCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.LblIDCentroGestion.TabIndex = 1
        Me.LblIDCentroGestion.Text = "Centro Gestión"
        '
        'AdvIDCentroCoste
        '
        Me.AdvIDCentroCoste.ASSelectedFields = New Expertis.Engine.UI.ASSelectedFields(New Expertis.Engine.UI.ASSelectedField() {New Expertis.Engine.UI.ASSelectedField("DescCentroCoste", Me.ULblIDCentroCoste)})
        Me.AdvIDCentroCoste.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCentroCoste.EntityName = "CentroCosteAnalitica"
        Me.AdvIDCentroCoste.Location = New System.Drawing.Point(449, 23)
        Me.AdvIDCentroCoste.Name = "AdvIDCentroCoste"
        Me.AdvIDCentroCoste.SecondaryDataFields = "IDCentroCoste"
        Me.AdvIDCentroCoste.Size = New System.Drawing.Size(67, 23)
        Me.AdvIDCentroCoste.TabIndex = 1
        '
        'ULblIDCentroCoste
        '
        Me.ULblIDCentroCoste.Location = New System.Drawing.Point(519, 23)
        Me.ULblIDCentroCoste.Name = "ULblIDCentroCoste"
        Me.ULblIDCentroCoste.Size = New System.Drawing.Size(153, 21)
        Me.ULblIDCentroCoste.TabIndex = 1
        '
        'LblIDCentroCoste
        '
        Me.LblIDCentroCoste.Location = New System.Drawing.Point(352, 25)
        Me.LblIDCentroCoste.Name = "LblIDCentroCoste"
        Me.LblIDCentroCoste.Size = New System.Drawing.Size(83, 13)
        Me.LblIDCentroCoste.TabIndex = 1
        Me.LblIDCentroCoste.Text = "Centro Coste"
        '
        'AdvIDElemento
        '
        Me.AdvIDElemento.ASSelectedFields = New Expertis.Engine.UI.ASSelectedFields(New Expertis.Engine.UI.ASSelectedField() {New Expertis.Engine.UI.ASSelectedField("DescElemento", Me.ULblIDElemento)})
        Me.AdvIDElemento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDElemento.EntityName = "ElementoAmortizable"
        Me.AdvIDElemento.Location = New System.Drawing.Point(80, 23)
        Me.AdvIDElemento.Name = "AdvIDElemento"
        Me.AdvIDElemento.SecondaryDataFields = "IDElemento"
        Me.AdvIDElemento.Size = New System.Drawing.Size(67, 23)
        Me.AdvIDElemento.TabIndex = 0
        '
        'ULblIDElemento
        '
        Me.ULblIDElemento.Location = New System.Drawing.Point(152, 23)
        Me.ULblIDElemento.Name = "ULblIDElemento"
        Me.ULblIDElemento.Size = New System.Drawing.Size(184, 21)
        Me.ULblIDElemento.TabIndex = 1
        '
        'LblIDElemento
        '
        Me.LblIDElemento.Location = New System.Drawing.Point(13, 25)
        Me.LblIDElemento.Name = "LblIDElemento"
        Me.LblIDElemento.Size = New System.Drawing.Size(60, 13)
        Me.LblIDElemento.TabIndex = 1
        Me.LblIDElemento.Text = "Elemento"
        '
        'CIElemAmortSeccion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "ElementoAnalitica"
        Me.KeyField = "IdElementoAnalitica"
        Me.Name = "CIElemAmortSeccion"
        Me.ViewName = "vFrmCIElementoAmortizableSeccion"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
