<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UsrGroup
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
    Public WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Public WithEvents uiPanel4 As Janus.Windows.UI.Dock.UIPanel
    Public WithEvents uiPanel4Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Public WithEvents uiPanel5 As Janus.Windows.UI.Dock.UIPanel
    Public WithEvents uiPanel5Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Public WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents Panel3 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents pnlCabecera As Janus.Windows.UI.Dock.UIPanelGroup
    Public WithEvents ulbDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents txtIDTipoEstructura As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtIDRuta As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtIDEstructura As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtIDArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblIDTipoRuta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblIDRuta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblIDTipoEstructura As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblIDEstructura As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtIdTipoRuta As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents UsrGroupPanel1 As UsrGroupPanel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.pnlCabecera = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiPanel4 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel4Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.AdvFecha = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.txtIdTipoRuta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtIDTipoEstructura = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtIDRuta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtIDEstructura = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtIDArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIDTipoRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDTipoEstructura = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDEstructura = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.uiPanel5 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel5Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.UsrGroupPanel1 = New UsrGroupPanel
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlCabecera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCabecera.SuspendLayout()
        CType(Me.uiPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel4.SuspendLayout()
        Me.uiPanel4Container.SuspendLayout()
        Me.Panel2.suspendlayout()
        CType(Me.uiPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel5.SuspendLayout()
        Me.uiPanel5Container.SuspendLayout()
        Me.Panel3.suspendlayout()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.DefaultPanelSettings.ActiveCaptionFormatStyle.ForeColor = System.Drawing.Color.White
        Me.UiPanelManager1.DefaultPanelSettings.CaptionFormatStyle.ForeColor = System.Drawing.Color.White
        Me.UiPanelManager1.DefaultPanelSettings.CaptionStyle = Janus.Windows.UI.Dock.PanelCaptionStyle.Dark
        Me.UiPanelManager1.DefaultPanelSettings.ImageSize = New System.Drawing.Size(20, 20)
        Me.pnlCabecera.Id = New System.Guid("76e286a7-9cda-4432-945f-abd9b4550900")
        Me.pnlCabecera.StaticGroup = True
        Me.uiPanel4.Id = New System.Guid("f9b5cc53-96e3-4d89-a1af-8c66e04007a1")
        Me.pnlCabecera.Panels.Add(Me.uiPanel4)
        Me.uiPanel5.Id = New System.Guid("25a99698-6a11-4a5d-ab27-dffa3c6fe618")
        Me.pnlCabecera.Panels.Add(Me.uiPanel5)
        Me.UiPanelManager1.Panels.Add(Me.pnlCabecera)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("76e286a7-9cda-4432-945f-abd9b4550900"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), CType(4, Janus.Windows.UI.Dock.PanelDockStyle), True, New System.Drawing.Size(826, 434), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("f9b5cc53-96e3-4d89-a1af-8c66e04007a1"), New System.Guid("76e286a7-9cda-4432-945f-abd9b4550900"), 60, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("25a99698-6a11-4a5d-ab27-dffa3c6fe618"), New System.Guid("76e286a7-9cda-4432-945f-abd9b4550900"), 370, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("88c93905-64b7-47cb-85af-4efd62699db9"), CType(4, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("b7c6b5f6-0f85-4281-9789-decba938bd5b"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("313468b1-d95c-466a-bc24-7d31afcaafb6"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("76e286a7-9cda-4432-945f-abd9b4550900"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("f9b5cc53-96e3-4d89-a1af-8c66e04007a1"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("25a99698-6a11-4a5d-ab27-dffa3c6fe618"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'pnlCabecera
        '
        Me.pnlCabecera.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.pnlCabecera.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.pnlCabecera.Location = New System.Drawing.Point(3, 3)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(826, 434)
        Me.pnlCabecera.TabIndex = 4
        Me.pnlCabecera.Text = "Panel 3"
        '
        'uiPanel4
        '
        Me.uiPanel4.AllowResize = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel4.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel4.InnerContainer = Me.uiPanel4Container
        Me.uiPanel4.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel4.Name = "uiPanel4"
        Me.uiPanel4.Size = New System.Drawing.Size(826, 60)
        Me.uiPanel4.TabIndex = 4
        Me.uiPanel4.Text = "Panel 4"
        '
        'uiPanel4Container
        '
        Me.uiPanel4Container.Controls.Add(Me.Panel2)
        Me.uiPanel4Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel4Container.Name = "uiPanel4Container"
        Me.uiPanel4Container.Size = New System.Drawing.Size(824, 58)
        Me.uiPanel4Container.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.AdvFecha)
        Me.Panel2.Controls.Add(Me.lblFecha)
        Me.Panel2.Controls.Add(Me.ulbDescArticulo)
        Me.Panel2.Controls.Add(Me.txtIdTipoRuta)
        Me.Panel2.Controls.Add(Me.txtIDTipoEstructura)
        Me.Panel2.Controls.Add(Me.txtIDRuta)
        Me.Panel2.Controls.Add(Me.txtIDEstructura)
        Me.Panel2.Controls.Add(Me.txtIDArticulo)
        Me.Panel2.Controls.Add(Me.lblIDTipoRuta)
        Me.Panel2.Controls.Add(Me.lblIDRuta)
        Me.Panel2.Controls.Add(Me.lblIDTipoEstructura)
        Me.Panel2.Controls.Add(Me.lblIDEstructura)
        Me.Panel2.Controls.Add(Me.lblIDArticulo)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(824, 58)
        Me.Panel2.TabIndex = 1
        '
        'AdvFecha
        '
        Me.AdvFecha.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFecha.EntityName = "HistoricoCosteMaterial"
        Me.AdvFecha.Location = New System.Drawing.Point(704, 6)
        Me.AdvFecha.Name = "AdvFecha"
        Me.AdvFecha.PrimaryDataFields = "FechaCalculo"
        Me.AdvFecha.SecondaryDataFields = "FechaCalculo"
        Me.AdvFecha.Size = New System.Drawing.Size(112, 23)
        Me.AdvFecha.TabIndex = 23
        Me.AdvFecha.ViewName = "vSearchFechasCalculoCosteMaterial"
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(608, 11)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(91, 13)
        Me.lblFecha.TabIndex = 22
        Me.lblFecha.Text = "Fecha consulta"
        '
        'ulbDescArticulo
        '
        Me.ulbDescArticulo.Location = New System.Drawing.Point(216, 8)
        Me.ulbDescArticulo.Name = "ulbDescArticulo"
        Me.ulbDescArticulo.Size = New System.Drawing.Size(376, 21)
        Me.ulbDescArticulo.TabIndex = 21
        '
        'txtIdTipoRuta
        '
        Me.txtIdTipoRuta.DisabledBackColor = System.Drawing.Color.White
        Me.txtIdTipoRuta.Enabled = False
        Me.txtIdTipoRuta.Location = New System.Drawing.Point(704, 32)
        Me.txtIdTipoRuta.Name = "txtIdTipoRuta"
        Me.txtIdTipoRuta.Size = New System.Drawing.Size(96, 21)
        Me.txtIdTipoRuta.TabIndex = 20
        '
        'txtIDTipoEstructura
        '
        Me.txtIDTipoEstructura.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDTipoEstructura.Enabled = False
        Me.txtIDTipoEstructura.Location = New System.Drawing.Point(312, 32)
        Me.txtIDTipoEstructura.Name = "txtIDTipoEstructura"
        Me.txtIDTipoEstructura.Size = New System.Drawing.Size(96, 21)
        Me.txtIDTipoEstructura.TabIndex = 19
        '
        'txtIDRuta
        '
        Me.txtIDRuta.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDRuta.Enabled = False
        Me.txtIDRuta.Location = New System.Drawing.Point(488, 32)
        Me.txtIDRuta.Name = "txtIDRuta"
        Me.txtIDRuta.Size = New System.Drawing.Size(96, 21)
        Me.txtIDRuta.TabIndex = 18
        '
        'txtIDEstructura
        '
        Me.txtIDEstructura.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDEstructura.Enabled = False
        Me.txtIDEstructura.Location = New System.Drawing.Point(86, 32)
        Me.txtIDEstructura.Name = "txtIDEstructura"
        Me.txtIDEstructura.Size = New System.Drawing.Size(96, 21)
        Me.txtIDEstructura.TabIndex = 17
        '
        'txtIDArticulo
        '
        Me.txtIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDArticulo.Enabled = False
        Me.txtIDArticulo.Location = New System.Drawing.Point(86, 8)
        Me.txtIDArticulo.Name = "txtIDArticulo"
        Me.txtIDArticulo.Size = New System.Drawing.Size(128, 21)
        Me.txtIDArticulo.TabIndex = 16
        '
        'lblIDTipoRuta
        '
        Me.lblIDTipoRuta.Location = New System.Drawing.Point(608, 36)
        Me.lblIDTipoRuta.Name = "lblIDTipoRuta"
        Me.lblIDTipoRuta.Size = New System.Drawing.Size(61, 13)
        Me.lblIDTipoRuta.TabIndex = 15
        Me.lblIDTipoRuta.Text = "Tipo Ruta"
        '
        'lblIDRuta
        '
        Me.lblIDRuta.Location = New System.Drawing.Point(451, 36)
        Me.lblIDRuta.Name = "lblIDRuta"
        Me.lblIDRuta.Size = New System.Drawing.Size(33, 13)
        Me.lblIDRuta.TabIndex = 14
        Me.lblIDRuta.Text = "Ruta"
        '
        'lblIDTipoEstructura
        '
        Me.lblIDTipoEstructura.Location = New System.Drawing.Point(216, 36)
        Me.lblIDTipoEstructura.Name = "lblIDTipoEstructura"
        Me.lblIDTipoEstructura.Size = New System.Drawing.Size(93, 13)
        Me.lblIDTipoEstructura.TabIndex = 13
        Me.lblIDTipoEstructura.Text = "Tipo Estructura"
        '
        'lblIDEstructura
        '
        Me.lblIDEstructura.Location = New System.Drawing.Point(7, 36)
        Me.lblIDEstructura.Name = "lblIDEstructura"
        Me.lblIDEstructura.Size = New System.Drawing.Size(65, 13)
        Me.lblIDEstructura.TabIndex = 12
        Me.lblIDEstructura.Text = "Estructura"
        '
        'lblIDArticulo
        '
        Me.lblIDArticulo.Location = New System.Drawing.Point(7, 12)
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblIDArticulo.TabIndex = 11
        Me.lblIDArticulo.Text = "Artículo"
        '
        'uiPanel5
        '
        Me.uiPanel5.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel5.InnerContainer = Me.uiPanel5Container
        Me.uiPanel5.Location = New System.Drawing.Point(0, 64)
        Me.uiPanel5.Name = "uiPanel5"
        Me.uiPanel5.Size = New System.Drawing.Size(826, 370)
        Me.uiPanel5.TabIndex = 4
        Me.uiPanel5.Text = "Panel 5"
        '
        'uiPanel5Container
        '
        Me.uiPanel5Container.Controls.Add(Me.Panel3)
        Me.uiPanel5Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel5Container.Name = "uiPanel5Container"
        Me.uiPanel5Container.Size = New System.Drawing.Size(824, 368)
        Me.uiPanel5Container.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.UsrGroupPanel1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(824, 368)
        Me.Panel3.TabIndex = 1
        '
        'UsrGroupPanel1
        '
        Me.UsrGroupPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UsrGroupPanel1.Location = New System.Drawing.Point(0, 0)
        Me.UsrGroupPanel1.Name = "UsrGroupPanel1"
        Me.UsrGroupPanel1.Size = New System.Drawing.Size(824, 368)
        Me.UsrGroupPanel1.TabIndex = 0
        '
        'UsrGroup
        '
        Me.Controls.Add(Me.pnlCabecera)
        Me.Name = "UsrGroup"
        Me.Size = New System.Drawing.Size(832, 440)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlCabecera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCabecera.ResumeLayout(False)
        CType(Me.uiPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel4.ResumeLayout(False)
        Me.uiPanel4Container.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.uiPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel5.ResumeLayout(False)
        Me.uiPanel5Container.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents AdvFecha As Cyrinex.Expertis.Engine.UI.AdvSearch

End Class
