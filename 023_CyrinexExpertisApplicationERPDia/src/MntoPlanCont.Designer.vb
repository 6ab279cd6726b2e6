Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class MntoPlanCont
        Inherits Cyrinex.Expertis.Engine.UI.GridMnto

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

        Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

        'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento.
        'Se puede modificar utilizando el Diseñador de Windows Forms. 
        'No lo modifique con el editor de código.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim GridEXLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
            Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column8.ButtonImage")
            Dim JanusLayoutReference2 As Janus.Windows.Common.Layouts.JanusLayoutReference
            Dim JanusLayoutReference3 As Janus.Windows.Common.Layouts.JanusLayoutReference
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPlanCont))
            JanusLayoutReference2 = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column14.ButtonImage")
            JanusLayoutReference3 = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
            Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
            CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.MainPanel.suspendlayout()
            CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'Toolbar
            '
            Me.Toolbar.Size = New System.Drawing.Size(465, 28)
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
            Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDGrupoAmortiz", "GrupoAmortizacion", "IdGrupoAmortiz"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDContador", "Contador", "IDContador"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAgrupacion", "Agrupacion", "IDAgrupacion"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDivisa", "Moneda", "IDMoneda")})
            Me.Grid.ColumnAutoResize = False
            Me.Grid.DataSource = Nothing
            JanusLayoutReference1.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
            JanusLayoutReference2.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_1.Instance"), Object)
            JanusLayoutReference3.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_2.Instance"), Object)
            GridEXLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1, JanusLayoutReference2, JanusLayoutReference3})
            GridEXLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
            Me.Grid.DesignTimeLayout = GridEXLayout
            Me.Grid.EntityName = "PlanContable"
            Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
            Me.Grid.ImageList = Me.ImageList1
            Me.Grid.SecondaryDataFields = ""
            Me.Grid.Size = New System.Drawing.Size(448, 421)
            Me.Grid.ViewName = "vCtlMntoPlanCont"
            '
            'ImageList1
            '
            Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
            Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
            Me.ImageList1.Images.SetKeyName(0, "folder.ico")
            Me.ImageList1.Images.SetKeyName(1, "folder_view.ico")
            Me.ImageList1.Images.SetKeyName(2, "folder_delete.ico")
            '
            'MntoPlanCont
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
            Me.ClientSize = New System.Drawing.Size(696, 509)
            Me.EntityName = "PlanContable"
            Me.Name = "MntoPlanCont"
            Me.NavigationFields = "IDCContable"
            Me.ViewName = "vCtlMntoPlanCont"
            CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
            Me.MainPanel.ResumeLayout(False)
            CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
