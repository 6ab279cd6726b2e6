<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class usrResultadoTestReglas
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents rejillaResultado As System.Windows.Forms.DataGridView
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.rejillaResultado = New System.Windows.Forms.DataGridView()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.rejillaResultado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rejillaResultado
        '
        Me.rejillaResultado.AllowUserToAddRows = False
        Me.rejillaResultado.AllowUserToDeleteRows = False
        Me.rejillaResultado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rejillaResultado.Location = New System.Drawing.Point(0, 0)
        Me.rejillaResultado.MultiSelect = False
        Me.rejillaResultado.Name = "rejillaResultado"
        Me.rejillaResultado.ReadOnly = True
        Me.rejillaResultado.RowHeadersVisible = False
        Me.rejillaResultado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.rejillaResultado.Size = New System.Drawing.Size(656, 360)
        Me.rejillaResultado.TabIndex = 1
        '
        'usrResultadoTestReglas
        '
        Me.Controls.Add(Me.rejillaResultado)
        Me.Name = "usrResultadoTestReglas"
        Me.Size = New System.Drawing.Size(656, 360)
        CType(Me.rejillaResultado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
