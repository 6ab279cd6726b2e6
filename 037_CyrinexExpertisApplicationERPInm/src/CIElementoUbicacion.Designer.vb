<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIElementoUbicacion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CmbEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCantidadMenor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCantidadMayor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIDOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaMenor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaMenor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaMayor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaMayor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDElemento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIDElemento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbCantidadMayor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbCantidadMenor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblBaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbBaja As Cyrinex.Expertis.Engine.UI.ComboBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIElementoUbicacion))
        Dim CmbBaja_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.CmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbBaja = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblBaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCantidadMenor = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCantidadMayor = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIDOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaMenor = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaMenor = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaMayor = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaMayor = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDElemento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIDElemento = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbCantidadMayor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbCantidadMenor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbBaja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.NtbCantidadMenor)
        Me.FilterPanel.Controls.Add(Me.NtbCantidadMayor)
        Me.FilterPanel.Controls.Add(Me.LblEstado)
        Me.FilterPanel.Controls.Add(Me.CmbEstado)
        Me.FilterPanel.Controls.Add(Me.LblBaja)
        Me.FilterPanel.Controls.Add(Me.CmbBaja)
        Me.FilterPanel.Controls.Add(Me.LblCantidadMenor)
        Me.FilterPanel.Controls.Add(Me.LblCantidadMayor)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvCentroGestion)
        Me.FilterPanel.Controls.Add(Me.LblIDOperario)
        Me.FilterPanel.Controls.Add(Me.AdvIDOperario)
        Me.FilterPanel.Controls.Add(Me.LblFechaMenor)
        Me.FilterPanel.Controls.Add(Me.ClbFechaMenor)
        Me.FilterPanel.Controls.Add(Me.LblFechaMayor)
        Me.FilterPanel.Controls.Add(Me.ClbFechaMayor)
        Me.FilterPanel.Controls.Add(Me.LblIDElemento)
        Me.FilterPanel.Controls.Add(Me.AdvIDElemento)
        Me.FilterPanel.Controls.Add(Me.LblCentroGestion)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 231)
        Me.FilterPanel.Size = New System.Drawing.Size(744, 118)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(744, 231)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "ElementoAmortizable"
        Me.Grid.KeyField = "IDElemento"
        Me.Grid.Size = New System.Drawing.Size(744, 231)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VCtlCIElementoUbicacion"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(744, 349)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(744, 349)
        '
        'CmbEstado
        '
        CmbEstado_DesignTimeLayout.LayoutString = resources.GetString("CmbEstado_DesignTimeLayout.LayoutString")
        Me.CmbEstado.DesignTimeLayout = CmbEstado_DesignTimeLayout
        Me.CmbEstado.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstado.DisplayMember = "DescEstado"
        Me.CmbEstado.EntityName = "EstadoAmortizacion"
        Me.CmbEstado.Location = New System.Drawing.Point(406, 65)
        Me.CmbEstado.Name = "CmbEstado"
        Me.CmbEstado.PrimaryDataFields = "IDEstado"
        Me.CmbEstado.SecondaryDataFields = "IDEstado"
        Me.CmbEstado.SelectedIndex = -1
        Me.CmbEstado.SelectedItem = Nothing
        Me.CmbEstado.Size = New System.Drawing.Size(121, 21)
        Me.CmbEstado.TabIndex = 8
        Me.CmbEstado.ValueMember = "IDEstado"
        Me.CmbEstado.ViewName = "tbMaestroEstadoAmortizacion"
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(316, 69)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(45, 13)
        Me.LblEstado.TabIndex = 1
        Me.LblEstado.Tag = "IdRec=4405;"
        Me.LblEstado.Text = "Estado"
        '
        'CmbBaja
        '
        Me.CmbBaja.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbBaja_DesignTimeLayout.LayoutString = resources.GetString("CmbBaja_DesignTimeLayout.LayoutString")
        Me.CmbBaja.DesignTimeLayout = CmbBaja_DesignTimeLayout
        Me.CmbBaja.DisabledBackColor = System.Drawing.Color.White
        Me.CmbBaja.DisplayMember = "Text"
        Me.CmbBaja.Location = New System.Drawing.Point(406, 89)
        Me.CmbBaja.Name = "CmbBaja"
        Me.CmbBaja.SelectedIndex = -1
        Me.CmbBaja.SelectedItem = Nothing
        Me.CmbBaja.Size = New System.Drawing.Size(121, 21)
        Me.CmbBaja.TabIndex = 9
        Me.CmbBaja.ValueMember = "Value"
        '
        'LblBaja
        '
        Me.LblBaja.Location = New System.Drawing.Point(316, 93)
        Me.LblBaja.Name = "LblBaja"
        Me.LblBaja.Size = New System.Drawing.Size(33, 13)
        Me.LblBaja.TabIndex = 1
        Me.LblBaja.Text = "Baja"
        '
        'LblCantidadMenor
        '
        Me.LblCantidadMenor.Location = New System.Drawing.Point(533, 45)
        Me.LblCantidadMenor.Name = "LblCantidadMenor"
        Me.LblCantidadMenor.Size = New System.Drawing.Size(80, 13)
        Me.LblCantidadMenor.TabIndex = 1
        Me.LblCantidadMenor.Tag = "IdRec=9072;"
        Me.LblCantidadMenor.Text = "Cantidad <="
        '
        'LblCantidadMayor
        '
        Me.LblCantidadMayor.Location = New System.Drawing.Point(316, 45)
        Me.LblCantidadMayor.Name = "LblCantidadMayor"
        Me.LblCantidadMayor.Size = New System.Drawing.Size(80, 13)
        Me.LblCantidadMayor.TabIndex = 1
        Me.LblCantidadMayor.Tag = "IdRec=9073;"
        Me.LblCantidadMayor.Text = "Cantidad >="
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(119, 40)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(146, 23)
        Me.AdvArticulo.TabIndex = 1
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(10, 45)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 1
        Me.LblArticulo.Tag = "IdRec=5505;"
        Me.LblArticulo.Text = "Articulo"
        '
        'AdvCentroGestion
        '
        Me.AdvCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroGestion.EntityName = "CentroGestion"
        Me.AdvCentroGestion.Location = New System.Drawing.Point(119, 64)
        Me.AdvCentroGestion.Name = "AdvCentroGestion"
        Me.AdvCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.AdvCentroGestion.Size = New System.Drawing.Size(146, 23)
        Me.AdvCentroGestion.TabIndex = 2
        '
        'LblCentroGestion
        '
        Me.LblCentroGestion.Location = New System.Drawing.Point(10, 69)
        Me.LblCentroGestion.Name = "LblCentroGestion"
        Me.LblCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.LblCentroGestion.TabIndex = 1
        Me.LblCentroGestion.Tag = "IdRec=7815;"
        Me.LblCentroGestion.Text = "Centro Gestion"
        '
        'AdvIDOperario
        '
        Me.AdvIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOperario.EntityName = "Operario"
        Me.AdvIDOperario.Location = New System.Drawing.Point(119, 88)
        Me.AdvIDOperario.Name = "AdvIDOperario"
        Me.AdvIDOperario.SecondaryDataFields = "IDOperario"
        Me.AdvIDOperario.Size = New System.Drawing.Size(146, 23)
        Me.AdvIDOperario.TabIndex = 3
        '
        'LblIDOperario
        '
        Me.LblIDOperario.Location = New System.Drawing.Point(10, 93)
        Me.LblIDOperario.Name = "LblIDOperario"
        Me.LblIDOperario.Size = New System.Drawing.Size(79, 13)
        Me.LblIDOperario.TabIndex = 1
        Me.LblIDOperario.Tag = "IdRec=5717;"
        Me.LblIDOperario.Text = "Responsable"
        '
        'ClbFechaMenor
        '
        Me.ClbFechaMenor.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaMenor.Location = New System.Drawing.Point(615, 18)
        Me.ClbFechaMenor.Name = "ClbFechaMenor"
        Me.ClbFechaMenor.Size = New System.Drawing.Size(121, 21)
        Me.ClbFechaMenor.TabIndex = 5
        '
        'LblFechaMenor
        '
        Me.LblFechaMenor.Location = New System.Drawing.Point(533, 21)
        Me.LblFechaMenor.Name = "LblFechaMenor"
        Me.LblFechaMenor.Size = New System.Drawing.Size(62, 13)
        Me.LblFechaMenor.TabIndex = 1
        Me.LblFechaMenor.Text = "Fecha <="
        '
        'ClbFechaMayor
        '
        Me.ClbFechaMayor.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaMayor.Location = New System.Drawing.Point(406, 18)
        Me.ClbFechaMayor.Name = "ClbFechaMayor"
        Me.ClbFechaMayor.Size = New System.Drawing.Size(121, 21)
        Me.ClbFechaMayor.TabIndex = 4
        '
        'LblFechaMayor
        '
        Me.LblFechaMayor.Location = New System.Drawing.Point(316, 21)
        Me.LblFechaMayor.Name = "LblFechaMayor"
        Me.LblFechaMayor.Size = New System.Drawing.Size(62, 13)
        Me.LblFechaMayor.TabIndex = 1
        Me.LblFechaMayor.Text = "Fecha >="
        '
        'AdvIDElemento
        '
        Me.AdvIDElemento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDElemento.EntityName = "ElementoAmortizable"
        Me.AdvIDElemento.Location = New System.Drawing.Point(119, 16)
        Me.AdvIDElemento.Name = "AdvIDElemento"
        Me.AdvIDElemento.SecondaryDataFields = "IDElemento"
        Me.AdvIDElemento.Size = New System.Drawing.Size(146, 23)
        Me.AdvIDElemento.TabIndex = 0
        '
        'LblIDElemento
        '
        Me.LblIDElemento.Location = New System.Drawing.Point(10, 21)
        Me.LblIDElemento.Name = "LblIDElemento"
        Me.LblIDElemento.Size = New System.Drawing.Size(60, 13)
        Me.LblIDElemento.TabIndex = 1
        Me.LblIDElemento.Tag = "IdRec=4470;"
        Me.LblIDElemento.Text = "Elemento"
        '
        'NtbCantidadMayor
        '
        Me.NtbCantidadMayor.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCantidadMayor.Location = New System.Drawing.Point(406, 41)
        Me.NtbCantidadMayor.Name = "NtbCantidadMayor"
        Me.NtbCantidadMayor.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbCantidadMayor.Size = New System.Drawing.Size(121, 21)
        Me.NtbCantidadMayor.TabIndex = 6
        '
        'NtbCantidadMenor
        '
        Me.NtbCantidadMenor.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCantidadMenor.Location = New System.Drawing.Point(615, 41)
        Me.NtbCantidadMenor.Name = "NtbCantidadMenor"
        Me.NtbCantidadMenor.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbCantidadMenor.Size = New System.Drawing.Size(121, 21)
        Me.NtbCantidadMenor.TabIndex = 7
        '
        'CIElementoUbicacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(752, 437)
        Me.EntityName = "ElementoAmortizable"
        Me.KeyField = "IDElemento"
        Me.Name = "CIElementoUbicacion"
        Me.ViewName = "VCtlCIElementoUbicacion"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbBaja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
