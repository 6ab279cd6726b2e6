Option Compare Text
Partial Class frmCalendarioCentro
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TextBox1 As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents PanelCalendar As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PanelCentro As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PanelCalen As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Calendar As Cyrinex.Expertis.Application.ERP.XCalendar.Calendar

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TextBox1 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.PanelCalendar = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PanelCalen = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PanelCentro = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Calendar = New Cyrinex.Expertis.Application.ERP.XCalendar.Calendar
        Me.MainPanel.suspendlayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCalendar.suspendlayout()
        Me.PanelCalen.suspendlayout()
        Me.PanelCentro.suspendlayout()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PanelCalendar)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(856, 514)
        '
        'Duplicate
        '
        Me.Duplicate.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(585, 42)
        '
        'Print
        '
        Me.Print.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'NewRow
        '
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Delete
        '
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(864, 24)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(363, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Centro"
        '
        'TextBox1
        '
        Me.TryDataBinding(Me.TextBox1, New System.Windows.Forms.Binding("Text", Me, "IdCentro"))
        Me.TextBox1.Location = New System.Drawing.Point(419, 14)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(75, 21)
        Me.TextBox1.TabIndex = 2
        '
        'PanelCalendar
        '
        Me.PanelCalendar.Controls.Add(Me.PanelCalen)
        Me.PanelCalendar.Controls.Add(Me.PanelCentro)
        Me.PanelCalendar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCalendar.Location = New System.Drawing.Point(0, 0)
        Me.PanelCalendar.Name = "PanelCalendar"
        Me.PanelCalendar.Size = New System.Drawing.Size(856, 514)
        Me.PanelCalendar.TabIndex = 4
        '
        'PanelCalen
        '
        Me.PanelCalen.Controls.Add(Me.Calendar)
        Me.PanelCalen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCalen.Location = New System.Drawing.Point(0, 40)
        Me.PanelCalen.Name = "PanelCalen"
        Me.PanelCalen.Size = New System.Drawing.Size(856, 474)
        Me.PanelCalen.TabIndex = 5
        '
        'PanelCentro
        '
        Me.PanelCentro.Controls.Add(Me.TextBox1)
        Me.PanelCentro.Controls.Add(Me.Label1)
        Me.PanelCentro.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCentro.Location = New System.Drawing.Point(0, 0)
        Me.PanelCentro.Name = "PanelCentro"
        Me.PanelCentro.Size = New System.Drawing.Size(856, 40)
        Me.PanelCentro.TabIndex = 4
        '
        'Calendar
        '
        Me.Calendar.AttributeTypeFieldName = "IDTipoTurno"
        Me.Calendar.ColorFieldName = "Color"
        Me.Calendar.Cursor = System.Windows.Forms.Cursors.Default
        Me.Calendar.DateFieldName = "Fecha"
        Me.Calendar.DayColor = System.Drawing.Color.White
        Me.Calendar.DayTypeFieldName = "TipoDia"
        Me.Calendar.DescFieldName = "DescTipoTurno"
        Me.Calendar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Calendar.dsAttributes = Nothing
        Me.Calendar.dsCalendar = Nothing
        Me.Calendar.IDFieldName = "IDTipoTurno"
        Me.Calendar.KeyFieldName = "IdCentro"
        Me.Calendar.Location = New System.Drawing.Point(0, 0)
        Me.Calendar.Name = "Calendar"
        Me.Calendar.NormalAttributeColor = System.Drawing.Color.White
        Me.Calendar.Size = New System.Drawing.Size(856, 474)
        Me.Calendar.TabIndex = 4
        Me.Calendar.usrAttributesText = "Turnos"
        '
        'frmCalendarioCentro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(864, 614)
        Me.EntityName = "Centro"
        Me.Name = "frmCalendarioCentro"
        Me.NavigationFields = "IDCentro"
        Me.Text = "frmCalendario"
        Me.ViewName = "tbMaestroCentro"
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCalendar.ResumeLayout(False)
        Me.PanelCalen.ResumeLayout(False)
        Me.PanelCentro.ResumeLayout(False)

    End Sub

End Class
