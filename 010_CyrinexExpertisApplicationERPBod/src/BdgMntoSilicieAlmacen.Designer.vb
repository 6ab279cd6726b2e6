Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports System.ComponentModel.Design
Imports System.Resources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgMntoSilicieAlmacen
#Region " Código generado por el Diseñador de Windows Forms "
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoSilicieAlmacen))
        Me.AdvIDAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblAlmacen = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDCAE = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtIDCAE = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.txtIDCAE)
        Me.FilterPanel.Controls.Add(Me.lblIDCAE)
        Me.FilterPanel.Controls.Add(Me.lblAlmacen)
        Me.FilterPanel.Controls.Add(Me.AdvIDAlmacen)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 448)
        Me.FilterPanel.Size = New System.Drawing.Size(882, 91)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(882, 448)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "Almacen"
        Me.Grid.KeyField = "IDAlmacen"
        Me.Grid.Size = New System.Drawing.Size(882, 448)
        Me.Grid.ViewName = "frmBdgSilicieAlmacen"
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
        Me.MainPanel.Size = New System.Drawing.Size(882, 539)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(882, 539)
        '
        'AdvIDAlmacen
        '
        Me.AdvIDAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAlmacen.EntityName = "Almacen"
        Me.AdvIDAlmacen.Location = New System.Drawing.Point(146, 24)
        Me.AdvIDAlmacen.Name = "AdvIDAlmacen"
        Me.AdvIDAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.AdvIDAlmacen.Size = New System.Drawing.Size(155, 23)
        Me.AdvIDAlmacen.TabIndex = 0
        '
        'lblAlmacen
        '
        Me.lblAlmacen.Location = New System.Drawing.Point(19, 29)
        Me.lblAlmacen.Name = "lblAlmacen"
        Me.lblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblAlmacen.TabIndex = 1
        Me.lblAlmacen.Text = "Almacén"
        '
        'lblIDCAE
        '
        Me.lblIDCAE.Location = New System.Drawing.Point(19, 59)
        Me.lblIDCAE.Name = "lblIDCAE"
        Me.lblIDCAE.Size = New System.Drawing.Size(31, 13)
        Me.lblIDCAE.TabIndex = 2
        Me.lblIDCAE.Text = "SYNOLOR"
        '
        'txtIDCAE
        '
        Me.txtIDCAE.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDCAE.Location = New System.Drawing.Point(146, 55)
        Me.txtIDCAE.Name = "txtIDCAE"
        Me.txtIDCAE.Size = New System.Drawing.Size(155, 21)
        Me.txtIDCAE.TabIndex = 1
        '
        'BdgMntoSilicieAlmacen
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 627)
        Me.EntityName = "Almacen"
        Me.KeyField = "IDAlmacen"
        Me.Name = "BdgMntoSilicieAlmacen"
        Me.Text = "Mantenimiento de Datos de SILICIE de Almacenes"
        Me.ViewName = "frmBdgSilicieAlmacen"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents lblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents txtIDCAE As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblIDCAE As Cyrinex.Expertis.Engine.UI.Label
#End Region
End Class
