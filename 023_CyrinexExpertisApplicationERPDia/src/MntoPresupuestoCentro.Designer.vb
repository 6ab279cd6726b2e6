Option Compare Text
#Region " Imports "

Imports Cyrinex.Expertis.Engine.UI

#End Region
Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class MntoPresupuestoCentro
    Inherits MntoPresupuestoBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim SourceGridLayoutDataImageListStream As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPresupuestoCentro))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FraFiltro.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FwiEjercicio
        '
        Me.FwiEjercicio.Anchor = System.Windows.Forms.AnchorStyles.None
        '
        'lblFwiEjercicio
        '
        Me.lblFwiEjercicio.Anchor = System.Windows.Forms.AnchorStyles.None
        '
        'lblcFwiEjercicio
        '
        Me.lblcFwiEjercicio.Anchor = System.Windows.Forms.AnchorStyles.None
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(143, 28)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Size = New System.Drawing.Size(696, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(448, 421)
        '
        'Grid
        '
        SourceGridLayoutDataImageListStream.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {SourceGridLayoutDataImageListStream})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "CentroCosteAnalitica"
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.SecondaryDataFields = "IDCentroCoste"
        Me.Grid.Size = New System.Drawing.Size(448, 371)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "pda2_preferences.ico")
        '
        'MntoPresupuestoCentro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "CentroCosteAnalitica"
        Me.Name = "MntoPresupuestoCentro"
        Me.NavigationFields = "IDCentroCoste"
        Me.ViewName = "tbMaestroCentroCosteAnalitica"
        Me.FraFiltro.ResumeLayout(False)
        Me.FraFiltro.PerformLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
