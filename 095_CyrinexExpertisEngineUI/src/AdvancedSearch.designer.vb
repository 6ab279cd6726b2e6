Option Explicit On
Option Strict On
Partial Class AdvancedSearch
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents AdvancedSearchUtility1 As Cyrinex.Expertis.Engine.UI.AdvancedSearchUtility

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.AdvancedSearchUtility1 = New Cyrinex.Expertis.Engine.UI.AdvancedSearchUtility
        Me.SuspendLayout()
        '
        'AdvancedSearchUtility1
        '
        Me.AdvancedSearchUtility1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdvancedSearchUtility1.Location = New System.Drawing.Point(0, 0)
        Me.AdvancedSearchUtility1.Name = "AdvancedSearchUtility1"
        Me.AdvancedSearchUtility1.Size = New System.Drawing.Size(512, 397)
        Me.AdvancedSearchUtility1.TabIndex = 0
        '
        'AdvancedSearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(512, 397)
        Me.Controls.Add(Me.AdvancedSearchUtility1)
        Me.KeyPreview = True
        Me.Name = "AdvancedSearch"
        Me.Text = "AdvancedSearch"
        Me.ResumeLayout(False)

    End Sub

End Class
