Partial Class ctrlBdgPasatiempo
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim JanusColorScheme1 As Janus.Windows.UI.Dock.JanusColorScheme = New Janus.Windows.UI.Dock.JanusColorScheme()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlBdgPasatiempo))
        Dim UiTab1 As Janus.Windows.UI.Tab.UITab = New Janus.Windows.UI.Tab.UITab()
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.AdditionalPanel = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.BdgCtrlOperacion1 = New Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdditionalPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdditionalPanel.Office2007ColorScheme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AdditionalPanel.SuspendLayout()
        CType(Me.BdgCtrlOperacion1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.DefaultPanelSettings.CaptionVisualStyle = Janus.Windows.UI.Dock.PanelCaptionVisualStyle.Office2003
        Me.UiPanelManager1.DefaultPanelSettings.ShowCaptions = False
        Me.UiPanelManager1.DefaultPanelSettings.ShowGripper = False
        Me.UiPanelManager1.DocumentTabTextFormat = Janus.Windows.UI.TextFormatFlags.VerticalText
        JanusColorScheme1.BorderColor = System.Drawing.Color.Empty
        JanusColorScheme1.Name = "Office2003"
        Me.UiPanelManager1.FloatingWindowColorScheme = JanusColorScheme1
        '
        'AdditionalPanel
        '
        Me.AdditionalPanel.Id = New System.Guid("8ea0b714-ffef-4f27-87e3-3b2f419828fa")
        Me.AdditionalPanel.Location = New System.Drawing.Point(0, 0)
        Me.AdditionalPanel.Name = "AdditionalPanel"
        Me.AdditionalPanel.ShowSingleTab = False
        Me.AdditionalPanel.Size = New System.Drawing.Size(300, 1000)
        Me.AdditionalPanel.TabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.AdditionalPanel.TabLayoutMode = Janus.Windows.UI.Dock.TabLayoutMode.Scrollable
        UiTab1.Appearance = Janus.Windows.UI.Tab.TabAppearance.FlatBorderless
        UiTab1.Location = New System.Drawing.Point(0, 18)
        UiTab1.Name = "UiTab1"
        UiTab1.Size = New System.Drawing.Size(300, 982)
        UiTab1.TabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        UiTab1.TextAlignment = Janus.Windows.UI.Tab.FormatTextAlignment.Far
        '
        'BdgCtrlOperacion1
        '
        Me.BdgCtrlOperacion1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BdgCtrlOperacion1.EstadoCtrl = Nothing
        Me.BdgCtrlOperacion1.FechaOperacion = New Date(CType(0, Long))
        Me.BdgCtrlOperacion1.FormularioPadre = Me
        Me.BdgCtrlOperacion1.Location = New System.Drawing.Point(0, 0)
        Me.BdgCtrlOperacion1.Name = "BdgCtrlOperacion1"
        Me.BdgCtrlOperacion1.Size = New System.Drawing.Size(792, 541)
        Me.BdgCtrlOperacion1.TabIndex = 0
        Me.BdgCtrlOperacion1.TotalPendienteReal = 0
        Me.BdgCtrlOperacion1.VistaAvanzada = False
        '
        'ctrlBdgPasatiempo
        '
        Me.Controls.Add(Me.BdgCtrlOperacion1)
        Me.DoubleBuffered = True
        Me.Name = "ctrlBdgPasatiempo"
        Me.Size = New System.Drawing.Size(792, 541)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdditionalPanel.Office2007ColorScheme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdditionalPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AdditionalPanel.ResumeLayout(False)
        CType(Me.BdgCtrlOperacion1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Protected WithEvents AdditionalPanel As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents BdgCtrlOperacion1 As Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion


End Class
