Partial Class CIDesAmortizacion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents AdvIDActivo As Engine.UI.AdvSearch
    Friend WithEvents LblIDActivo As Engine.UI.Label
    Friend WithEvents AdvInmovilizado As Engine.UI.AdvSearch
    Friend WithEvents LblInmovilizado As Engine.UI.Label
    Friend WithEvents AdvIDGAmortiz As Engine.UI.AdvSearch
    Friend WithEvents LblIDGAmortiz As Engine.UI.Label
    Friend WithEvents TxtValorUltHasta As Engine.UI.TextBox
    Friend WithEvents LblValorUltHasta As Engine.UI.Label
    Friend WithEvents TxtValorUltDesde As Engine.UI.TextBox
    Friend WithEvents LblValorUltDesde As Engine.UI.Label
    Friend WithEvents ClbFechaUltHasta As Engine.UI.CalendarBox
    Friend WithEvents LblFechaUltHasta As Engine.UI.Label
    Friend WithEvents LblFechaUltDesde As Engine.UI.Label
    Friend WithEvents lblfwiDescElemento As Engine.UI.Label
    Friend WithEvents AdvIDElemento As Engine.UI.AdvSearch
    Friend WithEvents LblIDElemento As Engine.UI.Label
    Friend WithEvents TxtDescElemento As Engine.UI.TextBox
    Friend WithEvents ClbFechaUltDesde As Engine.UI.CalendarBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIDesAmortizacion))
        Me.AdvIDActivo = New Engine.UI.AdvSearch
        Me.LblIDActivo = New Engine.UI.Label
        Me.AdvInmovilizado = New Engine.UI.AdvSearch
        Me.LblInmovilizado = New Engine.UI.Label
        Me.AdvIDGAmortiz = New Engine.UI.AdvSearch
        Me.LblIDGAmortiz = New Engine.UI.Label
        Me.TxtValorUltHasta = New Engine.UI.TextBox
        Me.LblValorUltHasta = New Engine.UI.Label
        Me.TxtValorUltDesde = New Engine.UI.TextBox
        Me.LblValorUltDesde = New Engine.UI.Label
        Me.ClbFechaUltHasta = New Engine.UI.CalendarBox
        Me.LblFechaUltHasta = New Engine.UI.Label
        Me.LblFechaUltDesde = New Engine.UI.Label
        Me.lblfwiDescElemento = New Engine.UI.Label
        Me.AdvIDElemento = New Engine.UI.AdvSearch
        Me.LblIDElemento = New Engine.UI.Label
        Me.TxtDescElemento = New Engine.UI.TextBox
        Me.ClbFechaUltDesde = New Engine.UI.CalendarBox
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
        Me.FilterPanel.Controls.Add(Me.ClbFechaUltDesde)
        Me.FilterPanel.Controls.Add(Me.TxtDescElemento)
        Me.FilterPanel.Controls.Add(Me.LblIDActivo)
        Me.FilterPanel.Controls.Add(Me.LblInmovilizado)
        Me.FilterPanel.Controls.Add(Me.LblIDGAmortiz)
        Me.FilterPanel.Controls.Add(Me.LblValorUltDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaUltDesde)
        Me.FilterPanel.Controls.Add(Me.LblIDElemento)
        Me.FilterPanel.Controls.Add(Me.AdvIDActivo)
        Me.FilterPanel.Controls.Add(Me.AdvInmovilizado)
        Me.FilterPanel.Controls.Add(Me.AdvIDGAmortiz)
        Me.FilterPanel.Controls.Add(Me.TxtValorUltHasta)
        Me.FilterPanel.Controls.Add(Me.TxtValorUltDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaUltHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiDescElemento)
        Me.FilterPanel.Controls.Add(Me.AdvIDElemento)
        Me.FilterPanel.Controls.Add(Me.LblValorUltHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaUltHasta)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 277)
        Me.FilterPanel.Size = New System.Drawing.Size(720, 128)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(720, 277)
        '
        'Grid
        '
        GridEX_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.Grid.EntityName = "ElementoAmortizable"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDElemento"
        Me.Grid.Size = New System.Drawing.Size(720, 277)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "FrmCIDeshacerAmortizacion"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(720, 405)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(720, 405)
        '
        'AdvIDActivo
        '
        Me.AdvIDActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDActivo.EntityName = "Activo"
        Me.AdvIDActivo.Location = New System.Drawing.Point(136, 96)
        Me.AdvIDActivo.Name = "AdvIDActivo"
        Me.AdvIDActivo.SecondaryDataFields = "IDActivo"
        Me.AdvIDActivo.Size = New System.Drawing.Size(143, 23)
        Me.AdvIDActivo.TabIndex = 4
        '
        'LblIDActivo
        '
        Me.LblIDActivo.Location = New System.Drawing.Point(8, 96)
        Me.LblIDActivo.Name = "LblIDActivo"
        Me.LblIDActivo.Size = New System.Drawing.Size(42, 13)
        Me.LblIDActivo.TabIndex = 1
        Me.LblIDActivo.Tag = "IdRec=6732;"
        Me.LblIDActivo.Text = "Activo"
        Me.LblIDActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvInmovilizado
        '
        Me.AdvInmovilizado.DisabledBackColor = System.Drawing.Color.White
        Me.AdvInmovilizado.EntityName = "Inmovilizado"
        Me.AdvInmovilizado.Location = New System.Drawing.Point(136, 72)
        Me.AdvInmovilizado.Name = "AdvInmovilizado"
        Me.AdvInmovilizado.SecondaryDataFields = "IDInmovilizado"
        Me.AdvInmovilizado.Size = New System.Drawing.Size(143, 23)
        Me.AdvInmovilizado.TabIndex = 3
        '
        'LblInmovilizado
        '
        Me.LblInmovilizado.Location = New System.Drawing.Point(8, 72)
        Me.LblInmovilizado.Name = "LblInmovilizado"
        Me.LblInmovilizado.Size = New System.Drawing.Size(80, 13)
        Me.LblInmovilizado.TabIndex = 1
        Me.LblInmovilizado.Tag = "IdRec=5056;"
        Me.LblInmovilizado.Text = "Inmovilizado"
        Me.LblInmovilizado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIDGAmortiz
        '
        Me.AdvIDGAmortiz.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDGAmortiz.EntityName = "GrupoAmortizacion"
        Me.AdvIDGAmortiz.Location = New System.Drawing.Point(136, 48)
        Me.AdvIDGAmortiz.Name = "AdvIDGAmortiz"
        Me.AdvIDGAmortiz.SecondaryDataFields = "IDGrupoAmortiz"
        Me.AdvIDGAmortiz.Size = New System.Drawing.Size(143, 23)
        Me.AdvIDGAmortiz.TabIndex = 2
        '
        'LblIDGAmortiz
        '
        Me.LblIDGAmortiz.Location = New System.Drawing.Point(8, 48)
        Me.LblIDGAmortiz.Name = "LblIDGAmortiz"
        Me.LblIDGAmortiz.Size = New System.Drawing.Size(120, 13)
        Me.LblIDGAmortiz.TabIndex = 1
        Me.LblIDGAmortiz.Text = "Grupo Amortización"
        Me.LblIDGAmortiz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtValorUltHasta
        '
        Me.TxtValorUltHasta.DisabledBackColor = System.Drawing.Color.White
        Me.TxtValorUltHasta.Location = New System.Drawing.Point(498, 47)
        Me.TxtValorUltHasta.Name = "TxtValorUltHasta"
        Me.TxtValorUltHasta.Size = New System.Drawing.Size(107, 21)
        Me.TxtValorUltHasta.TabIndex = 6
        '
        'LblValorUltHasta
        '
        Me.LblValorUltHasta.Location = New System.Drawing.Point(482, 47)
        Me.LblValorUltHasta.Name = "LblValorUltHasta"
        Me.LblValorUltHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblValorUltHasta.TabIndex = 1
        Me.LblValorUltHasta.Text = "-"
        Me.LblValorUltHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtValorUltDesde
        '
        Me.TxtValorUltDesde.DisabledBackColor = System.Drawing.Color.White
        Me.TxtValorUltDesde.Location = New System.Drawing.Point(370, 47)
        Me.TxtValorUltDesde.Name = "TxtValorUltDesde"
        Me.TxtValorUltDesde.Size = New System.Drawing.Size(104, 21)
        Me.TxtValorUltDesde.TabIndex = 5
        '
        'LblValorUltDesde
        '
        Me.LblValorUltDesde.Location = New System.Drawing.Point(282, 47)
        Me.LblValorUltDesde.Name = "LblValorUltDesde"
        Me.LblValorUltDesde.Size = New System.Drawing.Size(77, 13)
        Me.LblValorUltDesde.TabIndex = 1
        Me.LblValorUltDesde.Text = "Valor Último"
        Me.LblValorUltDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaUltHasta
        '
        Me.ClbFechaUltHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaUltHasta.Location = New System.Drawing.Point(498, 71)
        Me.ClbFechaUltHasta.Name = "ClbFechaUltHasta"
        Me.ClbFechaUltHasta.Size = New System.Drawing.Size(107, 21)
        Me.ClbFechaUltHasta.TabIndex = 8
        '
        'LblFechaUltHasta
        '
        Me.LblFechaUltHasta.Location = New System.Drawing.Point(482, 71)
        Me.LblFechaUltHasta.Name = "LblFechaUltHasta"
        Me.LblFechaUltHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblFechaUltHasta.TabIndex = 1
        Me.LblFechaUltHasta.Text = "-"
        Me.LblFechaUltHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaUltDesde
        '
        Me.LblFechaUltDesde.Location = New System.Drawing.Point(282, 71)
        Me.LblFechaUltDesde.Name = "LblFechaUltDesde"
        Me.LblFechaUltDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaUltDesde.TabIndex = 1
        Me.LblFechaUltDesde.Text = "Fecha Última"
        Me.LblFechaUltDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblfwiDescElemento
        '
        Me.lblfwiDescElemento.Location = New System.Drawing.Point(155, 17)
        Me.lblfwiDescElemento.Name = "lblfwiDescElemento"
        Me.lblfwiDescElemento.Size = New System.Drawing.Size(0, 13)
        Me.lblfwiDescElemento.TabIndex = 1
        Me.lblfwiDescElemento.Tag = "IdRec=8863;"
        '
        'AdvIDElemento
        '
        Me.AdvIDElemento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDElemento.EntityName = "ElementoAmortizable"
        Me.AdvIDElemento.Location = New System.Drawing.Point(136, 24)
        Me.AdvIDElemento.Name = "AdvIDElemento"
        Me.AdvIDElemento.SecondaryDataFields = "IDElemento"
        Me.AdvIDElemento.Size = New System.Drawing.Size(143, 23)
        Me.AdvIDElemento.TabIndex = 0
        '
        'LblIDElemento
        '
        Me.LblIDElemento.Location = New System.Drawing.Point(8, 24)
        Me.LblIDElemento.Name = "LblIDElemento"
        Me.LblIDElemento.Size = New System.Drawing.Size(60, 13)
        Me.LblIDElemento.TabIndex = 1
        Me.LblIDElemento.Tag = "IdRec=4470;"
        Me.LblIDElemento.Text = "Elemento"
        Me.LblIDElemento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDescElemento
        '
        Me.TxtDescElemento.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescElemento.Location = New System.Drawing.Point(285, 25)
        Me.TxtDescElemento.Name = "TxtDescElemento"
        Me.TxtDescElemento.Size = New System.Drawing.Size(320, 21)
        Me.TxtDescElemento.TabIndex = 1
        '
        'ClbFechaUltDesde
        '
        Me.ClbFechaUltDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaUltDesde.Location = New System.Drawing.Point(370, 71)
        Me.ClbFechaUltDesde.Name = "ClbFechaUltDesde"
        Me.ClbFechaUltDesde.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaUltDesde.TabIndex = 7
        '
        'CIDesAmortizacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(728, 493)
        Me.EntityName = "ElementoAmortizable"
        Me.KeyField = "IDElemento"
        Me.Name = "CIDesAmortizacion"
        Me.UseCheck = True
        Me.ViewName = "FrmCIDeshacerAmortizacion"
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

End Class
