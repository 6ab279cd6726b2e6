<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResponsableBloqueo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescOperario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiIDOperarioBloqueo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FwiIDOperarioBloqueo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.txtDescOperario = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.SuspendLayout()
        '
        'FwiIDOperarioBloqueo
        '
        Me.FwiIDOperarioBloqueo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.txtDescOperario)})
        Me.FwiIDOperarioBloqueo.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDOperarioBloqueo.EntityName = "Operario"
        Me.FwiIDOperarioBloqueo.Location = New System.Drawing.Point(16, 40)
        Me.FwiIDOperarioBloqueo.Name = "FwiIDOperarioBloqueo"
        Me.FwiIDOperarioBloqueo.SecondaryDataFields = "IDOperario"
        Me.FwiIDOperarioBloqueo.Size = New System.Drawing.Size(128, 23)
        Me.FwiIDOperarioBloqueo.TabIndex = 59
        '
        'txtDescOperario
        '
        Me.txtDescOperario.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescOperario.Location = New System.Drawing.Point(150, 40)
        Me.txtDescOperario.Name = "txtDescOperario"
        Me.txtDescOperario.Size = New System.Drawing.Size(362, 21)
        Me.txtDescOperario.TabIndex = 62
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 13)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "Responsable Bloqueo"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(268, 73)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(104, 32)
        Me.cmbCancelar.TabIndex = 66
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(156, 73)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(104, 32)
        Me.cmbAceptar.TabIndex = 65
        Me.cmbAceptar.Text = "Aceptar"
        '
        'frmResponsableBloqueo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(597, 109)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.txtDescOperario)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FwiIDOperarioBloqueo)
        Me.Name = "frmResponsableBloqueo"
        Me.Text = "Seleccione la Persona Responsable del Bloqueo de los Clientes seleccionados."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
