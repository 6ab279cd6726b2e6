<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAMFEAcciones
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form invalida a Dispose para limpiar la lista de componentes.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridRecomendada_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAMFEAcciones))
        Dim GridAdoptada_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiPanel1 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel1Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.PAccionRecomendada = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridRecomendada = New Cyrinex.Expertis.Engine.UI.Grid
        Me.uiPanel2 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel2Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.PAccionAdoptada = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridAdoptada = New Cyrinex.Expertis.Engine.UI.Grid
        Me.uiPanel3 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel3Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.PnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel1.SuspendLayout()
        Me.uiPanel1Container.SuspendLayout()
        Me.PAccionRecomendada.suspendlayout()
        CType(Me.GridRecomendada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel2.SuspendLayout()
        Me.uiPanel2Container.SuspendLayout()
        Me.PAccionAdoptada.suspendlayout()
        CType(Me.GridAdoptada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel3.SuspendLayout()
        Me.uiPanel3Container.SuspendLayout()
        Me.PnlBotones.suspendlayout()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.uiPanel0.Id = New System.Guid("3cb07cdd-8be1-494b-b95a-011b27561a32")
        Me.uiPanel0.StaticGroup = True
        Me.uiPanel1.Id = New System.Guid("f155f054-d825-4201-ac08-329d54aa9672")
        Me.uiPanel0.Panels.Add(Me.uiPanel1)
        Me.uiPanel2.Id = New System.Guid("b7809db0-84b5-4254-a637-0eed5b5a9753")
        Me.uiPanel0.Panels.Add(Me.uiPanel2)
        Me.uiPanel3.Id = New System.Guid("a0b190a7-dbda-4380-9ffd-38fc7af6ccc1")
        Me.uiPanel0.Panels.Add(Me.uiPanel3)
        Me.UiPanelManager1.Panels.Add(Me.uiPanel0)
        '
        'Design-time properties for UiPanelManager1
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("3cb07cdd-8be1-494b-b95a-011b27561a32"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(714, 343), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("f155f054-d825-4201-ac08-329d54aa9672"), New System.Guid("3cb07cdd-8be1-494b-b95a-011b27561a32"), 141, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("b7809db0-84b5-4254-a637-0eed5b5a9753"), New System.Guid("3cb07cdd-8be1-494b-b95a-011b27561a32"), 140, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("a0b190a7-dbda-4380-9ffd-38fc7af6ccc1"), New System.Guid("3cb07cdd-8be1-494b-b95a-011b27561a32"), 54, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("3cb07cdd-8be1-494b-b95a-011b27561a32"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("f155f054-d825-4201-ac08-329d54aa9672"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("b7809db0-84b5-4254-a637-0eed5b5a9753"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("a0b190a7-dbda-4380-9ffd-38fc7af6ccc1"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiPanel0
        '
        Me.uiPanel0.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiPanel0.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiPanel0.Location = New System.Drawing.Point(3, 3)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(714, 343)
        Me.uiPanel0.TabIndex = 4
        '
        'uiPanel1
        '
        Me.uiPanel1.InnerContainer = Me.uiPanel1Container
        Me.uiPanel1.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel1.Name = "uiPanel1"
        Me.uiPanel1.Size = New System.Drawing.Size(714, 141)
        Me.uiPanel1.TabIndex = 4
        Me.uiPanel1.Text = "Acción recomendada"
        '
        'uiPanel1Container
        '
        Me.uiPanel1Container.Controls.Add(Me.PAccionRecomendada)
        Me.uiPanel1Container.Location = New System.Drawing.Point(1, 23)
        Me.uiPanel1Container.Name = "uiPanel1Container"
        Me.uiPanel1Container.Size = New System.Drawing.Size(712, 117)
        Me.uiPanel1Container.TabIndex = 0
        '
        'PAccionRecomendada
        '
        Me.PAccionRecomendada.Controls.Add(Me.GridRecomendada)
        Me.PAccionRecomendada.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PAccionRecomendada.Location = New System.Drawing.Point(0, 0)
        Me.PAccionRecomendada.Name = "PAccionRecomendada"
        Me.PAccionRecomendada.Size = New System.Drawing.Size(712, 117)
        Me.PAccionRecomendada.TabIndex = 0
        '
        'GridRecomendada
        '
        Me.GridRecomendada.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDResponsable", "Responsable", "IDResponsable")})
        GridRecomendada_DesignTimeLayout.LayoutString = resources.GetString("GridRecomendada_DesignTimeLayout.LayoutString")
        Me.GridRecomendada.DesignTimeLayout = GridRecomendada_DesignTimeLayout
        Me.GridRecomendada.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRecomendada.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridRecomendada.EntityName = "AMFERecomendada"
        Me.GridRecomendada.Location = New System.Drawing.Point(0, 0)
        Me.GridRecomendada.Name = "GridRecomendada"
        Me.GridRecomendada.PrimaryDataFields = Nothing
        Me.GridRecomendada.SecondaryDataFields = Nothing
        Me.GridRecomendada.Size = New System.Drawing.Size(712, 117)
        Me.GridRecomendada.TabIndex = 1
        Me.GridRecomendada.ViewName = "vFrmAMFERecomendada"
        '
        'uiPanel2
        '
        Me.uiPanel2.InnerContainer = Me.uiPanel2Container
        Me.uiPanel2.Location = New System.Drawing.Point(0, 145)
        Me.uiPanel2.Name = "uiPanel2"
        Me.uiPanel2.Size = New System.Drawing.Size(714, 140)
        Me.uiPanel2.TabIndex = 4
        Me.uiPanel2.Text = "Acción Adoptada"
        '
        'uiPanel2Container
        '
        Me.uiPanel2Container.Controls.Add(Me.PAccionAdoptada)
        Me.uiPanel2Container.Location = New System.Drawing.Point(1, 23)
        Me.uiPanel2Container.Name = "uiPanel2Container"
        Me.uiPanel2Container.Size = New System.Drawing.Size(712, 116)
        Me.uiPanel2Container.TabIndex = 0
        '
        'PAccionAdoptada
        '
        Me.PAccionAdoptada.Controls.Add(Me.GridAdoptada)
        Me.PAccionAdoptada.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PAccionAdoptada.Location = New System.Drawing.Point(0, 0)
        Me.PAccionAdoptada.Name = "PAccionAdoptada"
        Me.PAccionAdoptada.Size = New System.Drawing.Size(712, 116)
        Me.PAccionAdoptada.TabIndex = 0
        '
        'GridAdoptada
        '
        GridAdoptada_DesignTimeLayout.LayoutString = resources.GetString("GridAdoptada_DesignTimeLayout.LayoutString")
        Me.GridAdoptada.DesignTimeLayout = GridAdoptada_DesignTimeLayout
        Me.GridAdoptada.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAdoptada.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAdoptada.EntityName = "AMFEAdoptada"
        Me.GridAdoptada.Location = New System.Drawing.Point(0, 0)
        Me.GridAdoptada.Name = "GridAdoptada"
        Me.GridAdoptada.PrimaryDataFields = Nothing
        Me.GridAdoptada.SecondaryDataFields = Nothing
        Me.GridAdoptada.Size = New System.Drawing.Size(712, 116)
        Me.GridAdoptada.TabIndex = 0
        Me.GridAdoptada.ViewName = "vFrmAMFEMntoAdoptada"
        '
        'uiPanel3
        '
        Me.uiPanel3.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiPanel3.InnerContainer = Me.uiPanel3Container
        Me.uiPanel3.Location = New System.Drawing.Point(0, 289)
        Me.uiPanel3.Name = "uiPanel3"
        Me.uiPanel3.Size = New System.Drawing.Size(714, 54)
        Me.uiPanel3.TabIndex = 4
        '
        'uiPanel3Container
        '
        Me.uiPanel3Container.Controls.Add(Me.PnlBotones)
        Me.uiPanel3Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel3Container.Name = "uiPanel3Container"
        Me.uiPanel3Container.Size = New System.Drawing.Size(712, 52)
        Me.uiPanel3Container.TabIndex = 0
        '
        'PnlBotones
        '
        Me.PnlBotones.Controls.Add(Me.CmdCancelar)
        Me.PnlBotones.Controls.Add(Me.CmdAceptar)
        Me.PnlBotones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBotones.Location = New System.Drawing.Point(0, 0)
        Me.PnlBotones.Name = "PnlBotones"
        Me.PnlBotones.Size = New System.Drawing.Size(712, 52)
        Me.PnlBotones.TabIndex = 0
        '
        'CmdCancelar
        '
        Me.CmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdCancelar.Location = New System.Drawing.Point(357, 11)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(102, 33)
        Me.CmdCancelar.TabIndex = 3
        Me.CmdCancelar.Text = "Cancelar"
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(237, 11)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(102, 33)
        Me.CmdAceptar.TabIndex = 2
        Me.CmdAceptar.Text = "Aceptar"
        '
        'frmAMFEAcciones
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(720, 349)
        Me.Controls.Add(Me.uiPanel0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAMFEAcciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AMFE Acciones"
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel1.ResumeLayout(False)
        Me.uiPanel1Container.ResumeLayout(False)
        Me.PAccionRecomendada.ResumeLayout(False)
        CType(Me.GridRecomendada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel2.ResumeLayout(False)
        Me.uiPanel2Container.ResumeLayout(False)
        Me.PAccionAdoptada.ResumeLayout(False)
        CType(Me.GridAdoptada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel3.ResumeLayout(False)
        Me.uiPanel3Container.ResumeLayout(False)
        Me.PnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel1 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel1Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel2 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel2Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel3 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel3Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents PAccionAdoptada As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PAccionRecomendada As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridRecomendada As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridAdoptada As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents CmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdAceptar As Cyrinex.Expertis.Engine.UI.Button
End Class
