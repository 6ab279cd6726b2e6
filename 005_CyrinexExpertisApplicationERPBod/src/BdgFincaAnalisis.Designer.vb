Partial Public Class BdgFincaAnalisis
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Código generado por el Diseñador de Windows Forms "

    'Limpiar los recursos que se estén utilizando.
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
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents DelBtn As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents AddBtn As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents AnalisisCmb As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents VariableGrd As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Finca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents DescVariable As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents DescFinca As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Year As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BdgGraf1 As Cyrinex.Expertis.Application.ERP.Bodega.BdgGraf
    Friend WithEvents FechaAnalisisCmb As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cmdVariables As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Icons As System.Windows.Forms.ImageList
    Friend WithEvents advVariable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AnalisisFrame As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents pnlLeftFC As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents CriteriosFrame As System.Windows.Forms.GroupBox
    Friend WithEvents pnlFrameAnalisisTop As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ctbFincaAnalisis As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCodigoFossUva As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCodigoFossUva As Cyrinex.Expertis.Engine.UI.TextBox
    'NOTA: el Diseñador de Windows Forms se requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgFincaAnalisis))
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim AnalisisCmb_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim VariableGrd_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Year_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.AnalisisFrame = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.VariableGrd = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlFrameAnalisisTop = New System.Windows.Forms.Panel()
        Me.txtCodigoFossUva = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblCodigoFossUva = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ctbFincaAnalisis = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.AddBtn = New Cyrinex.Expertis.Engine.UI.Button()
        Me.DelBtn = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FechaAnalisisCmb = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.AnalisisCmb = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.pnlLeftFC = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.CriteriosFrame = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdVariables = New Cyrinex.Expertis.Engine.UI.Button()
        Me.Icons = New System.Windows.Forms.ImageList(Me.components)
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advVariable = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.DescVariable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Year = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.DescFinca = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.Finca = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.BdgGraf1 = New Cyrinex.Expertis.Application.ERP.Bodega.BdgGraf()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.AnalisisFrame.SuspendLayout()
        CType(Me.VariableGrd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFrameAnalisisTop.SuspendLayout()
        CType(Me.AnalisisCmb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLeftFC.SuspendLayout()
        Me.CriteriosFrame.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Year, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdgGraf1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AnalisisFrame)
        Me.FilterPanel.Controls.Add(Me.Splitter2)
        Me.FilterPanel.Controls.Add(Me.pnlLeftFC)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilterPanel.Location = New System.Drawing.Point(0, 157)
        Me.FilterPanel.Size = New System.Drawing.Size(680, 224)
        Me.FilterPanel.Text = ""
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(680, 152)
        '
        'Grid
        '
        Me.Grid.AllowColumnDrag = False
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid.AlternatingColors = True
        Me.Grid.AutomaticSort = False
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 2
        Me.Grid.Hierarchical = True
        Me.Grid.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.ScrollBars = Janus.Windows.GridEX.ScrollBars.Both
        Me.Grid.Size = New System.Drawing.Size(680, 152)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(316, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Size = New System.Drawing.Size(680, 381)
        Me.MainPanel.Controls.SetChildIndex(Me.CIMntoGridPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Splitter1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.FilterPanel, 0)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(680, 381)
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.White
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 152)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(680, 5)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'AnalisisFrame
        '
        Me.AnalisisFrame.Controls.Add(Me.VariableGrd)
        Me.AnalisisFrame.Controls.Add(Me.pnlFrameAnalisisTop)
        Me.AnalisisFrame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AnalisisFrame.Location = New System.Drawing.Point(341, 17)
        Me.AnalisisFrame.Name = "AnalisisFrame"
        Me.AnalisisFrame.Size = New System.Drawing.Size(336, 204)
        Me.AnalisisFrame.TabIndex = 17
        Me.AnalisisFrame.TabStop = False
        Me.AnalisisFrame.Text = "Análisis"
        '
        'VariableGrd
        '
        Me.VariableGrd.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        VariableGrd_DesignTimeLayout.LayoutString = resources.GetString("VariableGrd_DesignTimeLayout.LayoutString")
        Me.VariableGrd.DesignTimeLayout = VariableGrd_DesignTimeLayout
        Me.VariableGrd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VariableGrd.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.VariableGrd.EntityName = Nothing
        Me.VariableGrd.Location = New System.Drawing.Point(3, 106)
        Me.VariableGrd.Name = "VariableGrd"
        Me.VariableGrd.PrimaryDataFields = Nothing
        Me.VariableGrd.SecondaryDataFields = Nothing
        Me.VariableGrd.Size = New System.Drawing.Size(330, 95)
        Me.VariableGrd.TabIndex = 5
        Me.VariableGrd.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.VariableGrd.ViewName = Nothing
        '
        'pnlFrameAnalisisTop
        '
        Me.pnlFrameAnalisisTop.Controls.Add(Me.txtCodigoFossUva)
        Me.pnlFrameAnalisisTop.Controls.Add(Me.lblCodigoFossUva)
        Me.pnlFrameAnalisisTop.Controls.Add(Me.ctbFincaAnalisis)
        Me.pnlFrameAnalisisTop.Controls.Add(Me.AddBtn)
        Me.pnlFrameAnalisisTop.Controls.Add(Me.DelBtn)
        Me.pnlFrameAnalisisTop.Controls.Add(Me.FechaAnalisisCmb)
        Me.pnlFrameAnalisisTop.Controls.Add(Me.AnalisisCmb)
        Me.pnlFrameAnalisisTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFrameAnalisisTop.Location = New System.Drawing.Point(3, 17)
        Me.pnlFrameAnalisisTop.Name = "pnlFrameAnalisisTop"
        Me.pnlFrameAnalisisTop.Size = New System.Drawing.Size(330, 89)
        Me.pnlFrameAnalisisTop.TabIndex = 12
        '
        'txtCodigoFossUva
        '
        Me.txtCodigoFossUva.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodigoFossUva.Enabled = False
        Me.txtCodigoFossUva.Location = New System.Drawing.Point(216, 10)
        Me.txtCodigoFossUva.Name = "txtCodigoFossUva"
        Me.txtCodigoFossUva.Size = New System.Drawing.Size(106, 21)
        Me.txtCodigoFossUva.TabIndex = 16
        '
        'lblCodigoFossUva
        '
        Me.lblCodigoFossUva.Location = New System.Drawing.Point(122, 10)
        Me.lblCodigoFossUva.Name = "lblCodigoFossUva"
        Me.lblCodigoFossUva.Size = New System.Drawing.Size(85, 13)
        Me.lblCodigoFossUva.TabIndex = 15
        Me.lblCodigoFossUva.Text = "Cód Foss Uva"
        '
        'ctbFincaAnalisis
        '
        Me.ctbFincaAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.ctbFincaAnalisis.Enabled = False
        Me.ctbFincaAnalisis.Location = New System.Drawing.Point(8, 10)
        Me.ctbFincaAnalisis.Name = "ctbFincaAnalisis"
        Me.ctbFincaAnalisis.Size = New System.Drawing.Size(106, 21)
        Me.ctbFincaAnalisis.TabIndex = 14
        '
        'AddBtn
        '
        Me.AddBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddBtn.Enabled = False
        Me.AddBtn.Location = New System.Drawing.Point(246, 50)
        Me.AddBtn.Name = "AddBtn"
        Me.AddBtn.Size = New System.Drawing.Size(34, 32)
        Me.AddBtn.TabIndex = 9
        '
        'DelBtn
        '
        Me.DelBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DelBtn.Enabled = False
        Me.DelBtn.Location = New System.Drawing.Point(287, 50)
        Me.DelBtn.Name = "DelBtn"
        Me.DelBtn.Size = New System.Drawing.Size(34, 32)
        Me.DelBtn.TabIndex = 10
        '
        'FechaAnalisisCmb
        '
        Me.FechaAnalisisCmb.DisabledBackColor = System.Drawing.Color.White
        Me.FechaAnalisisCmb.Location = New System.Drawing.Point(8, 35)
        Me.FechaAnalisisCmb.Name = "FechaAnalisisCmb"
        Me.FechaAnalisisCmb.Nullable = False
        Me.FechaAnalisisCmb.Size = New System.Drawing.Size(106, 21)
        Me.FechaAnalisisCmb.TabIndex = 12
        '
        'AnalisisCmb
        '
        Me.AnalisisCmb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AnalisisCmb.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        AnalisisCmb_DesignTimeLayout.LayoutString = resources.GetString("AnalisisCmb_DesignTimeLayout.LayoutString")
        Me.AnalisisCmb.DesignTimeLayout = AnalisisCmb_DesignTimeLayout
        Me.AnalisisCmb.DisabledBackColor = System.Drawing.Color.White
        Me.AnalisisCmb.Location = New System.Drawing.Point(8, 60)
        Me.AnalisisCmb.Name = "AnalisisCmb"
        Me.AnalisisCmb.SelectedIndex = -1
        Me.AnalisisCmb.SelectedItem = Nothing
        Me.AnalisisCmb.Size = New System.Drawing.Size(231, 21)
        Me.AnalisisCmb.TabIndex = 13
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.White
        Me.Splitter2.Location = New System.Drawing.Point(336, 17)
        Me.Splitter2.MinSize = 375
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(5, 204)
        Me.Splitter2.TabIndex = 18
        Me.Splitter2.TabStop = False
        '
        'pnlLeftFC
        '
        Me.pnlLeftFC.Controls.Add(Me.BdgGraf1)
        Me.pnlLeftFC.Controls.Add(Me.CriteriosFrame)
        Me.pnlLeftFC.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeftFC.Location = New System.Drawing.Point(3, 17)
        Me.pnlLeftFC.Name = "pnlLeftFC"
        Me.pnlLeftFC.Size = New System.Drawing.Size(333, 204)
        Me.pnlLeftFC.TabIndex = 19
        '
        'CriteriosFrame
        '
        Me.CriteriosFrame.Controls.Add(Me.Panel1)
        Me.CriteriosFrame.Dock = System.Windows.Forms.DockStyle.Top
        Me.CriteriosFrame.Location = New System.Drawing.Point(0, 0)
        Me.CriteriosFrame.Name = "CriteriosFrame"
        Me.CriteriosFrame.Size = New System.Drawing.Size(333, 112)
        Me.CriteriosFrame.TabIndex = 13
        Me.CriteriosFrame.TabStop = False
        Me.CriteriosFrame.Text = "Criterios de selección"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdVariables)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.advVariable)
        Me.Panel1.Controls.Add(Me.DescVariable)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Year)
        Me.Panel1.Controls.Add(Me.DescFinca)
        Me.Panel1.Controls.Add(Me.Finca)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(327, 92)
        Me.Panel1.TabIndex = 13
        '
        'cmdVariables
        '
        Me.cmdVariables.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Image
        Me.cmdVariables.ImageList = Me.Icons
        Me.cmdVariables.Location = New System.Drawing.Point(8, 55)
        Me.cmdVariables.Name = "cmdVariables"
        Me.cmdVariables.Size = New System.Drawing.Size(34, 32)
        Me.cmdVariables.TabIndex = 12
        '
        'Icons
        '
        Me.Icons.ImageStream = CType(resources.GetObject("Icons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Icons.TransparentColor = System.Drawing.Color.Transparent
        Me.Icons.Images.SetKeyName(0, "")
        Me.Icons.Images.SetKeyName(1, "")
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(49, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Variable"
        '
        'advVariable
        '
        Me.advVariable.DisabledBackColor = System.Drawing.Color.White
        Me.advVariable.Enabled = False
        Me.advVariable.EntityName = "BdgVariable"
        Me.advVariable.Location = New System.Drawing.Point(107, 57)
        Me.advVariable.Name = "advVariable"
        Me.advVariable.SecondaryDataFields = "IDVariable"
        Me.advVariable.Size = New System.Drawing.Size(80, 23)
        Me.advVariable.TabIndex = 9
        '
        'DescVariable
        '
        Me.DescVariable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescVariable.Location = New System.Drawing.Point(190, 60)
        Me.DescVariable.Name = "DescVariable"
        Me.DescVariable.Size = New System.Drawing.Size(130, 18)
        Me.DescVariable.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(74, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Año"
        '
        'Year
        '
        Me.Year.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Year_DesignTimeLayout.LayoutString = resources.GetString("Year_DesignTimeLayout.LayoutString")
        Me.Year.DesignTimeLayout = Year_DesignTimeLayout
        Me.Year.DisabledBackColor = System.Drawing.Color.White
        Me.Year.Location = New System.Drawing.Point(107, 32)
        Me.Year.MaxLength = 4
        Me.Year.Name = "Year"
        Me.Year.SelectedIndex = -1
        Me.Year.SelectedItem = Nothing
        Me.Year.Size = New System.Drawing.Size(80, 21)
        Me.Year.TabIndex = 2
        '
        'DescFinca
        '
        Me.DescFinca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescFinca.Location = New System.Drawing.Point(190, 9)
        Me.DescFinca.Name = "DescFinca"
        Me.DescFinca.Size = New System.Drawing.Size(130, 18)
        Me.DescFinca.TabIndex = 1
        '
        'Finca
        '
        Me.Finca.DisabledBackColor = System.Drawing.Color.White
        Me.Finca.EntityName = "BdgFinca"
        Me.Finca.Location = New System.Drawing.Point(107, 6)
        Me.Finca.Name = "Finca"
        Me.Finca.SecondaryDataFields = "CFinca"
        Me.Finca.Size = New System.Drawing.Size(80, 23)
        Me.Finca.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(34, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Finca/Expl."
        '
        'BdgGraf1
        '
        Me.BdgGraf1.Cursor = System.Windows.Forms.Cursors.Cross
        Me.BdgGraf1.Data = Nothing
        Me.BdgGraf1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BdgGraf1.Location = New System.Drawing.Point(0, 112)
        Me.BdgGraf1.Name = "BdgGraf1"
        Me.BdgGraf1.Size = New System.Drawing.Size(333, 92)
        Me.BdgGraf1.TabIndex = 14
        Me.BdgGraf1.TabStop = False
        Me.BdgGraf1.Text = Nothing
        Me.BdgGraf1.Variable = "y"
        '
        'BdgFincaAnalisis
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(688, 469)
        Me.CreateTransaction = True
        Me.EntityName = ""
        Me.Name = "BdgFincaAnalisis"
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.AnalisisFrame.ResumeLayout(False)
        CType(Me.VariableGrd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFrameAnalisisTop.ResumeLayout(False)
        Me.pnlFrameAnalisisTop.PerformLayout()
        CType(Me.AnalisisCmb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLeftFC.ResumeLayout(False)
        Me.CriteriosFrame.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Year, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdgGraf1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
