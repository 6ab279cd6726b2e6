Partial Public Class DateFilter
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpDateFilter As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents grpYear As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents vluRelativeYear As Janus.Windows.GridEX.EditControls.ValueListUpDown
    Friend WithEvents vluNumberOfYears As Janus.Windows.GridEX.EditControls.ValueListUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbMode As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnOk As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmbMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents vluNumberOfMonths As Janus.Windows.GridEX.EditControls.ValueListUpDown
    Friend WithEvents chkUseMonth As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents grpMonth As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents vluRelativeMonth As Janus.Windows.GridEX.EditControls.ValueListUpDown
    Friend WithEvents btnQuitar As Janus.Windows.EditControls.UIButton

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpDateFilter = New Janus.Windows.EditControls.UIGroupBox
        Me.btnQuitar = New Janus.Windows.EditControls.UIButton
        Me.chkUseMonth = New Janus.Windows.EditControls.UICheckBox
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.btnOk = New Janus.Windows.EditControls.UIButton
        Me.grpMonth = New Janus.Windows.EditControls.UIGroupBox
        Me.vluRelativeMonth = New Janus.Windows.GridEX.EditControls.ValueListUpDown
        Me.cmbMonth = New Janus.Windows.EditControls.UIComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbMode = New Janus.Windows.EditControls.UIComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.vluNumberOfMonths = New Janus.Windows.GridEX.EditControls.ValueListUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.grpYear = New Janus.Windows.EditControls.UIGroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.vluNumberOfYears = New Janus.Windows.GridEX.EditControls.ValueListUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.vluRelativeYear = New Janus.Windows.GridEX.EditControls.ValueListUpDown
        CType(Me.grpDateFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDateFilter.SuspendLayout()
        CType(Me.grpMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMonth.SuspendLayout()
        CType(Me.grpYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpYear.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDateFilter
        '
        Me.grpDateFilter.BackColor = System.Drawing.SystemColors.Window
        Me.grpDateFilter.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Flat
        Me.grpDateFilter.Controls.Add(Me.btnQuitar)
        Me.grpDateFilter.Controls.Add(Me.chkUseMonth)
        Me.grpDateFilter.Controls.Add(Me.btnCancel)
        Me.grpDateFilter.Controls.Add(Me.btnOk)
        Me.grpDateFilter.Controls.Add(Me.grpMonth)
        Me.grpDateFilter.Controls.Add(Me.grpYear)
        Me.grpDateFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpDateFilter.Location = New System.Drawing.Point(0, 0)
        Me.grpDateFilter.Name = "grpDateFilter"
        Me.grpDateFilter.Size = New System.Drawing.Size(402, 240)
        Me.grpDateFilter.TabIndex = 0
        Me.grpDateFilter.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'btnQuitar
        '
        Me.btnQuitar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnQuitar.Location = New System.Drawing.Point(9, 203)
        Me.btnQuitar.Name = "btnQuitar"
        Me.btnQuitar.Size = New System.Drawing.Size(88, 29)
        Me.btnQuitar.TabIndex = 5
        Me.btnQuitar.Text = "Quitar"
        Me.btnQuitar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkUseMonth
        '
        Me.chkUseMonth.BackColor = System.Drawing.Color.Transparent
        Me.chkUseMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseMonth.Location = New System.Drawing.Point(10, 79)
        Me.chkUseMonth.Name = "chkUseMonth"
        Me.chkUseMonth.Size = New System.Drawing.Size(275, 24)
        Me.chkUseMonth.TabIndex = 4
        Me.chkUseMonth.Text = "Utilizar Rango de Meses"
        Me.chkUseMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(305, 203)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 29)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancelar"
        Me.btnCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(208, 203)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(88, 29)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "Aceptar"
        Me.btnOk.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'grpMonth
        '
        Me.grpMonth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMonth.BackColor = System.Drawing.Color.Transparent
        Me.grpMonth.Controls.Add(Me.vluRelativeMonth)
        Me.grpMonth.Controls.Add(Me.cmbMonth)
        Me.grpMonth.Controls.Add(Me.Label5)
        Me.grpMonth.Controls.Add(Me.cmbMode)
        Me.grpMonth.Controls.Add(Me.Label3)
        Me.grpMonth.Controls.Add(Me.vluNumberOfMonths)
        Me.grpMonth.Controls.Add(Me.Label4)
        Me.grpMonth.Enabled = False
        Me.grpMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMonth.Location = New System.Drawing.Point(9, 104)
        Me.grpMonth.Name = "grpMonth"
        Me.grpMonth.Size = New System.Drawing.Size(383, 91)
        Me.grpMonth.TabIndex = 1
        Me.grpMonth.Text = "Rango de Meses"
        Me.grpMonth.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'vluRelativeMonth
        '
        Me.vluRelativeMonth.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.vluRelativeMonth.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.vluRelativeMonth.Location = New System.Drawing.Point(63, 59)
        Me.vluRelativeMonth.Name = "vluRelativeMonth"
        Me.vluRelativeMonth.Size = New System.Drawing.Size(174, 22)
        Me.vluRelativeMonth.TabIndex = 12
        Me.vluRelativeMonth.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.vluRelativeMonth.UpDownStyle = Janus.Windows.GridEX.UpDownStyle.AllowUpDown
        Me.vluRelativeMonth.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cmbMonth
        '
        Me.cmbMonth.Location = New System.Drawing.Point(63, 59)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.SelectInDataSource = True
        Me.cmbMonth.Size = New System.Drawing.Size(174, 22)
        Me.cmbMonth.TabIndex = 11
        Me.cmbMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Modo :"
        '
        'cmbMode
        '
        Me.cmbMode.Location = New System.Drawing.Point(63, 26)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(174, 22)
        Me.cmbMode.TabIndex = 9
        Me.cmbMode.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(241, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Periodo :"
        '
        'vluNumberOfMonths
        '
        Me.vluNumberOfMonths.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.vluNumberOfMonths.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.vluNumberOfMonths.Location = New System.Drawing.Point(305, 60)
        Me.vluNumberOfMonths.Name = "vluNumberOfMonths"
        Me.vluNumberOfMonths.Size = New System.Drawing.Size(72, 22)
        Me.vluNumberOfMonths.TabIndex = 7
        Me.vluNumberOfMonths.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.vluNumberOfMonths.UpDownStyle = Janus.Windows.GridEX.UpDownStyle.AllowUpDown
        Me.vluNumberOfMonths.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(7, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Mes :"
        '
        'grpYear
        '
        Me.grpYear.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpYear.BackColor = System.Drawing.Color.Transparent
        Me.grpYear.Controls.Add(Me.Label2)
        Me.grpYear.Controls.Add(Me.vluNumberOfYears)
        Me.grpYear.Controls.Add(Me.Label1)
        Me.grpYear.Controls.Add(Me.vluRelativeYear)
        Me.grpYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpYear.Location = New System.Drawing.Point(8, 13)
        Me.grpYear.Name = "grpYear"
        Me.grpYear.Size = New System.Drawing.Size(384, 56)
        Me.grpYear.TabIndex = 0
        Me.grpYear.Text = "Rango de Años"
        Me.grpYear.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(241, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Periodo :"
        '
        'vluNumberOfYears
        '
        Me.vluNumberOfYears.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.vluNumberOfYears.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.vluNumberOfYears.Location = New System.Drawing.Point(306, 25)
        Me.vluNumberOfYears.Name = "vluNumberOfYears"
        Me.vluNumberOfYears.Size = New System.Drawing.Size(72, 22)
        Me.vluNumberOfYears.TabIndex = 7
        Me.vluNumberOfYears.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.vluNumberOfYears.UpDownStyle = Janus.Windows.GridEX.UpDownStyle.AllowUpDown
        Me.vluNumberOfYears.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Año realtivo :"
        '
        'vluRelativeYear
        '
        Me.vluRelativeYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.vluRelativeYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.vluRelativeYear.Location = New System.Drawing.Point(99, 25)
        Me.vluRelativeYear.Name = "vluRelativeYear"
        Me.vluRelativeYear.Size = New System.Drawing.Size(139, 22)
        Me.vluRelativeYear.TabIndex = 5
        Me.vluRelativeYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.vluRelativeYear.UpDownStyle = Janus.Windows.GridEX.UpDownStyle.AllowUpDown
        Me.vluRelativeYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'DateFilter
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(402, 240)
        Me.Controls.Add(Me.grpDateFilter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "DateFilter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración de fechas dinámicas"
        CType(Me.grpDateFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDateFilter.ResumeLayout(False)
        CType(Me.grpMonth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMonth.ResumeLayout(False)
        CType(Me.grpYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpYear.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
