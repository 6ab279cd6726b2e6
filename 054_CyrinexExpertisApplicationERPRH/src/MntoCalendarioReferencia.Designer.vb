<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoCalendarioReferencia
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblIDCalendario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Calendar As Cyrinex.Expertis.Application.ERP.XCalendar.Calendar
    Friend WithEvents ulbIDCalendario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescCalendario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulbDescCalendario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbIDCalendario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDCalendario = New Cyrinex.Expertis.Engine.UI.Label
        Me.Calendar = New Cyrinex.Expertis.Application.ERP.XCalendar.Calendar
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlTop.suspendlayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(669, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'Delete
        '
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'NewRow
        '
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Calendar)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Size = New System.Drawing.Size(664, 469)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.ulbDescCalendario)
        Me.pnlTop.Controls.Add(Me.ulbIDCalendario)
        Me.pnlTop.Controls.Add(Me.lblIDCalendario)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(664, 32)
        Me.pnlTop.TabIndex = 0
        '
        'ulbDescCalendario
        '
        Me.TryDataBinding(Me.ulbDescCalendario, New System.Windows.Forms.Binding("Text", Me, "DescCalendario", True))
        Me.ulbDescCalendario.Location = New System.Drawing.Point(205, 5)
        Me.ulbDescCalendario.Name = "ulbDescCalendario"
        Me.ulbDescCalendario.Size = New System.Drawing.Size(453, 23)
        Me.ulbDescCalendario.TabIndex = 3
        '
        'ulbIDCalendario
        '
        Me.TryDataBinding(Me.ulbIDCalendario, New System.Windows.Forms.Binding("Text", Me, "IDCalendario", True))
        Me.ulbIDCalendario.Location = New System.Drawing.Point(82, 5)
        Me.ulbIDCalendario.Name = "ulbIDCalendario"
        Me.ulbIDCalendario.Size = New System.Drawing.Size(118, 23)
        Me.ulbIDCalendario.TabIndex = 2
        '
        'lblIDCalendario
        '
        Me.lblIDCalendario.Location = New System.Drawing.Point(8, 6)
        Me.lblIDCalendario.Name = "lblIDCalendario"
        Me.lblIDCalendario.Size = New System.Drawing.Size(69, 13)
        Me.lblIDCalendario.TabIndex = 0
        Me.lblIDCalendario.Text = "Calendario"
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
        Me.Calendar.KeyFieldName = "IDCalendario"
        Me.Calendar.Location = New System.Drawing.Point(0, 32)
        Me.Calendar.MonthHeaderTextForeColor = System.Drawing.Color.DarkOrange
        Me.Calendar.Name = "Calendar"
        Me.Calendar.NormalAttributeColor = System.Drawing.Color.White
        Me.Calendar.SelectedDayColor = System.Drawing.Color.Gold
        Me.Calendar.Size = New System.Drawing.Size(664, 437)
        Me.Calendar.TabIndex = 2
        Me.Calendar.usrAttributesText = "Turnos"
        '
        'MntoCalendarioReferencia
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(672, 542)
        Me.EntityName = "CalendarioReferencia"
        Me.Name = "MntoCalendarioReferencia"
        Me.NavigationFields = "IDCalendario"
        Me.ViewName = "tbMaestroCalendarioReferencia"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
