Partial Class BdgAnalisis
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblIDAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescAnalisis As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIDAnalisis As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FrameCuadernoCampo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrameGeneral As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cmbIDMaterialAnalizado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblMaterialAnalizado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents jsGridBdgAnalisisVariable As Cyrinex.Expertis.Engine.UI.Grid

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cmbIDMaterialAnalizado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim jsGridBdgAnalisisVariable_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgAnalisis))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrameCuadernoCampo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblMaterialAnalizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbIDMaterialAnalizado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FrameGeneral = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblIDAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDAnalisis = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescAnalisis = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.jsGridBdgAnalisisVariable = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.Panel1.suspendlayout()
        Me.FrameCuadernoCampo.SuspendLayout()
        CType(Me.cmbIDMaterialAnalizado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameGeneral.SuspendLayout()
        CType(Me.jsGridBdgAnalisisVariable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(696, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.jsGridBdgAnalisisVariable)
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Size = New System.Drawing.Size(688, 436)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FrameCuadernoCampo)
        Me.Panel1.Controls.Add(Me.FrameGeneral)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(688, 95)
        Me.Panel1.TabIndex = 5
        '
        'FrameCuadernoCampo
        '
        Me.FrameCuadernoCampo.Controls.Add(Me.lblMaterialAnalizado)
        Me.FrameCuadernoCampo.Controls.Add(Me.cmbIDMaterialAnalizado)
        Me.FrameCuadernoCampo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrameCuadernoCampo.Location = New System.Drawing.Point(0, 48)
        Me.FrameCuadernoCampo.Name = "FrameCuadernoCampo"
        Me.FrameCuadernoCampo.Size = New System.Drawing.Size(688, 47)
        Me.FrameCuadernoCampo.TabIndex = 1
        Me.FrameCuadernoCampo.TabStop = False
        Me.FrameCuadernoCampo.Text = "Cuaderno de Campo"
        '
        'lblMaterialAnalizado
        '
        Me.lblMaterialAnalizado.Location = New System.Drawing.Point(15, 21)
        Me.lblMaterialAnalizado.Name = "lblMaterialAnalizado"
        Me.lblMaterialAnalizado.Size = New System.Drawing.Size(111, 13)
        Me.lblMaterialAnalizado.TabIndex = 21
        Me.lblMaterialAnalizado.Text = "Material Analizado"
        '
        'cmbIDMaterialAnalizado
        '
        Me.TryDataBinding(Me.cmbIDMaterialAnalizado, New System.Windows.Forms.Binding("Value", Me, "IDMaterialAnalizado", True))
        cmbIDMaterialAnalizado_DesignTimeLayout.LayoutString = resources.GetString("cmbIDMaterialAnalizado_DesignTimeLayout.LayoutString")
        Me.cmbIDMaterialAnalizado.DesignTimeLayout = cmbIDMaterialAnalizado_DesignTimeLayout
        Me.cmbIDMaterialAnalizado.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDMaterialAnalizado.DisplayMember = "DescMaterialAnalizado"
        Me.cmbIDMaterialAnalizado.EntityName = "BdgMaterialAnalizado"
        Me.cmbIDMaterialAnalizado.Location = New System.Drawing.Point(132, 17)
        Me.cmbIDMaterialAnalizado.Name = "cmbIDMaterialAnalizado"
        Me.cmbIDMaterialAnalizado.SelectedIndex = -1
        Me.cmbIDMaterialAnalizado.SelectedItem = Nothing
        Me.cmbIDMaterialAnalizado.Size = New System.Drawing.Size(114, 21)
        Me.cmbIDMaterialAnalizado.TabIndex = 0
        '
        'FrameGeneral
        '
        Me.FrameGeneral.Controls.Add(Me.lblIDAnalisis)
        Me.FrameGeneral.Controls.Add(Me.txtIDAnalisis)
        Me.FrameGeneral.Controls.Add(Me.txtDescAnalisis)
        Me.FrameGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameGeneral.Location = New System.Drawing.Point(0, 0)
        Me.FrameGeneral.Name = "FrameGeneral"
        Me.FrameGeneral.Size = New System.Drawing.Size(688, 48)
        Me.FrameGeneral.TabIndex = 0
        Me.FrameGeneral.TabStop = False
        Me.FrameGeneral.Text = "General"
        '
        'lblIDAnalisis
        '
        Me.lblIDAnalisis.Location = New System.Drawing.Point(15, 21)
        Me.lblIDAnalisis.Name = "lblIDAnalisis"
        Me.lblIDAnalisis.Size = New System.Drawing.Size(50, 13)
        Me.lblIDAnalisis.TabIndex = 8
        Me.lblIDAnalisis.Text = "Análisis"
        '
        'txtIDAnalisis
        '
        Me.TryDataBinding(Me.txtIDAnalisis, New System.Windows.Forms.Binding("Text", Me, "IDAnalisis", True))
        Me.txtIDAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDAnalisis.Location = New System.Drawing.Point(132, 17)
        Me.txtIDAnalisis.Name = "txtIDAnalisis"
        Me.txtIDAnalisis.Size = New System.Drawing.Size(114, 21)
        Me.txtIDAnalisis.TabIndex = 0
        '
        'txtDescAnalisis
        '
        Me.TryDataBinding(Me.txtDescAnalisis, New System.Windows.Forms.Binding("Text", Me, "DescAnalisis", True))
        Me.txtDescAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescAnalisis.Location = New System.Drawing.Point(252, 17)
        Me.txtDescAnalisis.Name = "txtDescAnalisis"
        Me.txtDescAnalisis.Size = New System.Drawing.Size(428, 21)
        Me.txtDescAnalisis.TabIndex = 1
        '
        'jsGridBdgAnalisisVariable
        '
        Me.jsGridBdgAnalisisVariable.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdVariable", "BdgVariable", "IdVariable", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescVariable", "DescVariable"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Maximo", "Maximo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Minimo", "Minimo")}))})
        jsGridBdgAnalisisVariable_DesignTimeLayout.LayoutString = resources.GetString("jsGridBdgAnalisisVariable_DesignTimeLayout.LayoutString")
        Me.jsGridBdgAnalisisVariable.DesignTimeLayout = jsGridBdgAnalisisVariable_DesignTimeLayout
        Me.jsGridBdgAnalisisVariable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsGridBdgAnalisisVariable.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jsGridBdgAnalisisVariable.EntityName = "BdgAnalisisVariable"
        Me.jsGridBdgAnalisisVariable.Location = New System.Drawing.Point(0, 95)
        Me.jsGridBdgAnalisisVariable.Name = "jsGridBdgAnalisisVariable"
        Me.jsGridBdgAnalisisVariable.PrimaryDataFields = "IDAnalisis"
        Me.jsGridBdgAnalisisVariable.SecondaryDataFields = "IDAnalisis"
        Me.jsGridBdgAnalisisVariable.Size = New System.Drawing.Size(688, 341)
        Me.jsGridBdgAnalisisVariable.TabIndex = 2
        Me.jsGridBdgAnalisisVariable.ViewName = "frmBdgAnalisisVariable"
        '
        'BdgAnalisis
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "BdgAnalisis"
        Me.Name = "BdgAnalisis"
        Me.NavigationFields = "IDAnalisis"
        Me.ViewName = "tbBdgAnalisis"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.FrameCuadernoCampo.ResumeLayout(False)
        Me.FrameCuadernoCampo.PerformLayout()
        CType(Me.cmbIDMaterialAnalizado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameGeneral.ResumeLayout(False)
        Me.FrameGeneral.PerformLayout()
        CType(Me.jsGridBdgAnalisisVariable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
