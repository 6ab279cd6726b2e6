Partial Public Class Schedule
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents tbSchedule As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents btnOk As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents EditBox1 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents rdbRecurrely As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents ccbHora As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents ccbFecha As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents rdbOneTime As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPrioridad As Janus.Windows.EditControls.UIComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.tbSchedule = New Janus.Windows.UI.Tab.UITab
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmbPrioridad = New Janus.Windows.EditControls.UIComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.EditBox1 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.rdbRecurrely = New Janus.Windows.EditControls.UIRadioButton
        Me.ccbHora = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.ccbFecha = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.rdbOneTime = New Janus.Windows.EditControls.UIRadioButton
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.btnOk = New Janus.Windows.EditControls.UIButton
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox
        CType(Me.tbSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbSchedule.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbSchedule
        '
        Me.tbSchedule.Controls.Add(Me.UiTabPage1)
        Me.tbSchedule.Controls.Add(Me.UiTabPage2)
        Me.tbSchedule.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbSchedule.Location = New System.Drawing.Point(0, 0)
        Me.tbSchedule.Name = "tbSchedule"
        Me.tbSchedule.Size = New System.Drawing.Size(512, 325)
        Me.tbSchedule.TabIndex = 0
        Me.tbSchedule.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2})
        Me.tbSchedule.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2003
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.UiGroupBox1)
        Me.UiTabPage1.Key = "tpgScheduleType"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(510, 303)
        Me.UiTabPage1.TabIndex = 0
        Me.UiTabPage1.Text = "Tipo Programación"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel
        Me.UiGroupBox1.Controls.Add(Me.GroupBox2)
        Me.UiGroupBox1.Controls.Add(Me.GroupBox1)
        Me.UiGroupBox1.Controls.Add(Me.btnCancel)
        Me.UiGroupBox1.Controls.Add(Me.btnOk)
        Me.UiGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(510, 303)
        Me.UiGroupBox1.TabIndex = 0
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.cmbPrioridad)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(216, 48)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Prioridad de Ejecución"
        '
        'cmbPrioridad
        '
        Me.cmbPrioridad.Location = New System.Drawing.Point(16, 16)
        Me.cmbPrioridad.Name = "cmbPrioridad"
        Me.cmbPrioridad.Size = New System.Drawing.Size(192, 20)
        Me.cmbPrioridad.TabIndex = 9
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.EditBox1)
        Me.GroupBox1.Controls.Add(Me.rdbRecurrely)
        Me.GroupBox1.Controls.Add(Me.ccbHora)
        Me.GroupBox1.Controls.Add(Me.ccbFecha)
        Me.GroupBox1.Controls.Add(Me.rdbOneTime)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 72)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(496, 184)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Programación"
        '
        'EditBox1
        '
        Me.EditBox1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.EditBox1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.EditBox1.Enabled = False
        Me.EditBox1.Location = New System.Drawing.Point(24, 90)
        Me.EditBox1.Multiline = True
        Me.EditBox1.Name = "EditBox1"
        Me.EditBox1.Size = New System.Drawing.Size(464, 80)
        Me.EditBox1.TabIndex = 9
        Me.EditBox1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.EditBox1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'rdbRecurrely
        '
        Me.rdbRecurrely.Enabled = False
        Me.rdbRecurrely.Location = New System.Drawing.Point(8, 66)
        Me.rdbRecurrely.Name = "rdbRecurrely"
        Me.rdbRecurrely.Size = New System.Drawing.Size(176, 24)
        Me.rdbRecurrely.TabIndex = 8
        Me.rdbRecurrely.Text = "Periódicamente :"
        Me.rdbRecurrely.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'ccbHora
        '
        Me.ccbHora.CustomFormat = "HH:mm"
        Me.ccbHora.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Custom
        Me.ccbHora.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.ccbHora.DropDownCalendar.Name = ""
        Me.ccbHora.DropDownCalendar.Size = New System.Drawing.Size(170, 173)
        Me.ccbHora.DropDownCalendar.TabIndex = 0
        Me.ccbHora.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.ccbHora.Location = New System.Drawing.Point(412, 26)
        Me.ccbHora.Name = "ccbHora"
        Me.ccbHora.ShowDropDown = False
        Me.ccbHora.ShowUpDown = True
        Me.ccbHora.Size = New System.Drawing.Size(68, 20)
        Me.ccbHora.TabIndex = 7
        Me.ccbHora.TodayButtonText = "Hoy"
        Me.ccbHora.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        '
        'ccbFecha
        '
        Me.ccbFecha.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.ccbFecha.DropDownCalendar.Name = ""
        Me.ccbFecha.DropDownCalendar.Size = New System.Drawing.Size(170, 173)
        Me.ccbFecha.DropDownCalendar.TabIndex = 0
        Me.ccbFecha.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.ccbFecha.Location = New System.Drawing.Point(256, 26)
        Me.ccbFecha.Name = "ccbFecha"
        Me.ccbFecha.Size = New System.Drawing.Size(144, 20)
        Me.ccbFecha.TabIndex = 6
        Me.ccbFecha.TodayButtonText = "Hoy"
        Me.ccbFecha.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        '
        'rdbOneTime
        '
        Me.rdbOneTime.Checked = True
        Me.rdbOneTime.Location = New System.Drawing.Point(8, 26)
        Me.rdbOneTime.Name = "rdbOneTime"
        Me.rdbOneTime.Size = New System.Drawing.Size(176, 24)
        Me.rdbOneTime.TabIndex = 5
        Me.rdbOneTime.TabStop = True
        Me.rdbOneTime.Text = "Una vez el día y a la hora :"
        Me.rdbOneTime.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(288, 264)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(136, 32)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancelar"
        Me.btnCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(128, 264)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(136, 32)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "Aceptar"
        Me.btnOk.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.UiGroupBox2)
        Me.UiTabPage2.Key = "tpgConfigure"
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(510, 303)
        Me.UiTabPage2.TabIndex = 1
        Me.UiTabPage2.Text = "Programación Periódica"
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel
        Me.UiGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(510, 303)
        Me.UiGroupBox2.TabIndex = 0
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'Schedule
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(512, 325)
        Me.Controls.Add(Me.tbSchedule)
        Me.Name = "Schedule"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Schedule"
        CType(Me.tbSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbSchedule.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.UiTabPage2.ResumeLayout(False)
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
