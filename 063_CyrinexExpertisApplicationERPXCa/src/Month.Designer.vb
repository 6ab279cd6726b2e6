Imports Cyrinex.Expertis.Engine

Partial Class Month
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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

    'NOTA: el siguiente procedimiento es necesario para el Diseñador de Windows Forms
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private WithEvents lblMonth As UI.Label
    Private WithEvents lblYear As UI.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblMonth = New UI.Label
        Me.lblYear = New UI.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblMonth
        '
        Me.lblMonth.AutoSize = False
        Me.lblMonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMonth.Location = New System.Drawing.Point(20, 2)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMonth.Size = New System.Drawing.Size(380, 20)
        Me.lblMonth.TabIndex = 4
        Me.lblMonth.Text = "ENERORRR"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblYear
        '
        Me.lblYear.AutoSize = False
        Me.lblYear.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYear.Location = New System.Drawing.Point(100, 20)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYear.Size = New System.Drawing.Size(220, 20)
        Me.lblYear.TabIndex = 5
        Me.lblYear.Text = "2006"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Month
        '
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.lblMonth)
        Me.Name = "Month"
        Me.Size = New System.Drawing.Size(420, 320)
        Me.ResumeLayout(False)

    End Sub

End Class
