<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIDeclaraciones
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboClasificacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboDestinatario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIDeclaraciones))
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPeriodo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAño = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDModelo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDModelo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cboClasificacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboDestinatario = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblDestinatario = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboClasificacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDestinatario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cboDestinatario)
        Me.FilterPanel.Controls.Add(Me.lblDestinatario)
        Me.FilterPanel.Controls.Add(Me.cboClasificacion)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblIDModelo)
        Me.FilterPanel.Controls.Add(Me.advIDModelo)
        Me.FilterPanel.Controls.Add(Me.txtPeriodo)
        Me.FilterPanel.Controls.Add(Me.txtAño)
        Me.FilterPanel.Controls.Add(Me.lblPeriodo)
        Me.FilterPanel.Controls.Add(Me.lblAño)
        Me.FilterPanel.Controls.Add(Me.cboEstado)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 463)
        Me.FilterPanel.Size = New System.Drawing.Size(994, 131)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(994, 463)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgDeclaracionCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDDeclaracion"
        Me.Grid.PrimaryDataFields = "IDDeclaracion"
        Me.Grid.SecondaryDataFields = "IDDeclaracion"
        Me.Grid.Size = New System.Drawing.Size(994, 463)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "frmBdgCIDeclaraciones"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(391, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(994, 594)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(994, 594)
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(781, 28)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 0
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(863, 23)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(111, 21)
        Me.cbxFechaDesde.TabIndex = 4
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(863, 52)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(111, 21)
        Me.cbxFechaHasta.TabIndex = 5
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(781, 56)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaHasta.TabIndex = 2
        Me.lblFechaHasta.Text = "Fecha Hasta"
        '
        'cboEstado
        '
        cboEstado_DesignTimeLayout.LayoutString = resources.GetString("cboEstado_DesignTimeLayout.LayoutString")
        Me.cboEstado.DesignTimeLayout = cboEstado_DesignTimeLayout
        Me.cboEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstado.EntityName = "BdgDeclaracionEstado"
        Me.cboEstado.Location = New System.Drawing.Point(77, 52)
        Me.cboEstado.Name = "cboEstado"
        Me.cboEstado.PrimaryDataFields = "IDDeclaracionEstado"
        Me.cboEstado.SecondaryDataFields = "IDDeclaracionEstado"
        Me.cboEstado.SelectedIndex = -1
        Me.cboEstado.SelectedItem = Nothing
        Me.cboEstado.Size = New System.Drawing.Size(200, 21)
        Me.cboEstado.TabIndex = 1
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(18, 56)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 23
        Me.lblEstado.Text = "Estado"
        '
        'txtPeriodo
        '
        Me.txtPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.txtPeriodo.Location = New System.Drawing.Point(863, 103)
        Me.txtPeriodo.Name = "txtPeriodo"
        Me.txtPeriodo.Size = New System.Drawing.Size(57, 21)
        Me.txtPeriodo.TabIndex = 7
        '
        'txtAño
        '
        Me.txtAño.DisabledBackColor = System.Drawing.Color.White
        Me.txtAño.Location = New System.Drawing.Point(863, 78)
        Me.txtAño.Name = "txtAño"
        Me.txtAño.Size = New System.Drawing.Size(57, 21)
        Me.txtAño.TabIndex = 6
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Location = New System.Drawing.Point(781, 107)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(50, 13)
        Me.lblPeriodo.TabIndex = 27
        Me.lblPeriodo.Text = "Período"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(781, 82)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 26
        Me.lblAño.Text = "Año"
        '
        'lblIDModelo
        '
        Me.lblIDModelo.Location = New System.Drawing.Point(18, 28)
        Me.lblIDModelo.Name = "lblIDModelo"
        Me.lblIDModelo.Size = New System.Drawing.Size(47, 13)
        Me.lblIDModelo.TabIndex = 29
        Me.lblIDModelo.Text = "Modelo"
        '
        'advIDModelo
        '
        Me.advIDModelo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDModelo.EntityName = "BdgModelo"
        Me.advIDModelo.Location = New System.Drawing.Point(77, 23)
        Me.advIDModelo.Name = "advIDModelo"
        Me.advIDModelo.PrimaryDataFields = "IDModelo"
        Me.advIDModelo.SecondaryDataFields = "IDModelo"
        Me.advIDModelo.Size = New System.Drawing.Size(109, 23)
        Me.advIDModelo.TabIndex = 0
        '
        'cboClasificacion
        '
        cboClasificacion_DesignTimeLayout.LayoutString = resources.GetString("cboClasificacion_DesignTimeLayout.LayoutString")
        Me.cboClasificacion.DesignTimeLayout = cboClasificacion_DesignTimeLayout
        Me.cboClasificacion.DisabledBackColor = System.Drawing.Color.White
        Me.cboClasificacion.DisplayMember = "Text"
        Me.cboClasificacion.Location = New System.Drawing.Point(461, 23)
        Me.cboClasificacion.Name = "cboClasificacion"
        Me.cboClasificacion.SelectedIndex = -1
        Me.cboClasificacion.SelectedItem = Nothing
        Me.cboClasificacion.Size = New System.Drawing.Size(222, 21)
        Me.cboClasificacion.TabIndex = 2
        Me.cboClasificacion.ValueMember = "Value"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(373, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Clasificación"
        '
        'cboDestinatario
        '
        cboDestinatario_DesignTimeLayout.LayoutString = resources.GetString("cboDestinatario_DesignTimeLayout.LayoutString")
        Me.cboDestinatario.DesignTimeLayout = cboDestinatario_DesignTimeLayout
        Me.cboDestinatario.DisabledBackColor = System.Drawing.Color.White
        Me.cboDestinatario.DisplayMember = "DescDestinatarioModelo"
        Me.cboDestinatario.EntityName = "BdgDestinatarioModelo"
        Me.cboDestinatario.Location = New System.Drawing.Point(461, 52)
        Me.cboDestinatario.Name = "cboDestinatario"
        Me.cboDestinatario.PrimaryDataFields = "IDDestinatarioModelo"
        Me.cboDestinatario.SecondaryDataFields = "IDDestinatarioModelo"
        Me.cboDestinatario.SelectedIndex = -1
        Me.cboDestinatario.SelectedItem = Nothing
        Me.cboDestinatario.Size = New System.Drawing.Size(222, 21)
        Me.cboDestinatario.TabIndex = 3
        Me.cboDestinatario.ValueMember = "IDDestinatarioModelo"
        '
        'lblDestinatario
        '
        Me.lblDestinatario.Location = New System.Drawing.Point(373, 56)
        Me.lblDestinatario.Name = "lblDestinatario"
        Me.lblDestinatario.Size = New System.Drawing.Size(76, 13)
        Me.lblDestinatario.TabIndex = 33
        Me.lblDestinatario.Text = "Destinatario"
        '
        'BdgCIDeclaraciones
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1002, 682)
        Me.EntityName = "BdgDeclaracionCabecera"
        Me.KeyField = "IDDeclaracion"
        Me.Name = "BdgCIDeclaraciones"
        Me.Text = "BdgCIDeclaraciones"
        Me.UseCheck = True
        Me.ViewName = "frmBdgCIDeclaraciones"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboClasificacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDestinatario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPeriodo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtAño As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDModelo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDModelo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cboClasificacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboDestinatario As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDestinatario As Cyrinex.Expertis.Engine.UI.Label
End Class
