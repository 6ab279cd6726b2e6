Option Compare Text
Option Explicit On

Partial Class MntoPoblacionProvincia
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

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

    Friend WithEvents pnlPais As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblIDPais As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDPais As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ulbDescPais As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents pnlProvincias As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnllblProvincias As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridProvincias As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblProvincias As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pnlPoblaciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridPoblaciones As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlLblPoblaciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblPoblaciones As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridPoblaciones_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridProvincias_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPoblacionProvincia))
        Me.pnlPais = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.ulbDescPais = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.txtIDPais = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblIDPais = New Cyrinex.Expertis.Engine.UI.Label()
        Me.pnlProvincias = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridProvincias = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnllblProvincias = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblProvincias = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pnlPoblaciones = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridPoblaciones = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlLblPoblaciones = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblPoblaciones = New Cyrinex.Expertis.Engine.UI.Label()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlPais.suspendlayout()
        Me.pnlProvincias.suspendlayout()
        CType(Me.GridProvincias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnllblProvincias.suspendlayout()
        Me.pnlPoblaciones.suspendlayout()
        CType(Me.GridPoblaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblPoblaciones.suspendlayout()
        Me.suspendlayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(643, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'Delete
        '
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'NewRow
        '
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlPoblaciones)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.pnlProvincias)
        Me.MainPanel.Controls.Add(Me.pnlPais)
        Me.MainPanel.Size = New System.Drawing.Size(776, 421)
        '
        'pnlPais
        '
        Me.pnlPais.Controls.Add(Me.ulbDescPais)
        Me.pnlPais.Controls.Add(Me.txtIDPais)
        Me.pnlPais.Controls.Add(Me.lblIDPais)
        Me.pnlPais.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPais.Location = New System.Drawing.Point(0, 0)
        Me.pnlPais.Name = "pnlPais"
        Me.pnlPais.Size = New System.Drawing.Size(776, 32)
        Me.pnlPais.TabIndex = 0
        '
        'ulbDescPais
        '
        Me.TryDataBinding(Me.ulbDescPais, New System.Windows.Forms.Binding("Text", Me, "DescPais", True))
        Me.ulbDescPais.Location = New System.Drawing.Point(128, 6)
        Me.ulbDescPais.Name = "ulbDescPais"
        Me.ulbDescPais.Size = New System.Drawing.Size(640, 21)
        Me.ulbDescPais.TabIndex = 2
        '
        'txtIDPais
        '
        Me.TryDataBinding(Me.txtIDPais, New System.Windows.Forms.Binding("Text", Me, "IDPais", True))
        Me.txtIDPais.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDPais.Location = New System.Drawing.Point(40, 6)
        Me.txtIDPais.Name = "txtIDPais"
        Me.txtIDPais.Size = New System.Drawing.Size(80, 21)
        Me.txtIDPais.TabIndex = 1
        '
        'lblIDPais
        '
        Me.lblIDPais.Location = New System.Drawing.Point(5, 8)
        Me.lblIDPais.Name = "lblIDPais"
        Me.lblIDPais.Size = New System.Drawing.Size(30, 13)
        Me.lblIDPais.TabIndex = 0
        Me.lblIDPais.Text = "País"
        '
        'pnlProvincias
        '
        Me.pnlProvincias.Controls.Add(Me.GridProvincias)
        Me.pnlProvincias.Controls.Add(Me.pnllblProvincias)
        Me.pnlProvincias.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlProvincias.Location = New System.Drawing.Point(0, 32)
        Me.pnlProvincias.Name = "pnlProvincias"
        Me.pnlProvincias.Padding = New System.Windows.Forms.Padding(5, 0, 0, 5)
        Me.pnlProvincias.Size = New System.Drawing.Size(384, 389)
        Me.pnlProvincias.TabIndex = 1
        '
        'GridProvincias
        '
        Me.GridProvincias.ColumnAutoResize = True
        GridProvincias_DesignTimeLayout.LayoutString = resources.GetString("GridProvincias_DesignTimeLayout.LayoutString")
        Me.GridProvincias.DesignTimeLayout = GridProvincias_DesignTimeLayout
        Me.GridProvincias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridProvincias.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridProvincias.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridProvincias.EntityName = "Provincia"
        Me.GridProvincias.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridProvincias.Location = New System.Drawing.Point(5, 24)
        Me.GridProvincias.Name = "GridProvincias"
        Me.GridProvincias.PrimaryDataFields = "IDPais"
        Me.GridProvincias.SecondaryDataFields = "IDPais"
        Me.GridProvincias.Size = New System.Drawing.Size(379, 360)
        Me.GridProvincias.TabIndex = 1
        Me.GridProvincias.ViewName = "vMntoProvincia"
        '
        'pnllblProvincias
        '
        Me.pnllblProvincias.Controls.Add(Me.lblProvincias)
        Me.pnllblProvincias.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnllblProvincias.Location = New System.Drawing.Point(5, 0)
        Me.pnllblProvincias.Name = "pnllblProvincias"
        Me.pnllblProvincias.Size = New System.Drawing.Size(379, 24)
        Me.pnllblProvincias.TabIndex = 0
        '
        'lblProvincias
        '
        Me.lblProvincias.Location = New System.Drawing.Point(5, 5)
        Me.lblProvincias.Name = "lblProvincias"
        Me.lblProvincias.Size = New System.Drawing.Size(65, 13)
        Me.lblProvincias.TabIndex = 0
        Me.lblProvincias.Text = "Provincias"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(384, 32)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 389)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'pnlPoblaciones
        '
        Me.pnlPoblaciones.Controls.Add(Me.GridPoblaciones)
        Me.pnlPoblaciones.Controls.Add(Me.pnlLblPoblaciones)
        Me.pnlPoblaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPoblaciones.Location = New System.Drawing.Point(389, 32)
        Me.pnlPoblaciones.Name = "pnlPoblaciones"
        Me.pnlPoblaciones.Padding = New System.Windows.Forms.Padding(0, 0, 5, 5)
        Me.pnlPoblaciones.Size = New System.Drawing.Size(387, 389)
        Me.pnlPoblaciones.TabIndex = 4
        '
        'GridPoblaciones
        '
        Me.GridPoblaciones.ColumnAutoResize = True
        GridPoblaciones_DesignTimeLayout.LayoutString = resources.GetString("GridPoblaciones_DesignTimeLayout.LayoutString")
        Me.GridPoblaciones.DesignTimeLayout = GridPoblaciones_DesignTimeLayout
        Me.GridPoblaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPoblaciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPoblaciones.EntityName = "Poblacion"
        Me.GridPoblaciones.Location = New System.Drawing.Point(0, 24)
        Me.GridPoblaciones.Name = "GridPoblaciones"
        Me.GridPoblaciones.PrimaryDataFields = Nothing
        Me.GridPoblaciones.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridPoblaciones.RequeryManually = True
        Me.GridPoblaciones.SecondaryDataFields = Nothing
        Me.GridPoblaciones.Size = New System.Drawing.Size(382, 360)
        Me.GridPoblaciones.TabIndex = 1
        Me.GridPoblaciones.ViewName = "vMntoPoblacion"
        '
        'pnlLblPoblaciones
        '
        Me.pnlLblPoblaciones.Controls.Add(Me.lblPoblaciones)
        Me.pnlLblPoblaciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblPoblaciones.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblPoblaciones.Name = "pnlLblPoblaciones"
        Me.pnlLblPoblaciones.Size = New System.Drawing.Size(382, 24)
        Me.pnlLblPoblaciones.TabIndex = 0
        '
        'lblPoblaciones
        '
        Me.lblPoblaciones.Location = New System.Drawing.Point(5, 5)
        Me.lblPoblaciones.Name = "lblPoblaciones"
        Me.lblPoblaciones.Size = New System.Drawing.Size(74, 13)
        Me.lblPoblaciones.TabIndex = 0
        Me.lblPoblaciones.Text = "Poblaciones"
        '
        'MntoPoblacionProvincia
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(784, 494)
        Me.EntityName = "Pais"
        Me.Name = "MntoPoblacionProvincia"
        Me.NavigationFields = "IDPais"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDPais})
        Me.Text = "MntoPoblacionProvincia"
        Me.ViewName = "tbMaestroPais"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(false)
        Me.pnlPais.ResumeLayout(false)
        Me.pnlPais.PerformLayout
        Me.pnlProvincias.ResumeLayout(false)
        CType(Me.GridProvincias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnllblProvincias.ResumeLayout(false)
        Me.pnllblProvincias.PerformLayout
        Me.pnlPoblaciones.ResumeLayout(false)
        CType(Me.GridPoblaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblPoblaciones.ResumeLayout(false)
        Me.pnlLblPoblaciones.PerformLayout
        Me.ResumeLayout(false)

End Sub

#End Region

End Class
