Partial Class frmArticuloFinal
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    Friend WithEvents CmdOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents AdvArticuloFinal As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblArticuloFinal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPrompt As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulArticuloFinal As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CmdOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblPrompt = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticuloFinal = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulArticuloFinal = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblArticuloFinal = New Cyrinex.Expertis.Engine.UI.Label
        Me.SuspendLayout()
        '
        'CmdOk
        '
        Me.CmdOk.Location = New System.Drawing.Point(112, 128)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(96, 32)
        Me.CmdOk.TabIndex = 0
        Me.CmdOk.Text = "Aceptar"
        '
        'CmdCancel
        '
        Me.CmdCancel.Location = New System.Drawing.Point(216, 128)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(96, 32)
        Me.CmdCancel.TabIndex = 1
        Me.CmdCancel.Text = "Cancelar"
        '
        'LblPrompt
        '
        Me.LblPrompt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPrompt.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblPrompt.Location = New System.Drawing.Point(0, 0)
        Me.LblPrompt.Name = "LblPrompt"
        Me.LblPrompt.Size = New System.Drawing.Size(424, 64)
        Me.LblPrompt.TabIndex = 2
        '
        'AdvArticuloFinal
        '
        Me.AdvArticuloFinal.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ulArticuloFinal)})
        Me.AdvArticuloFinal.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloFinal.EntityName = "Articulo"
        Me.AdvArticuloFinal.Location = New System.Drawing.Point(88, 88)
        Me.AdvArticuloFinal.Name = "AdvArticuloFinal"
        Me.AdvArticuloFinal.PrimaryDataFields = "IDArticulo"
        Me.AdvArticuloFinal.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloFinal.Size = New System.Drawing.Size(112, 23)
        Me.AdvArticuloFinal.TabIndex = 2
        Me.AdvArticuloFinal.ViewName = "tbmaestroarticulo"
        '
        'ulArticuloFinal
        '
        Me.ulArticuloFinal.Location = New System.Drawing.Point(208, 88)
        Me.ulArticuloFinal.Name = "ulArticuloFinal"
        Me.ulArticuloFinal.Size = New System.Drawing.Size(208, 24)
        Me.ulArticuloFinal.TabIndex = 4
        '
        'LblArticuloFinal
        '
        Me.LblArticuloFinal.Location = New System.Drawing.Point(8, 88)
        Me.LblArticuloFinal.Name = "LblArticuloFinal"
        Me.LblArticuloFinal.Size = New System.Drawing.Size(80, 13)
        Me.LblArticuloFinal.TabIndex = 3
        Me.LblArticuloFinal.Text = "Artículo Final"
        Me.LblArticuloFinal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmArticuloFinal
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(424, 168)
        Me.Controls.Add(Me.CmdOk)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.LblPrompt)
        Me.Controls.Add(Me.LblArticuloFinal)
        Me.Controls.Add(Me.ulArticuloFinal)
        Me.Controls.Add(Me.AdvArticuloFinal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArticuloFinal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleccionar el artículo final"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
