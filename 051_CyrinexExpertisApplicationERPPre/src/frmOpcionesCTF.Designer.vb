Partial Class frmOpcionesCTF
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    Friend WithEvents frmLineal As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frmGen As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents rbLineal As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbHistorico As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents l12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents l11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents l10 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents l9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents l8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents l7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents l6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents l5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents l4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents l3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents l2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents l1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Proporcional As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents m11 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents m10 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents m9 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents m8 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents m7 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents m6 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents m5 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents m4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents m3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents m2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents m1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents m0 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.frmLineal = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Proporcional = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.m11 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.m10 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.m9 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.m8 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.m7 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.m6 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.m5 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.m4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.m3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.m2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.m1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.m0 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.l12 = New Cyrinex.Expertis.Engine.UI.Label
        Me.l11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.l10 = New Cyrinex.Expertis.Engine.UI.Label
        Me.l9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.l8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.l7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.l6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.l5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.l4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.l3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.l2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.l1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.frmGen = New Cyrinex.Expertis.Engine.UI.Frame
        Me.rbHistorico = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbLineal = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.frmLineal.SuspendLayout()
        Me.frmGen.SuspendLayout()
        Me.SuspendLayout()
        '
        'frmLineal
        '
        Me.frmLineal.Controls.Add(Me.Proporcional)
        Me.frmLineal.Controls.Add(Me.m11)
        Me.frmLineal.Controls.Add(Me.m10)
        Me.frmLineal.Controls.Add(Me.m9)
        Me.frmLineal.Controls.Add(Me.m8)
        Me.frmLineal.Controls.Add(Me.m7)
        Me.frmLineal.Controls.Add(Me.m6)
        Me.frmLineal.Controls.Add(Me.m5)
        Me.frmLineal.Controls.Add(Me.m4)
        Me.frmLineal.Controls.Add(Me.m3)
        Me.frmLineal.Controls.Add(Me.m2)
        Me.frmLineal.Controls.Add(Me.m1)
        Me.frmLineal.Controls.Add(Me.m0)
        Me.frmLineal.Controls.Add(Me.l12)
        Me.frmLineal.Controls.Add(Me.l11)
        Me.frmLineal.Controls.Add(Me.l10)
        Me.frmLineal.Controls.Add(Me.l9)
        Me.frmLineal.Controls.Add(Me.l8)
        Me.frmLineal.Controls.Add(Me.l7)
        Me.frmLineal.Controls.Add(Me.l6)
        Me.frmLineal.Controls.Add(Me.l5)
        Me.frmLineal.Controls.Add(Me.l4)
        Me.frmLineal.Controls.Add(Me.l3)
        Me.frmLineal.Controls.Add(Me.l2)
        Me.frmLineal.Controls.Add(Me.l1)
        Me.frmLineal.Location = New System.Drawing.Point(0, 64)
        Me.frmLineal.Name = "frmLineal"
        Me.frmLineal.Size = New System.Drawing.Size(280, 192)
        Me.frmLineal.TabIndex = 0
        Me.frmLineal.TabStop = False
        Me.frmLineal.Text = "Lineal"
        '
        'Proporcional
        '
        Me.Proporcional.Location = New System.Drawing.Point(16, 16)
        Me.Proporcional.Name = "Proporcional"
        Me.Proporcional.Size = New System.Drawing.Size(114, 16)
        Me.Proporcional.TabIndex = 0
        Me.Proporcional.Text = "% Proporcional"
        '
        'm11
        '
        Me.m11.DisabledBackColor = System.Drawing.Color.White
        Me.m11.Location = New System.Drawing.Point(216, 160)
        Me.m11.Name = "m11"
        Me.m11.Size = New System.Drawing.Size(48, 21)
        Me.m11.TabIndex = 12
        '
        'm10
        '
        Me.m10.DisabledBackColor = System.Drawing.Color.White
        Me.m10.Location = New System.Drawing.Point(216, 136)
        Me.m10.Name = "m10"
        Me.m10.Size = New System.Drawing.Size(48, 21)
        Me.m10.TabIndex = 11
        '
        'm9
        '
        Me.m9.DisabledBackColor = System.Drawing.Color.White
        Me.m9.Location = New System.Drawing.Point(216, 112)
        Me.m9.Name = "m9"
        Me.m9.Size = New System.Drawing.Size(48, 21)
        Me.m9.TabIndex = 10
        '
        'm8
        '
        Me.m8.DisabledBackColor = System.Drawing.Color.White
        Me.m8.Location = New System.Drawing.Point(216, 88)
        Me.m8.Name = "m8"
        Me.m8.Size = New System.Drawing.Size(48, 21)
        Me.m8.TabIndex = 9
        '
        'm7
        '
        Me.m7.DisabledBackColor = System.Drawing.Color.White
        Me.m7.Location = New System.Drawing.Point(216, 64)
        Me.m7.Name = "m7"
        Me.m7.Size = New System.Drawing.Size(48, 21)
        Me.m7.TabIndex = 8
        '
        'm6
        '
        Me.m6.DisabledBackColor = System.Drawing.Color.White
        Me.m6.Location = New System.Drawing.Point(216, 40)
        Me.m6.Name = "m6"
        Me.m6.Size = New System.Drawing.Size(48, 21)
        Me.m6.TabIndex = 7
        '
        'm5
        '
        Me.m5.DisabledBackColor = System.Drawing.Color.White
        Me.m5.Location = New System.Drawing.Point(72, 160)
        Me.m5.Name = "m5"
        Me.m5.Size = New System.Drawing.Size(48, 21)
        Me.m5.TabIndex = 6
        '
        'm4
        '
        Me.m4.DisabledBackColor = System.Drawing.Color.White
        Me.m4.Location = New System.Drawing.Point(72, 136)
        Me.m4.Name = "m4"
        Me.m4.Size = New System.Drawing.Size(48, 21)
        Me.m4.TabIndex = 5
        '
        'm3
        '
        Me.m3.DisabledBackColor = System.Drawing.Color.White
        Me.m3.Location = New System.Drawing.Point(72, 112)
        Me.m3.Name = "m3"
        Me.m3.Size = New System.Drawing.Size(48, 21)
        Me.m3.TabIndex = 4
        '
        'm2
        '
        Me.m2.DisabledBackColor = System.Drawing.Color.White
        Me.m2.Location = New System.Drawing.Point(72, 88)
        Me.m2.Name = "m2"
        Me.m2.Size = New System.Drawing.Size(48, 21)
        Me.m2.TabIndex = 3
        '
        'm1
        '
        Me.m1.DisabledBackColor = System.Drawing.Color.White
        Me.m1.Location = New System.Drawing.Point(72, 64)
        Me.m1.Name = "m1"
        Me.m1.Size = New System.Drawing.Size(48, 21)
        Me.m1.TabIndex = 2
        '
        'm0
        '
        Me.m0.DisabledBackColor = System.Drawing.Color.White
        Me.m0.Location = New System.Drawing.Point(72, 40)
        Me.m0.Name = "m0"
        Me.m0.Size = New System.Drawing.Size(48, 21)
        Me.m0.TabIndex = 1
        '
        'l12
        '
        Me.l12.Location = New System.Drawing.Point(136, 160)
        Me.l12.Name = "l12"
        Me.l12.Size = New System.Drawing.Size(65, 13)
        Me.l12.TabIndex = 11
        Me.l12.Text = "Diciembre"
        '
        'l11
        '
        Me.l11.Location = New System.Drawing.Point(136, 136)
        Me.l11.Name = "l11"
        Me.l11.Size = New System.Drawing.Size(69, 13)
        Me.l11.TabIndex = 10
        Me.l11.Text = "Noviembre"
        '
        'l10
        '
        Me.l10.Location = New System.Drawing.Point(136, 112)
        Me.l10.Name = "l10"
        Me.l10.Size = New System.Drawing.Size(52, 13)
        Me.l10.TabIndex = 9
        Me.l10.Text = "Octubre"
        '
        'l9
        '
        Me.l9.Location = New System.Drawing.Point(136, 88)
        Me.l9.Name = "l9"
        Me.l9.Size = New System.Drawing.Size(73, 13)
        Me.l9.TabIndex = 8
        Me.l9.Text = "Septiembre"
        '
        'l8
        '
        Me.l8.Location = New System.Drawing.Point(136, 64)
        Me.l8.Name = "l8"
        Me.l8.Size = New System.Drawing.Size(46, 13)
        Me.l8.TabIndex = 7
        Me.l8.Text = "Agosto"
        '
        'l7
        '
        Me.l7.Location = New System.Drawing.Point(136, 40)
        Me.l7.Name = "l7"
        Me.l7.Size = New System.Drawing.Size(32, 13)
        Me.l7.TabIndex = 6
        Me.l7.Text = "Julio"
        '
        'l6
        '
        Me.l6.Location = New System.Drawing.Point(16, 160)
        Me.l6.Name = "l6"
        Me.l6.Size = New System.Drawing.Size(36, 13)
        Me.l6.TabIndex = 5
        Me.l6.Text = "Junio"
        '
        'l5
        '
        Me.l5.Location = New System.Drawing.Point(16, 136)
        Me.l5.Name = "l5"
        Me.l5.Size = New System.Drawing.Size(37, 13)
        Me.l5.TabIndex = 4
        Me.l5.Text = "Mayo"
        '
        'l4
        '
        Me.l4.Location = New System.Drawing.Point(16, 112)
        Me.l4.Name = "l4"
        Me.l4.Size = New System.Drawing.Size(33, 13)
        Me.l4.TabIndex = 3
        Me.l4.Text = "Abril"
        '
        'l3
        '
        Me.l3.Location = New System.Drawing.Point(16, 88)
        Me.l3.Name = "l3"
        Me.l3.Size = New System.Drawing.Size(41, 13)
        Me.l3.TabIndex = 2
        Me.l3.Text = "Marzo"
        '
        'l2
        '
        Me.l2.Location = New System.Drawing.Point(16, 64)
        Me.l2.Name = "l2"
        Me.l2.Size = New System.Drawing.Size(51, 13)
        Me.l2.TabIndex = 1
        Me.l2.Text = "Febrero"
        '
        'l1
        '
        Me.l1.Location = New System.Drawing.Point(15, 43)
        Me.l1.Name = "l1"
        Me.l1.Size = New System.Drawing.Size(40, 13)
        Me.l1.TabIndex = 0
        Me.l1.Text = "Enero"
        '
        'frmGen
        '
        Me.frmGen.Controls.Add(Me.rbHistorico)
        Me.frmGen.Controls.Add(Me.rbLineal)
        Me.frmGen.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmGen.Location = New System.Drawing.Point(0, 0)
        Me.frmGen.Name = "frmGen"
        Me.frmGen.Size = New System.Drawing.Size(282, 56)
        Me.frmGen.TabIndex = 1
        Me.frmGen.TabStop = False
        Me.frmGen.Text = "Generales"
        '
        'rbHistorico
        '
        Me.rbHistorico.Location = New System.Drawing.Point(200, 24)
        Me.rbHistorico.Name = "rbHistorico"
        Me.rbHistorico.Size = New System.Drawing.Size(80, 24)
        Me.rbHistorico.TabIndex = 1
        Me.rbHistorico.Text = "Historico"
        '
        'rbLineal
        '
        Me.rbLineal.Location = New System.Drawing.Point(16, 24)
        Me.rbLineal.Name = "rbLineal"
        Me.rbLineal.Size = New System.Drawing.Size(72, 24)
        Me.rbLineal.TabIndex = 0
        Me.rbLineal.Text = "Lineal"
        '
        'frmOpcionesCTF
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(282, 263)
        Me.Controls.Add(Me.frmGen)
        Me.Controls.Add(Me.frmLineal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpcionesCTF"
        Me.frmLineal.ResumeLayout(False)
        Me.frmLineal.PerformLayout()
        Me.frmGen.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
