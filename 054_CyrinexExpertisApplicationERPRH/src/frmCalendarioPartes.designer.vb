Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalendarioPartes
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Protected WithEvents CldPartes As XCalendar.Calendar
    Protected WithEvents FrmOperario As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents FrmPartes As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents LblOperario As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ULblIDOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected WithEvents ULblDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    ' NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    ' Se puede modificar usando el Diseñador de Windows Forms.  
    ' No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FrmOperario = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblIDOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmPartes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CldPartes = New Cyrinex.Expertis.Application.ERP.XCalendar.Calendar
        Me.FrmOperario.SuspendLayout()
        Me.FrmPartes.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrmOperario
        '
        Me.FrmOperario.Controls.Add(Me.ULblDescOperario)
        Me.FrmOperario.Controls.Add(Me.ULblIDOperario)
        Me.FrmOperario.Controls.Add(Me.LblOperario)
        Me.FrmOperario.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmOperario.Location = New System.Drawing.Point(0, 0)
        Me.FrmOperario.Name = "FrmOperario"
        Me.FrmOperario.Size = New System.Drawing.Size(834, 56)
        Me.FrmOperario.TabIndex = 0
        Me.FrmOperario.TabStop = False
        Me.FrmOperario.Text = "Operario"
        '
        'ULblDescOperario
        '
        Me.ULblDescOperario.Location = New System.Drawing.Point(232, 24)
        Me.ULblDescOperario.Name = "ULblDescOperario"
        Me.ULblDescOperario.Size = New System.Drawing.Size(592, 23)
        Me.ULblDescOperario.TabIndex = 2
        '
        'ULblIDOperario
        '
        Me.ULblIDOperario.Location = New System.Drawing.Point(72, 24)
        Me.ULblIDOperario.Name = "ULblIDOperario"
        Me.ULblIDOperario.Size = New System.Drawing.Size(152, 23)
        Me.ULblIDOperario.TabIndex = 1
        '
        'LblOperario
        '
        Me.LblOperario.Location = New System.Drawing.Point(8, 24)
        Me.LblOperario.Name = "LblOperario"
        Me.LblOperario.Size = New System.Drawing.Size(53, 17)
        Me.LblOperario.TabIndex = 0
        Me.LblOperario.Text = "Operario"
        Me.LblOperario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmPartes
        '
        Me.FrmPartes.Controls.Add(Me.CldPartes)
        Me.FrmPartes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPartes.Location = New System.Drawing.Point(0, 56)
        Me.FrmPartes.Name = "FrmPartes"
        Me.FrmPartes.Size = New System.Drawing.Size(834, 543)
        Me.FrmPartes.TabIndex = 1
        Me.FrmPartes.TabStop = False
        Me.FrmPartes.Text = "Partes"
        '
        'CldPartes
        '
        Me.CldPartes.AttributeTypeFieldName = "IDTipoIT"
        Me.CldPartes.ColorFieldName = "Color"
        Me.CldPartes.Cursor = System.Windows.Forms.Cursors.Default
        Me.CldPartes.DateFieldName = "FechaIT"
        Me.CldPartes.DayBorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.CldPartes.DayColor = System.Drawing.Color.White
        Me.CldPartes.DayTextForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CldPartes.DayTypeFieldName = "IDTipoDia"
        Me.CldPartes.DescFieldName = "DescTipoIT"
        Me.CldPartes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CldPartes.dsAttributes = Nothing
        Me.CldPartes.dsCalendar = Nothing
        Me.CldPartes.IDFieldName = "IDTipoIT"
        Me.CldPartes.KeyFieldName = "IDOperario"
        Me.CldPartes.Location = New System.Drawing.Point(3, 17)
        Me.CldPartes.MonthCountView = Cyrinex.Expertis.Application.ERP.XCalendar.General.enMenuActionVer.ver6Meses
        Me.CldPartes.MonthHeaderTextForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CldPartes.Name = "CldPartes"
        Me.CldPartes.NormalAttributeColor = System.Drawing.Color.White
        Me.CldPartes.SelectedDayColor = System.Drawing.Color.White
        Me.CldPartes.Size = New System.Drawing.Size(828, 523)
        Me.CldPartes.TabIndex = 0
        Me.CldPartes.usrAttributesText = "I.T."
        '
        'frmCalendarioPartes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(834, 599)
        Me.Controls.Add(Me.FrmPartes)
        Me.Controls.Add(Me.FrmOperario)
        Me.HelpButton = False
        Me.MinimizeBox = False
        Me.Name = "frmCalendarioPartes"
        Me.NavigationFields = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calendario Partes de Baja"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.FrmOperario.ResumeLayout(False)
        Me.FrmPartes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
