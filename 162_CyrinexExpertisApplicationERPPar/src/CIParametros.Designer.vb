<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIParametros
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Dim GridParametros_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIParametros))
        Me.GridParametros = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabGrupos = New Cyrinex.Expertis.Engine.UI.Tab
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.GridParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabGrupos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ClearFilter
        '
        Me.ClearFilter.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Export
        '
        Me.Export.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(136, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.GridParametros)
        Me.MainPanel.Controls.Add(Me.TabGrupos)
        Me.MainPanel.Size = New System.Drawing.Size(784, 318)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(784, 318)
        '
        'GridParametros
        '
        Me.GridParametros.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridParametros.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridParametros_DesignTimeLayout.LayoutString = resources.GetString("GridParametros_DesignTimeLayout.LayoutString")
        Me.GridParametros.DesignTimeLayout = GridParametros_DesignTimeLayout
        Me.GridParametros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridParametros.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabForward
        Me.GridParametros.EntityName = "Parametro"
        Me.GridParametros.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridParametros.Location = New System.Drawing.Point(0, 24)
        Me.GridParametros.Name = "GridParametros"
        Me.GridParametros.PrimaryDataFields = Nothing
        Me.GridParametros.SecondaryDataFields = Nothing
        Me.GridParametros.Size = New System.Drawing.Size(784, 294)
        Me.GridParametros.TabIndex = 4
        Me.GridParametros.UpdateMode = Janus.Windows.GridEX.UpdateMode.Default
        Me.GridParametros.ViewName = "vfrmMntoParametro"
        '
        'TabGrupos
        '
        Me.TabGrupos.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabGrupos.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabGrupos.Location = New System.Drawing.Point(0, 0)
        Me.TabGrupos.Name = "TabGrupos"
        Me.TabGrupos.Size = New System.Drawing.Size(784, 24)
        Me.TabGrupos.TabIndex = 3
        Me.TabGrupos.UseThemes = True
        '
        'CIParametros
        '
        Me.AllowDynamicFilter = False
        Me.AllowUpdate = True
        Me.ClientSize = New System.Drawing.Size(792, 406)
        Me.Name = "CIParametros"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.GridParametros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabGrupos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridParametros As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabGrupos As Cyrinex.Expertis.Engine.UI.Tab

End Class
