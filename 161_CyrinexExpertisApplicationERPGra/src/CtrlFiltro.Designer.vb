<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlFiltro
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.FrmFiltro = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblCampo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtFiltro = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.NtbFiltro = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ClbFiltro = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ChkFiltro = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.AdvFiltro = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FrmFiltro.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrmFiltro
        '
        Me.FrmFiltro.Controls.Add(Me.LblCampo)
        Me.FrmFiltro.Controls.Add(Me.AdvFiltro)
        Me.FrmFiltro.Controls.Add(Me.ChkFiltro)
        Me.FrmFiltro.Controls.Add(Me.ClbFiltro)
        Me.FrmFiltro.Controls.Add(Me.NtbFiltro)
        Me.FrmFiltro.Controls.Add(Me.TxtFiltro)
        Me.FrmFiltro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmFiltro.Location = New System.Drawing.Point(0, 0)
        Me.FrmFiltro.Name = "FrmFiltro"
        Me.FrmFiltro.Size = New System.Drawing.Size(439, 48)
        Me.FrmFiltro.TabIndex = 0
        Me.FrmFiltro.TabStop = False
        Me.FrmFiltro.Text = "Filtro Gráfico:"
        '
        'LblCampo
        '
        Me.LblCampo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblCampo.AutoSize = False
        Me.LblCampo.Location = New System.Drawing.Point(6, 17)
        Me.LblCampo.Name = "LblCampo"
        Me.LblCampo.Size = New System.Drawing.Size(201, 23)
        Me.LblCampo.TabIndex = 6
        Me.LblCampo.Text = "Label1"
        '
        'TxtFiltro
        '
        Me.TxtFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtFiltro.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFiltro.Location = New System.Drawing.Point(213, 17)
        Me.TxtFiltro.Name = "TxtFiltro"
        Me.TxtFiltro.Size = New System.Drawing.Size(217, 21)
        Me.TxtFiltro.TabIndex = 5
        '
        'NtbFiltro
        '
        Me.NtbFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NtbFiltro.DisabledBackColor = System.Drawing.Color.White
        Me.NtbFiltro.Location = New System.Drawing.Point(213, 17)
        Me.NtbFiltro.Name = "NtbFiltro"
        Me.NtbFiltro.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbFiltro.Size = New System.Drawing.Size(217, 21)
        Me.NtbFiltro.TabIndex = 4
        '
        'ClbFiltro
        '
        Me.ClbFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ClbFiltro.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFiltro.Location = New System.Drawing.Point(213, 17)
        Me.ClbFiltro.Name = "ClbFiltro"
        Me.ClbFiltro.Size = New System.Drawing.Size(217, 21)
        Me.ClbFiltro.TabIndex = 3
        '
        'ChkFiltro
        '
        Me.ChkFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkFiltro.Location = New System.Drawing.Point(213, 16)
        Me.ChkFiltro.Name = "ChkFiltro"
        Me.ChkFiltro.Size = New System.Drawing.Size(26, 23)
        Me.ChkFiltro.TabIndex = 2
        '
        'AdvFiltro
        '
        Me.AdvFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AdvFiltro.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFiltro.Location = New System.Drawing.Point(213, 17)
        Me.AdvFiltro.Name = "AdvFiltro"
        Me.AdvFiltro.Size = New System.Drawing.Size(217, 23)
        Me.AdvFiltro.TabIndex = 1
        '
        'CtrlFiltro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FrmFiltro)
        Me.Name = "CtrlFiltro"
        Me.Size = New System.Drawing.Size(439, 48)
        Me.FrmFiltro.ResumeLayout(False)
        Me.FrmFiltro.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmFiltro As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents AdvFiltro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents TxtFiltro As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents NtbFiltro As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ClbFiltro As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ChkFiltro As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents LblCampo As Cyrinex.Expertis.Engine.UI.Label

End Class
