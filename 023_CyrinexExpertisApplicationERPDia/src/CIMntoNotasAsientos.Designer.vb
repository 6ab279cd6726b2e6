Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class CIMntoNotasAsientos
	Inherits Cyrinex.Expertis.Engine.UI.CIMnto

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

    Friend WithEvents LblNumNotaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNumNotaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbNumNotaDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbNumNotaHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaApunteDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaApunteHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaApunteHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
	Friend WithEvents LblUsuario As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents CmbUsuario As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblAsientoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCContable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblAsientoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbAsientoDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbAsientoHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents ImgList As System.Windows.Forms.ImageList
	Friend WithEvents LblFechaApunteDesde As Cyrinex.Expertis.Engine.UI.Label

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIMntoNotasAsientos))
        Me.LblNumNotaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblNumNotaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbNumNotaDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.AdvEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ClbFechaApunteDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.NtbNumNotaHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblEjercicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblFechaApunteHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblFechaApunteDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaApunteHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblUsuario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbUsuario = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblAsientoDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblCContable = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvCContable = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblAsientoHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbAsientoDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbAsientoHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.NtbAsientoHasta)
        Me.FilterPanel.Controls.Add(Me.NtbAsientoDesde)
        Me.FilterPanel.Controls.Add(Me.LblAsientoHasta)
        Me.FilterPanel.Controls.Add(Me.AdvCContable)
        Me.FilterPanel.Controls.Add(Me.LblCContable)
        Me.FilterPanel.Controls.Add(Me.LblAsientoDesde)
        Me.FilterPanel.Controls.Add(Me.CmbUsuario)
        Me.FilterPanel.Controls.Add(Me.LblUsuario)
        Me.FilterPanel.Controls.Add(Me.ClbFechaApunteHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaApunteHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaApunteDesde)
        Me.FilterPanel.Controls.Add(Me.LblEjercicio)
        Me.FilterPanel.Controls.Add(Me.NtbNumNotaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaApunteDesde)
        Me.FilterPanel.Controls.Add(Me.AdvEjercicio)
        Me.FilterPanel.Controls.Add(Me.NtbNumNotaDesde)
        Me.FilterPanel.Controls.Add(Me.LblNumNotaHasta)
        Me.FilterPanel.Controls.Add(Me.LblNumNotaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 293)
        Me.FilterPanel.Size = New System.Drawing.Size(656, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(656, 293)
        '
        'Grid
        '
        Grid_DesignTimeLayout_Reference_0.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "DiarioContable"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImgList
        Me.Grid.KeyField = "IDApunte"
        Me.Grid.Size = New System.Drawing.Size(656, 293)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCtlCINotasAsientos"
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
        Me.MainPanel.Size = New System.Drawing.Size(656, 397)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(656, 397)
        '
        'LblNumNotaDesde
        '
        Me.LblNumNotaDesde.Location = New System.Drawing.Point(8, 24)
        Me.LblNumNotaDesde.Name = "LblNumNotaDesde"
        Me.LblNumNotaDesde.Size = New System.Drawing.Size(89, 13)
        Me.LblNumNotaDesde.TabIndex = 0
        Me.LblNumNotaDesde.Text = "Num. Nota >="
        Me.LblNumNotaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblNumNotaHasta
        '
        Me.LblNumNotaHasta.Location = New System.Drawing.Point(8, 48)
        Me.LblNumNotaHasta.Name = "LblNumNotaHasta"
        Me.LblNumNotaHasta.Size = New System.Drawing.Size(89, 13)
        Me.LblNumNotaHasta.TabIndex = 1
        Me.LblNumNotaHasta.Text = "Num. Nota <="
        Me.LblNumNotaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbNumNotaDesde
        '
        Me.NtbNumNotaDesde.DecimalDigits = 0
        Me.NtbNumNotaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.NtbNumNotaDesde.Location = New System.Drawing.Point(120, 24)
        Me.NtbNumNotaDesde.Name = "NtbNumNotaDesde"
        Me.NtbNumNotaDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbNumNotaDesde.Size = New System.Drawing.Size(96, 21)
        Me.NtbNumNotaDesde.TabIndex = 0
        '
        'AdvEjercicio
        '
        Me.AdvEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEjercicio.EntityName = "EjercicioContable"
        Me.AdvEjercicio.Location = New System.Drawing.Point(352, 72)
        Me.AdvEjercicio.Name = "AdvEjercicio"
        Me.AdvEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.AdvEjercicio.Size = New System.Drawing.Size(96, 23)
        Me.AdvEjercicio.TabIndex = 5
        '
        'ClbFechaApunteDesde
        '
        Me.ClbFechaApunteDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaApunteDesde.Location = New System.Drawing.Point(352, 24)
        Me.ClbFechaApunteDesde.Name = "ClbFechaApunteDesde"
        Me.ClbFechaApunteDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaApunteDesde.TabIndex = 3
        '
        'NtbNumNotaHasta
        '
        Me.NtbNumNotaHasta.DecimalDigits = 0
        Me.NtbNumNotaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.NtbNumNotaHasta.Location = New System.Drawing.Point(120, 48)
        Me.NtbNumNotaHasta.Name = "NtbNumNotaHasta"
        Me.NtbNumNotaHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbNumNotaHasta.Size = New System.Drawing.Size(96, 21)
        Me.NtbNumNotaHasta.TabIndex = 1
        '
        'LblEjercicio
        '
        Me.LblEjercicio.Location = New System.Drawing.Point(240, 72)
        Me.LblEjercicio.Name = "LblEjercicio"
        Me.LblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.LblEjercicio.TabIndex = 7
        Me.LblEjercicio.Text = "Ejercicio"
        Me.LblEjercicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaApunteHasta
        '
        Me.LblFechaApunteHasta.Location = New System.Drawing.Point(240, 48)
        Me.LblFechaApunteHasta.Name = "LblFechaApunteHasta"
        Me.LblFechaApunteHasta.Size = New System.Drawing.Size(106, 13)
        Me.LblFechaApunteHasta.TabIndex = 9
        Me.LblFechaApunteHasta.Text = "Fecha Apunte <="
        Me.LblFechaApunteHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaApunteDesde
        '
        Me.LblFechaApunteDesde.Location = New System.Drawing.Point(240, 24)
        Me.LblFechaApunteDesde.Name = "LblFechaApunteDesde"
        Me.LblFechaApunteDesde.Size = New System.Drawing.Size(106, 13)
        Me.LblFechaApunteDesde.TabIndex = 8
        Me.LblFechaApunteDesde.Text = "Fecha Apunte >="
        Me.LblFechaApunteDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaApunteHasta
        '
        Me.ClbFechaApunteHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaApunteHasta.Location = New System.Drawing.Point(352, 48)
        Me.ClbFechaApunteHasta.Name = "ClbFechaApunteHasta"
        Me.ClbFechaApunteHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaApunteHasta.TabIndex = 4
        '
        'LblUsuario
        '
        Me.LblUsuario.Location = New System.Drawing.Point(8, 72)
        Me.LblUsuario.Name = "LblUsuario"
        Me.LblUsuario.Size = New System.Drawing.Size(50, 13)
        Me.LblUsuario.TabIndex = 11
        Me.LblUsuario.Text = "Usuario"
        Me.LblUsuario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbUsuario
        '
        Me.CmbUsuario.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Grid_DesignTimeLayout.LayoutString = resources.GetString("CmbUsuario_DesignTimeLayout.LayoutString")
        Me.CmbUsuario.DesignTimeLayout = Grid_DesignTimeLayout
        Me.CmbUsuario.DisabledBackColor = System.Drawing.Color.White
        Me.CmbUsuario.DisplayMember = "CUsuario"
        Me.CmbUsuario.Location = New System.Drawing.Point(120, 72)
        Me.CmbUsuario.Name = "CmbUsuario"
        Me.CmbUsuario.SelectedIndex = -1
        Me.CmbUsuario.SelectedItem = Nothing
        Me.CmbUsuario.Size = New System.Drawing.Size(96, 21)
        Me.CmbUsuario.TabIndex = 2
        Me.CmbUsuario.ValueMember = "IDUsuario"
        '
        'LblAsientoDesde
        '
        Me.LblAsientoDesde.Location = New System.Drawing.Point(472, 24)
        Me.LblAsientoDesde.Name = "LblAsientoDesde"
        Me.LblAsientoDesde.Size = New System.Drawing.Size(71, 13)
        Me.LblAsientoDesde.TabIndex = 13
        Me.LblAsientoDesde.Text = "Asiento >="
        Me.LblAsientoDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCContable
        '
        Me.LblCContable.Location = New System.Drawing.Point(472, 72)
        Me.LblCContable.Name = "LblCContable"
        Me.LblCContable.Size = New System.Drawing.Size(67, 13)
        Me.LblCContable.TabIndex = 14
        Me.LblCContable.Text = "CContable"
        Me.LblCContable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCContable
        '
        Me.AdvCContable.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCContable.EntityName = "PlanContable"
        Me.AdvCContable.Location = New System.Drawing.Point(552, 72)
        Me.AdvCContable.Name = "AdvCContable"
        Me.AdvCContable.SecondaryDataFields = "IDCContable"
        Me.AdvCContable.Size = New System.Drawing.Size(96, 23)
        Me.AdvCContable.TabIndex = 8
        '
        'LblAsientoHasta
        '
        Me.LblAsientoHasta.Location = New System.Drawing.Point(472, 48)
        Me.LblAsientoHasta.Name = "LblAsientoHasta"
        Me.LblAsientoHasta.Size = New System.Drawing.Size(71, 13)
        Me.LblAsientoHasta.TabIndex = 16
        Me.LblAsientoHasta.Text = "Asiento <="
        Me.LblAsientoHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbAsientoDesde
        '
        Me.NtbAsientoDesde.DecimalDigits = 0
        Me.NtbAsientoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.NtbAsientoDesde.Location = New System.Drawing.Point(552, 24)
        Me.NtbAsientoDesde.Name = "NtbAsientoDesde"
        Me.NtbAsientoDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbAsientoDesde.Size = New System.Drawing.Size(96, 21)
        Me.NtbAsientoDesde.TabIndex = 6
        '
        'NtbAsientoHasta
        '
        Me.NtbAsientoHasta.DecimalDigits = 0
        Me.NtbAsientoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.NtbAsientoHasta.Location = New System.Drawing.Point(552, 48)
        Me.NtbAsientoHasta.Name = "NtbAsientoHasta"
        Me.NtbAsientoHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbAsientoHasta.Size = New System.Drawing.Size(96, 21)
        Me.NtbAsientoHasta.TabIndex = 7
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "xObservaciones.ico")
        Me.ImgList.Images.SetKeyName(1, "document_check.ico")
        '
        'CIMntoNotasAsientos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(664, 485)
        Me.EntityName = "DiarioContable"
        Me.KeyField = "IDApunte"
        Me.Name = "CIMntoNotasAsientos"
        Me.Text = "CIMntoNotasAsientos"
        Me.ViewName = "vCtlCINotasAsientos"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
