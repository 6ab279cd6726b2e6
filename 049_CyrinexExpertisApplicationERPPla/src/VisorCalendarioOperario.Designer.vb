<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VisorCalendarioOperario
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VisorCalendarioOperario))
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.ToolBar = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.Refresh1 = New Janus.Windows.UI.CommandBars.UICommand("Refresh")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuFilter1 = New Janus.Windows.UI.CommandBars.UICommand("mnuFilter")
        Me.mnuDeleteFilter1 = New Janus.Windows.UI.CommandBars.UICommand("mnuDeleteFilter")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuVerCriteriosSeleccion1 = New Janus.Windows.UI.CommandBars.UICommand("mnuVerCriteriosSeleccion")
        Me.mnuVerCriteriosSeleccion = New Janus.Windows.UI.CommandBars.UICommand("mnuVerCriteriosSeleccion")
        Me.mnuFilter = New Janus.Windows.UI.CommandBars.UICommand("mnuFilter")
        Me.mnuDeleteFilter = New Janus.Windows.UI.CommandBars.UICommand("mnuDeleteFilter")
        Me.Refresh = New Janus.Windows.UI.CommandBars.UICommand("Refresh")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.UiRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDepartamento = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDDepartamento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOficio = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDOficio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.CFControl1 = New Cyrinex.Expertis.Application.ERP.CFControl
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        CType(Me.UiRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraCriterios.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.ToolBar})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuVerCriteriosSeleccion, Me.mnuFilter, Me.mnuDeleteFilter, Me.Refresh})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.Id = New System.Guid("9ba6ee60-f0e8-4737-8bc6-2ccee89bdd9c")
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
        'ToolBar
        '
        Me.ToolBar.CommandManager = Me.UiCommandManager1
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Refresh1, Me.Separator2, Me.mnuFilter1, Me.mnuDeleteFilter1, Me.Separator1, Me.mnuVerCriteriosSeleccion1})
        Me.ToolBar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.Text
        Me.ToolBar.FloatingLocation = New System.Drawing.Point(38, 171)
        Me.ToolBar.FloatingSize = New System.Drawing.Size(232, 22)
        Me.ToolBar.Key = "ToolBar"
        Me.ToolBar.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.RowIndex = 0
        Me.ToolBar.Size = New System.Drawing.Size(127, 28)
        Me.ToolBar.Text = "CommandBar2"
        '
        'Refresh1
        '
        Me.Refresh1.Key = "Refresh"
        Me.Refresh1.Name = "Refresh1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'mnuFilter1
        '
        Me.mnuFilter1.Key = "mnuFilter"
        Me.mnuFilter1.Name = "mnuFilter1"
        '
        'mnuDeleteFilter1
        '
        Me.mnuDeleteFilter1.Key = "mnuDeleteFilter"
        Me.mnuDeleteFilter1.Name = "mnuDeleteFilter1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'mnuVerCriteriosSeleccion1
        '
        Me.mnuVerCriteriosSeleccion1.Key = "mnuVerCriteriosSeleccion"
        Me.mnuVerCriteriosSeleccion1.Name = "mnuVerCriteriosSeleccion1"
        '
        'mnuVerCriteriosSeleccion
        '
        Me.mnuVerCriteriosSeleccion.Icon = CType(resources.getobject("mnuVerCriteriosSeleccion.Icon"), System.Drawing.Icon)
        Me.mnuVerCriteriosSeleccion.Key = "mnuVerCriteriosSeleccion"
        Me.mnuVerCriteriosSeleccion.Name = "mnuVerCriteriosSeleccion"
        '
        'mnuFilter
        '
        Me.mnuFilter.Icon = CType(resources.getobject("mnuFilter.Icon"), System.Drawing.Icon)
        Me.mnuFilter.Key = "mnuFilter"
        Me.mnuFilter.Name = "mnuFilter"
        '
        'mnuDeleteFilter
        '
        Me.mnuDeleteFilter.Icon = CType(resources.getobject("mnuDeleteFilter.Icon"), System.Drawing.Icon)
        Me.mnuDeleteFilter.Key = "mnuDeleteFilter"
        Me.mnuDeleteFilter.Name = "mnuDeleteFilter"
        '
        'Refresh
        '
        Me.Refresh.Icon = CType(resources.getobject("Refresh.Icon"), System.Drawing.Icon)
        Me.Refresh.Key = "Refresh"
        Me.Refresh.Name = "Refresh"
        Me.Refresh.ToolTipText = "Actualizar el calendario de los operarios"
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
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.ToolBar})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.ToolBar)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(889, 28)
        '
        'UiRebar1
        '
        Me.UiRebar1.CommandManager = Me.UiCommandManager1
        Me.UiRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UiRebar1.Location = New System.Drawing.Point(0, 0)
        Me.UiRebar1.Name = "UiRebar1"
        Me.UiRebar1.Size = New System.Drawing.Size(828, 0)
        '
        'FraCriterios
        '
        Me.FraCriterios.Controls.Add(Me.AdvIDEmpresa)
        Me.FraCriterios.Controls.Add(Me.lblEmpresa)
        Me.FraCriterios.Controls.Add(Me.lblSeccion)
        Me.FraCriterios.Controls.Add(Me.advIDSeccion)
        Me.FraCriterios.Controls.Add(Me.lblDepartamento)
        Me.FraCriterios.Controls.Add(Me.advIDDepartamento)
        Me.FraCriterios.Controls.Add(Me.lblOficio)
        Me.FraCriterios.Controls.Add(Me.AdvIDOficio)
        Me.FraCriterios.Controls.Add(Me.lblOperario)
        Me.FraCriterios.Controls.Add(Me.AdvIDOperario)
        Me.FraCriterios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCriterios.Location = New System.Drawing.Point(0, 396)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(889, 72)
        Me.FraCriterios.TabIndex = 4
        Me.FraCriterios.TabStop = False
        Me.FraCriterios.Text = "Criterios de selección"
        '
        'AdvIDEmpresa
        '
        Me.AdvIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEmpresa.DisplayField = "IDEmpresa"
        Me.AdvIDEmpresa.EntityName = "RHEmpresa"
        Me.AdvIDEmpresa.Location = New System.Drawing.Point(76, 27)
        Me.AdvIDEmpresa.Name = "AdvIDEmpresa"
        Me.AdvIDEmpresa.Size = New System.Drawing.Size(94, 23)
        Me.AdvIDEmpresa.TabIndex = 155
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(13, 32)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 154
        Me.lblEmpresa.Text = "Empresa"
        '
        'lblSeccion
        '
        Me.lblSeccion.Location = New System.Drawing.Point(178, 32)
        Me.lblSeccion.Name = "lblSeccion"
        Me.lblSeccion.Size = New System.Drawing.Size(51, 13)
        Me.lblSeccion.TabIndex = 152
        Me.lblSeccion.Text = "Sección"
        '
        'advIDSeccion
        '
        Me.advIDSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSeccion.EntityName = "RHSeccion"
        Me.advIDSeccion.Location = New System.Drawing.Point(234, 27)
        Me.advIDSeccion.Name = "advIDSeccion"
        Me.advIDSeccion.SecondaryDataFields = "IDSeccion"
        Me.advIDSeccion.Size = New System.Drawing.Size(103, 23)
        Me.advIDSeccion.TabIndex = 3
        '
        'lblDepartamento
        '
        Me.lblDepartamento.Location = New System.Drawing.Point(679, 32)
        Me.lblDepartamento.Name = "lblDepartamento"
        Me.lblDepartamento.Size = New System.Drawing.Size(89, 13)
        Me.lblDepartamento.TabIndex = 151
        Me.lblDepartamento.Text = "Departamento"
        '
        'advIDDepartamento
        '
        Me.advIDDepartamento.DisabledBackColor = System.Drawing.Color.White
        Me.advIDDepartamento.EntityName = "Departamento"
        Me.advIDDepartamento.Location = New System.Drawing.Point(773, 27)
        Me.advIDDepartamento.Name = "advIDDepartamento"
        Me.advIDDepartamento.SecondaryDataFields = "IDDepartamento"
        Me.advIDDepartamento.Size = New System.Drawing.Size(103, 23)
        Me.advIDDepartamento.TabIndex = 2
        '
        'lblOficio
        '
        Me.lblOficio.Location = New System.Drawing.Point(522, 32)
        Me.lblOficio.Name = "lblOficio"
        Me.lblOficio.Size = New System.Drawing.Size(39, 13)
        Me.lblOficio.TabIndex = 148
        Me.lblOficio.Text = "Oficio"
        '
        'AdvIDOficio
        '
        Me.AdvIDOficio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOficio.EntityName = "Oficio"
        Me.AdvIDOficio.Location = New System.Drawing.Point(565, 27)
        Me.AdvIDOficio.Name = "AdvIDOficio"
        Me.AdvIDOficio.SecondaryDataFields = "IdOficio"
        Me.AdvIDOficio.Size = New System.Drawing.Size(103, 23)
        Me.AdvIDOficio.TabIndex = 1
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(346, 32)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblOperario.TabIndex = 147
        Me.lblOperario.Text = "Operario"
        '
        'AdvIDOperario
        '
        Me.AdvIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOperario.EntityName = "Operario"
        Me.AdvIDOperario.Location = New System.Drawing.Point(407, 27)
        Me.AdvIDOperario.Name = "AdvIDOperario"
        Me.AdvIDOperario.SecondaryDataFields = "IdOperario"
        Me.AdvIDOperario.Size = New System.Drawing.Size(103, 23)
        Me.AdvIDOperario.TabIndex = 0
        '
        'CFControl1
        '
        Me.CFControl1.AllowDrop = True
        Me.CFControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CFControl1.Location = New System.Drawing.Point(0, 28)
        Me.CFControl1.Name = "CFControl1"
        Me.CFControl1.Size = New System.Drawing.Size(889, 368)
        Me.CFControl1.TabIndex = 7
        Me.CFControl1.ViewIcons = False
        '
        'VisorCalendarioOperario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(889, 468)
        Me.Controls.Add(Me.CFControl1)
        Me.Controls.Add(Me.FraCriterios)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "VisorCalendarioOperario"
        Me.Text = "VisorCalendarioOperario"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        CType(Me.UiRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraCriterios.ResumeLayout(False)
        Me.FraCriterios.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents mnuVerCriteriosSeleccion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ToolBar As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents mnuVerCriteriosSeleccion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents mnuFilter As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDeleteFilter As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuFilter1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDeleteFilter1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents CFControl1 As Cyrinex.Expertis.Application.ERP.CFControl
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOficio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDOficio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDepartamento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDDepartamento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Refresh As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Refresh1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
End Class
