<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoCalendarios
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCalendarios))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ADDCalendario = New Janus.Windows.UI.CommandBars.UICommand("ADDCalendario")
        Me.ADDCalendario1 = New Janus.Windows.UI.CommandBars.UICommand("ADDCalendario")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ADDCalendario})
        '
        'Toolbar
        '
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ADDCalendario1})
        Me.Toolbar.Size = New System.Drawing.Size(488, 28)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Size = New System.Drawing.Size(792, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(544, 253)
        '
        'Grid
        '
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.ColumnAutoResize = False
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "CalendarioReferencia"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.Size = New System.Drawing.Size(544, 253)
        Me.Grid.ViewName = "tbMaestroCalendarioReferencia"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "date-time.ico")
        Me.ImageList1.Images.SetKeyName(1, "calendar.ico")
        '
        'ADDCalendario
        '
        Me.ADDCalendario.Icon = CType(resources.GetObject("ADDCalendario.Icon"), System.Drawing.Icon)
        Me.ADDCalendario.Key = "ADDCalendario"
        Me.ADDCalendario.Name = "ADDCalendario"
        Me.ADDCalendario.ToolTipText = "Nuevo calendario"
        '
        'ADDCalendario1
        '
        Me.ADDCalendario1.Key = "ADDCalendario"
        Me.ADDCalendario1.Name = "ADDCalendario1"
        '
        'MntoCalendarios
        '
        Me.ClientSize = New System.Drawing.Size(792, 341)
        Me.EntityName = "CalendarioReferencia"
        Me.Name = "MntoCalendarios"
        Me.ShowInTaskbar = True
        Me.ViewName = "tbMaestroCalendarioReferencia"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ADDCalendario As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ADDCalendario1 As Janus.Windows.UI.CommandBars.UICommand
End Class
