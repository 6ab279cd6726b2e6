<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgOperacionPlan
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgOperacionPlan))
        Me.BdgCtrlOperacion1 = New Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion
        Me.RepartirMerma = New Janus.Windows.UI.CommandBars.UICommand("RepartirMerma")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.RepartirMerma1 = New Janus.Windows.UI.CommandBars.UICommand("RepartirMerma")
        Me.VerOcultarImpGlobales = New Janus.Windows.UI.CommandBars.UICommand("VerOcultarImpGlobales")
        Me.VerOcultarImpGlobales1 = New Janus.Windows.UI.CommandBars.UICommand("VerOcultarImpGlobales")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator4, Me.Separator5, Me.RepartirMerma1, Me.VerOcultarImpGlobales1})
        Me.ToolBar.Size = New System.Drawing.Size(779, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.RepartirMerma, Me.VerOcultarImpGlobales})
        Me.UiCommandManager1.ShowShortcutInToolTips = True
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.BdgCtrlOperacion1)
        Me.MainPanel.Size = New System.Drawing.Size(1037, 614)
        '
        'BdgCtrlOperacion1
        '
        Me.BdgCtrlOperacion1.ClaseOperacion = Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.Previsto
        Me.BdgCtrlOperacion1.CurrentData = Nothing
        Me.BdgCtrlOperacion1.CurrentRow = Nothing
        Me.BdgCtrlOperacion1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BdgCtrlOperacion1.FechaOperacion = New Date(CType(0, Long))
        Me.BdgCtrlOperacion1.FormularioPadre = Me
        Me.BdgCtrlOperacion1.IDTipoOperacion = Nothing
        Me.BdgCtrlOperacion1.Location = New System.Drawing.Point(0, 0)
        Me.BdgCtrlOperacion1.Name = "BdgCtrlOperacion1"
        Me.BdgCtrlOperacion1.Size = New System.Drawing.Size(1037, 614)
        Me.BdgCtrlOperacion1.TabIndex = 0
        Me.BdgCtrlOperacion1.TotalPendienteReal = 0
        '
        'RepartirMerma
        '
        Me.RepartirMerma.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
        Me.RepartirMerma.Icon = CType(resources.GetObject("RepartirMerma.Icon"), System.Drawing.Icon)
        Me.RepartirMerma.Key = "RepartirMerma"
        Me.RepartirMerma.Name = "RepartirMerma"
        Me.RepartirMerma.TextAlignment = Janus.Windows.UI.CommandBars.ContentAlignment.MiddleCenter
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'RepartirMerma1
        '
        Me.RepartirMerma1.Key = "RepartirMerma"
        Me.RepartirMerma1.Name = "RepartirMerma1"
        Me.RepartirMerma1.ToolTipText = "Repartir Merma"
        '
        'VerOcultarImpGlobales
        '
        Me.VerOcultarImpGlobales.Icon = CType(resources.GetObject("VerOcultarImpGlobales.Icon"), System.Drawing.Icon)
        Me.VerOcultarImpGlobales.Key = "VerOcultarImpGlobales"
        Me.VerOcultarImpGlobales.Name = "VerOcultarImpGlobales"
        Me.VerOcultarImpGlobales.Shortcut = System.Windows.Forms.Shortcut.CtrlG
        Me.VerOcultarImpGlobales.ToolTipText = "Ver/Ocultar Imputaciones Globales  (CTRL + G)"
        '
        'VerOcultarImpGlobales1
        '
        Me.VerOcultarImpGlobales1.Key = "VerOcultarImpGlobales"
        Me.VerOcultarImpGlobales1.Name = "VerOcultarImpGlobales1"
        '
        'BdgOperacionPlan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1045, 687)
        Me.EntityName = "BdgOperacionPlan"
        Me.FindTextField = "NOperacionPlan"
        Me.LastUsedDescFields = "NOperacionPlan"
        Me.Name = "BdgOperacionPlan"
        Me.NavigationFields = "NOperacionPlan"
        Me.Text = "Operaciones de Bodega Planificadas"
        Me.ViewName = "frmMntoBdgOperacionPlan"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BdgCtrlOperacion1 As Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion
    Friend WithEvents RepartirMerma As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents RepartirMerma1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents VerOcultarImpGlobales As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents VerOcultarImpGlobales1 As Janus.Windows.UI.CommandBars.UICommand

End Class
