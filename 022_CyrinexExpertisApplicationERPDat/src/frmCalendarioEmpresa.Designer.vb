Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.XCalendar

Partial Class frmCalendarioEmpresa
    Inherits Engine.UI.SimpleMnto

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel1 As Engine.UI.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Calendar As Cyrinex.Expertis.Application.ERP.XCalendar.Calendar
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCalendarioEmpresa))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Calendar = New Cyrinex.Expertis.Application.ERP.XCalendar.Calendar
        Me.MainPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(896, 530)
        '
        'Search
        '
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        Me.Search.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Duplicate
        '
        Me.Duplicate.Icon = CType(resources.GetObject("Duplicate.Icon"), System.Drawing.Icon)
        Me.Duplicate.Text = ""
        '
        'GoNext
        '
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        Me.GoNext.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'GoPrevious
        '
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        Me.GoPrevious.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'GoLast
        '
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        Me.GoLast.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'GoFirst
        '
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        Me.GoFirst.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(139, 26)
        '
        'Requery
        '
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'FindText
        '
        Me.FindText.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Find
        '
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        Me.Find.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Print
        '
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        Me.Print.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'NewRow
        '
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Delete
        '
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(904, 24)
        '
        'Ok
        '
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Calendar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(896, 530)
        Me.Panel1.TabIndex = 1
        '
        'Calendar
        '
        Me.Calendar.AttributeTypeFieldName = "IDTipoTurno"
        Me.Calendar.ColorFieldName = "Color"
        Me.Calendar.Cursor = System.Windows.Forms.Cursors.Default
        Me.Calendar.DateFieldName = "Fecha"
        Me.Calendar.DayBorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.Calendar.DayColor = System.Drawing.Color.White
        Me.Calendar.DayTextForeColor = System.Drawing.Color.MediumBlue
        Me.Calendar.DayTypeFieldName = "TipoDia"
        Me.Calendar.DescFieldName = "DescTipoTurno"
        Me.Calendar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Calendar.dsAttributes = Nothing
        Me.Calendar.dsCalendar = Nothing
        Me.Calendar.IDFieldName = "IDTipoTurno"
        Me.Calendar.KeyFieldName = Nothing
        Me.Calendar.Location = New System.Drawing.Point(0, 0)
        Me.Calendar.MonthHeaderTextForeColor = System.Drawing.Color.DarkOrange
        Me.Calendar.Name = "Calendar"
        Me.Calendar.NormalAttributeColor = System.Drawing.Color.White
        Me.Calendar.SelectedDayColor = System.Drawing.Color.Gold
        Me.Calendar.Size = New System.Drawing.Size(896, 530)
        Me.Calendar.TabIndex = 1
        Me.Calendar.usrAttributesText = "Turnos"
        '
        'frmCalendarioEmpresa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(904, 614)
        Me.EntityName = "DatosEmpresa"
        Me.Name = "frmCalendarioEmpresa"
        Me.NavigationFields = "ID"
        Me.Text = "frmCalendarioEmpresa"
        Me.ViewName = "tbDatosEmpresa"
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)

    End Sub

End Class
