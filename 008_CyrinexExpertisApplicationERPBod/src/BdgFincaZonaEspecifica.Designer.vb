Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgFincaZonaEspecifica
    Inherits  Cyrinex.Expertis.Engine.UI.SimpleMnto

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
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgFincaZonaEspecifica))
        Me.fwiPanelCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.UllDescripciónTipo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiZonaEspecifica = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.fwiCoordenadasUTM = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCoordenadasUTM = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAdvTipoZonaEspecifica = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTipoZonaEspecifica = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDescZonaEspecifica = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblZonaEspecifica = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPanelGridZonaEsp = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fwiGridFincaZonaEsp = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.fwiPanelCabecera.suspendlayout()
        Me.fwiPanelGridZonaEsp.suspendlayout()
        CType(Me.fwiGridFincaZonaEsp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(716, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.fwiPanelGridZonaEsp)
        Me.MainPanel.Controls.Add(Me.fwiPanelCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(708, 451)
        '
        'fwiPanelCabecera
        '
        Me.fwiPanelCabecera.Controls.Add(Me.UllDescripciónTipo)
        Me.fwiPanelCabecera.Controls.Add(Me.fwiZonaEspecifica)
        Me.fwiPanelCabecera.Controls.Add(Me.fwiCoordenadasUTM)
        Me.fwiPanelCabecera.Controls.Add(Me.LblCoordenadasUTM)
        Me.fwiPanelCabecera.Controls.Add(Me.fwiAdvTipoZonaEspecifica)
        Me.fwiPanelCabecera.Controls.Add(Me.LblTipoZonaEspecifica)
        Me.fwiPanelCabecera.Controls.Add(Me.fwiDescZonaEspecifica)
        Me.fwiPanelCabecera.Controls.Add(Me.LblZonaEspecifica)
        Me.fwiPanelCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.fwiPanelCabecera.Location = New System.Drawing.Point(0, 0)
        Me.fwiPanelCabecera.Name = "fwiPanelCabecera"
        Me.fwiPanelCabecera.Size = New System.Drawing.Size(708, 120)
        Me.fwiPanelCabecera.TabIndex = 0
        '
        'UllDescripciónTipo
        '
        Me.UllDescripciónTipo.AutoSize = True
        Me.TryDataBinding(Me.UllDescripciónTipo, New System.Windows.Forms.Binding("Text", Me.fwiAdvTipoZonaEspecifica, "DescTipoZonaEspecifica", True))
        Me.UllDescripciónTipo.Location = New System.Drawing.Point(248, 56)
        Me.UllDescripciónTipo.MinimumSize = New System.Drawing.Size(300, 0)
        Me.UllDescripciónTipo.Name = "UllDescripciónTipo"
        Me.UllDescripciónTipo.Size = New System.Drawing.Size(300, 13)
        Me.UllDescripciónTipo.TabIndex = 3
        '
        'fwiZonaEspecifica
        '
        Me.TryDataBinding(Me.fwiZonaEspecifica, New System.Windows.Forms.Binding("Text", Me, "NZonaEspecifica", True))
        Me.fwiZonaEspecifica.DisabledBackColor = System.Drawing.Color.White
        Me.fwiZonaEspecifica.Location = New System.Drawing.Point(142, 9)
        Me.fwiZonaEspecifica.Name = "fwiZonaEspecifica"
        Me.fwiZonaEspecifica.Size = New System.Drawing.Size(100, 23)
        Me.fwiZonaEspecifica.TabIndex = 0
        '
        'fwiCoordenadasUTM
        '
        Me.TryDataBinding(Me.fwiCoordenadasUTM, New System.Windows.Forms.Binding("Text", Me, "CoordenadasUTM", True))
        Me.fwiCoordenadasUTM.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCoordenadasUTM.Location = New System.Drawing.Point(142, 89)
        Me.fwiCoordenadasUTM.Name = "fwiCoordenadasUTM"
        Me.fwiCoordenadasUTM.Size = New System.Drawing.Size(100, 21)
        Me.fwiCoordenadasUTM.TabIndex = 4
        '
        'LblCoordenadasUTM
        '
        Me.LblCoordenadasUTM.Location = New System.Drawing.Point(18, 93)
        Me.LblCoordenadasUTM.Name = "LblCoordenadasUTM"
        Me.LblCoordenadasUTM.Size = New System.Drawing.Size(111, 13)
        Me.LblCoordenadasUTM.TabIndex = 6
        Me.LblCoordenadasUTM.Text = "Coordenadas UTM"
        '
        'fwiAdvTipoZonaEspecifica
        '
        Me.TryDataBinding(Me.fwiAdvTipoZonaEspecifica, New System.Windows.Forms.Binding("Value", Me, "IDTipoZonaEspecifica", True))
        Me.fwiAdvTipoZonaEspecifica.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAdvTipoZonaEspecifica.EntityName = "BdgTipoZonaEspecifica"
        Me.fwiAdvTipoZonaEspecifica.Location = New System.Drawing.Point(142, 51)
        Me.fwiAdvTipoZonaEspecifica.Name = "fwiAdvTipoZonaEspecifica"
        Me.fwiAdvTipoZonaEspecifica.PrimaryDataFields = "IDTipoZonaEspecifica"
        Me.fwiAdvTipoZonaEspecifica.SecondaryDataFields = "IDTipoZonaEspecifica"
        Me.fwiAdvTipoZonaEspecifica.Size = New System.Drawing.Size(100, 23)
        Me.fwiAdvTipoZonaEspecifica.TabIndex = 2
        '
        'LblTipoZonaEspecifica
        '
        Me.LblTipoZonaEspecifica.Location = New System.Drawing.Point(18, 56)
        Me.LblTipoZonaEspecifica.Name = "LblTipoZonaEspecifica"
        Me.LblTipoZonaEspecifica.Size = New System.Drawing.Size(31, 13)
        Me.LblTipoZonaEspecifica.TabIndex = 4
        Me.LblTipoZonaEspecifica.Text = "Tipo"
        '
        'fwiDescZonaEspecifica
        '
        Me.TryDataBinding(Me.fwiDescZonaEspecifica, New System.Windows.Forms.Binding("Text", Me, "DescZonaEspecifica", True))
        Me.fwiDescZonaEspecifica.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescZonaEspecifica.Location = New System.Drawing.Point(248, 10)
        Me.fwiDescZonaEspecifica.Name = "fwiDescZonaEspecifica"
        Me.fwiDescZonaEspecifica.Size = New System.Drawing.Size(430, 21)
        Me.fwiDescZonaEspecifica.TabIndex = 1
        '
        'LblZonaEspecifica
        '
        Me.LblZonaEspecifica.Location = New System.Drawing.Point(18, 14)
        Me.LblZonaEspecifica.Name = "LblZonaEspecifica"
        Me.LblZonaEspecifica.Size = New System.Drawing.Size(96, 13)
        Me.LblZonaEspecifica.TabIndex = 0
        Me.LblZonaEspecifica.Text = "Zona Específica"
        '
        'fwiPanelGridZonaEsp
        '
        Me.fwiPanelGridZonaEsp.Controls.Add(Me.fwiGridFincaZonaEsp)
        Me.fwiPanelGridZonaEsp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fwiPanelGridZonaEsp.Location = New System.Drawing.Point(0, 120)
        Me.fwiPanelGridZonaEsp.Name = "fwiPanelGridZonaEsp"
        Me.fwiPanelGridZonaEsp.Size = New System.Drawing.Size(708, 331)
        Me.fwiPanelGridZonaEsp.TabIndex = 1
        '
        'fwiGridFincaZonaEsp
        '
        Me.fwiGridFincaZonaEsp.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFinca"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFinca", "DescFinca")}), "tbBdgFinca")})
        GridEXLayout1.LayoutString = resources.GetString("fwiGridFincaZonaEsp_DesignTimeLayout.LayoutString")
        Me.fwiGridFincaZonaEsp.DesignTimeLayout = GridEXLayout1
        Me.fwiGridFincaZonaEsp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fwiGridFincaZonaEsp.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.fwiGridFincaZonaEsp.EntityName = "BdgFincaZonaEspecifica"
        Me.fwiGridFincaZonaEsp.Location = New System.Drawing.Point(0, 0)
        Me.fwiGridFincaZonaEsp.Name = "fwiGridFincaZonaEsp"
        Me.fwiGridFincaZonaEsp.PrimaryDataFields = "IDZonaEspecifica"
        Me.fwiGridFincaZonaEsp.SecondaryDataFields = "IDZonaEspecifica"
        Me.fwiGridFincaZonaEsp.Size = New System.Drawing.Size(708, 331)
        Me.fwiGridFincaZonaEsp.TabIndex = 0
        Me.fwiGridFincaZonaEsp.ViewName = "vFrmBdgFincaZonaEspecifica"
        '
        'BdgFincaZonaEspecifica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 524)
        Me.EntityName = "BdgZonaEspecifica"
        Me.Name = "BdgFincaZonaEspecifica"
        Me.Text = "BdgFincaZonaEspecifica"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.fwiPanelCabecera.ResumeLayout(False)
        Me.fwiPanelCabecera.PerformLayout()
        Me.fwiPanelGridZonaEsp.ResumeLayout(False)
        CType(Me.fwiGridFincaZonaEsp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fwiPanelCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiAdvTipoZonaEspecifica As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTipoZonaEspecifica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDescZonaEspecifica As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblZonaEspecifica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCoordenadasUTM As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCoordenadasUTM As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiPanelGridZonaEsp As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiGridFincaZonaEsp As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents fwiZonaEspecifica As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents UllDescripciónTipo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
End Class
