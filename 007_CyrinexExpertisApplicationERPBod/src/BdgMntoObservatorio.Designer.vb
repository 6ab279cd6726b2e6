<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgMntoObservatorio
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
        Dim grdObservatorioFinca_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoObservatorio))
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NtbLongitud = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblLongitud = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbLatitud = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblLatitud = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblDescTipoObservatorio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDTipoObservatorio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTipoObservatorio = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDescObservatorio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDescObservatorio = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtIDObservatorio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblIDObservatorio = New Cyrinex.Expertis.Engine.UI.Label
        Me.grdObservatorioFinca = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.pnlCabecera.SuspendLayout()
        CType(Me.grdObservatorioFinca, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.MainPanel.Controls.Add(Me.grdObservatorioFinca)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(708, 451)
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.NtbLongitud)
        Me.pnlCabecera.Controls.Add(Me.LblLongitud)
        Me.pnlCabecera.Controls.Add(Me.NtbLatitud)
        Me.pnlCabecera.Controls.Add(Me.LblLatitud)
        Me.pnlCabecera.Controls.Add(Me.UlblDescTipoObservatorio)
        Me.pnlCabecera.Controls.Add(Me.AdvIDTipoObservatorio)
        Me.pnlCabecera.Controls.Add(Me.LblTipoObservatorio)
        Me.pnlCabecera.Controls.Add(Me.TxtDescObservatorio)
        Me.pnlCabecera.Controls.Add(Me.LblDescObservatorio)
        Me.pnlCabecera.Controls.Add(Me.TxtIDObservatorio)
        Me.pnlCabecera.Controls.Add(Me.LblIDObservatorio)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(708, 156)
        Me.pnlCabecera.TabIndex = 0
        '
        'NtbLongitud
        '
        Me.TryDataBinding(Me.NtbLongitud, New System.Windows.Forms.Binding("Value", Me, "Longitud", True))
        Me.NtbLongitud.DecimalDigits = 5
        Me.NtbLongitud.DisabledBackColor = System.Drawing.Color.White
        Me.NtbLongitud.Location = New System.Drawing.Point(106, 127)
        Me.NtbLongitud.Name = "NtbLongitud"
        Me.NtbLongitud.Size = New System.Drawing.Size(100, 21)
        Me.NtbLongitud.TabIndex = 7
        '
        'LblLongitud
        '
        Me.LblLongitud.Location = New System.Drawing.Point(19, 131)
        Me.LblLongitud.Name = "LblLongitud"
        Me.LblLongitud.Size = New System.Drawing.Size(55, 13)
        Me.LblLongitud.TabIndex = 9
        Me.LblLongitud.Text = "Longitud"
        '
        'NtbLatitud
        '
        Me.TryDataBinding(Me.NtbLatitud, New System.Windows.Forms.Binding("Value", Me, "Latitud", True))
        Me.NtbLatitud.DecimalDigits = 5
        Me.NtbLatitud.DisabledBackColor = System.Drawing.Color.White
        Me.NtbLatitud.Location = New System.Drawing.Point(106, 100)
        Me.NtbLatitud.Name = "NtbLatitud"
        Me.NtbLatitud.Size = New System.Drawing.Size(100, 21)
        Me.NtbLatitud.TabIndex = 6
        '
        'LblLatitud
        '
        Me.LblLatitud.Location = New System.Drawing.Point(19, 104)
        Me.LblLatitud.Name = "LblLatitud"
        Me.LblLatitud.Size = New System.Drawing.Size(45, 13)
        Me.LblLatitud.TabIndex = 7
        Me.LblLatitud.Text = "Latitud"
        '
        'UlblDescTipoObservatorio
        '
        Me.TryDataBinding(Me.UlblDescTipoObservatorio, New System.Windows.Forms.Binding("Text", Me.AdvIDTipoObservatorio, "DescTipoObservatorio", True))
        Me.UlblDescTipoObservatorio.Location = New System.Drawing.Point(171, 69)
        Me.UlblDescTipoObservatorio.Name = "UlblDescTipoObservatorio"
        Me.UlblDescTipoObservatorio.Size = New System.Drawing.Size(504, 26)
        Me.UlblDescTipoObservatorio.TabIndex = 6
        '
        'AdvIDTipoObservatorio
        '
        Me.TryDataBinding(Me.AdvIDTipoObservatorio, New System.Windows.Forms.Binding("Text", Me, "IDTipoObservatorio", True))
        Me.AdvIDTipoObservatorio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoObservatorio.EntityName = "BdgTipoObservatorio"
        Me.AdvIDTipoObservatorio.Location = New System.Drawing.Point(106, 71)
        Me.AdvIDTipoObservatorio.Name = "AdvIDTipoObservatorio"
        Me.AdvIDTipoObservatorio.PrimaryDataFields = "IDTipoObservatorio"
        Me.AdvIDTipoObservatorio.SecondaryDataFields = "IDTipoObservatorio"
        Me.AdvIDTipoObservatorio.Size = New System.Drawing.Size(59, 23)
        Me.AdvIDTipoObservatorio.TabIndex = 5
        '
        'LblTipoObservatorio
        '
        Me.LblTipoObservatorio.Location = New System.Drawing.Point(19, 76)
        Me.LblTipoObservatorio.Name = "LblTipoObservatorio"
        Me.LblTipoObservatorio.Size = New System.Drawing.Size(31, 13)
        Me.LblTipoObservatorio.TabIndex = 4
        Me.LblTipoObservatorio.Text = "Tipo"
        '
        'TxtDescObservatorio
        '
        Me.TryDataBinding(Me.TxtDescObservatorio, New System.Windows.Forms.Binding("Text", Me, "DescObservatorio", True))
        Me.TxtDescObservatorio.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescObservatorio.Location = New System.Drawing.Point(106, 44)
        Me.TxtDescObservatorio.Name = "TxtDescObservatorio"
        Me.TxtDescObservatorio.Size = New System.Drawing.Size(569, 21)
        Me.TxtDescObservatorio.TabIndex = 3
        '
        'LblDescObservatorio
        '
        Me.LblDescObservatorio.Location = New System.Drawing.Point(19, 48)
        Me.LblDescObservatorio.Name = "LblDescObservatorio"
        Me.LblDescObservatorio.Size = New System.Drawing.Size(73, 13)
        Me.LblDescObservatorio.TabIndex = 2
        Me.LblDescObservatorio.Text = "Descripción"
        '
        'TxtIDObservatorio
        '
        Me.TryDataBinding(Me.TxtIDObservatorio, New System.Windows.Forms.Binding("Text", Me, "IDObservatorio", True))
        Me.TxtIDObservatorio.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDObservatorio.Location = New System.Drawing.Point(106, 17)
        Me.TxtIDObservatorio.Name = "TxtIDObservatorio"
        Me.TxtIDObservatorio.Size = New System.Drawing.Size(128, 21)
        Me.TxtIDObservatorio.TabIndex = 1
        '
        'LblIDObservatorio
        '
        Me.LblIDObservatorio.Location = New System.Drawing.Point(19, 21)
        Me.LblIDObservatorio.Name = "LblIDObservatorio"
        Me.LblIDObservatorio.Size = New System.Drawing.Size(81, 13)
        Me.LblIDObservatorio.TabIndex = 0
        Me.LblIDObservatorio.Text = "Observatorio"
        '
        'grdObservatorioFinca
        '
        Me.grdObservatorioFinca.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFinca"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFinca", "DescFinca")}))})
        grdObservatorioFinca_DesignTimeLayout.LayoutString = resources.GetString("grdObservatorioFinca_DesignTimeLayout.LayoutString")
        Me.grdObservatorioFinca.DesignTimeLayout = grdObservatorioFinca_DesignTimeLayout
        Me.grdObservatorioFinca.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdObservatorioFinca.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdObservatorioFinca.EntityName = "BdgObservatorioFinca"
        Me.grdObservatorioFinca.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdObservatorioFinca.Location = New System.Drawing.Point(0, 156)
        Me.grdObservatorioFinca.Name = "grdObservatorioFinca"
        Me.grdObservatorioFinca.PrimaryDataFields = "IDObservatorio"
        Me.grdObservatorioFinca.SecondaryDataFields = "IDObservatorio"
        Me.grdObservatorioFinca.Size = New System.Drawing.Size(708, 295)
        Me.grdObservatorioFinca.TabIndex = 1
        Me.grdObservatorioFinca.ViewName = "vMntoObservatorioFinca"
        '
        'BdgMntoObservatorio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 524)
        Me.EntityName = "BdgObservatorio"
        Me.FindTextField = "IDObservatorio"
        Me.LastUsedDescFields = "IDObservatorio"
        Me.Name = "BdgMntoObservatorio"
        Me.NavigationFields = "IDObservatorio"
        Me.Text = "BdgMntoObservatorio"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        CType(Me.grdObservatorioFinca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents AdvIDTipoObservatorio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTipoObservatorio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDescObservatorio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDescObservatorio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtIDObservatorio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblIDObservatorio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents grdObservatorioFinca As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UlblDescTipoObservatorio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents NtbLongitud As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblLongitud As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbLatitud As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblLatitud As Cyrinex.Expertis.Engine.UI.Label
End Class
