Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class frmCopiaEjercPlanDiario
    Inherits Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents FrmOpciones As Engine.UI.Frame
    Friend WithEvents ChkLanzarBatch As Engine.UI.CheckBox
    Friend WithEvents TxtNuevaDescripcion As Engine.UI.TextBox
    Friend WithEvents TxtNuevoEjercicio As Engine.UI.TextBox
    Friend WithEvents LblNuevoEjercicio As Engine.UI.Label
    Friend WithEvents LblNuevaDescripción As Engine.UI.Label
    Friend WithEvents CmdLanzar As Engine.UI.Button
    Friend WithEvents CmdCancelar As Engine.UI.Button
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FrmOpciones = New Engine.UI.Frame
        Me.ChkLanzarBatch = New Engine.UI.CheckBox
        Me.TxtNuevaDescripcion = New Engine.UI.TextBox
        Me.TxtNuevoEjercicio = New Engine.UI.TextBox
        Me.LblNuevoEjercicio = New Engine.UI.Label
        Me.LblNuevaDescripción = New Engine.UI.Label
        Me.CmdLanzar = New Engine.UI.Button
        Me.CmdCancelar = New Engine.UI.Button
        Me.FrmOpciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrmOpciones
        '
        Me.FrmOpciones.Controls.Add(Me.ChkLanzarBatch)
        Me.FrmOpciones.Controls.Add(Me.TxtNuevaDescripcion)
        Me.FrmOpciones.Controls.Add(Me.TxtNuevoEjercicio)
        Me.FrmOpciones.Controls.Add(Me.LblNuevoEjercicio)
        Me.FrmOpciones.Controls.Add(Me.LblNuevaDescripción)
        Me.FrmOpciones.Location = New System.Drawing.Point(8, 8)
        Me.FrmOpciones.Name = "FrmOpciones"
        Me.FrmOpciones.Size = New System.Drawing.Size(377, 161)
        Me.FrmOpciones.TabIndex = 5
        Me.FrmOpciones.TabStop = False
        Me.FrmOpciones.Text = "Opciones de Copia"
        '
        'ChkLanzarBatch
        '
        Me.ChkLanzarBatch.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkLanzarBatch.Location = New System.Drawing.Point(8, 128)
        Me.ChkLanzarBatch.Name = "ChkLanzarBatch"
        Me.ChkLanzarBatch.Size = New System.Drawing.Size(168, 24)
        Me.ChkLanzarBatch.TabIndex = 2
        Me.ChkLanzarBatch.Text = "Lanzar Copia en Batch"
        Me.ChkLanzarBatch.Visible = False
        '
        'TxtNuevaDescripcion
        '
        Me.TxtNuevaDescripcion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNuevaDescripcion.Location = New System.Drawing.Point(8, 72)
        Me.TxtNuevaDescripcion.MaxLength = 100
        Me.TxtNuevaDescripcion.Multiline = True
        Me.TxtNuevaDescripcion.Name = "TxtNuevaDescripcion"
        Me.TxtNuevaDescripcion.Size = New System.Drawing.Size(360, 48)
        Me.TxtNuevaDescripcion.TabIndex = 1
        '
        'TxtNuevoEjercicio
        '
        Me.TxtNuevoEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNuevoEjercicio.Location = New System.Drawing.Point(160, 24)
        Me.TxtNuevoEjercicio.MaxLength = 10
        Me.TxtNuevoEjercicio.Name = "TxtNuevoEjercicio"
        Me.TxtNuevoEjercicio.Size = New System.Drawing.Size(73, 21)
        Me.TxtNuevoEjercicio.TabIndex = 0
        '
        'LblNuevoEjercicio
        '
        Me.LblNuevoEjercicio.Location = New System.Drawing.Point(8, 24)
        Me.LblNuevoEjercicio.Name = "LblNuevoEjercicio"
        Me.LblNuevoEjercicio.Size = New System.Drawing.Size(139, 13)
        Me.LblNuevoEjercicio.TabIndex = 7
        Me.LblNuevoEjercicio.Text = "Nuevo Código Ejercicio"
        Me.LblNuevoEjercicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblNuevaDescripción
        '
        Me.LblNuevaDescripción.Location = New System.Drawing.Point(8, 56)
        Me.LblNuevaDescripción.Name = "LblNuevaDescripción"
        Me.LblNuevaDescripción.Size = New System.Drawing.Size(113, 13)
        Me.LblNuevaDescripción.TabIndex = 6
        Me.LblNuevaDescripción.Text = "Nueva Descripción"
        Me.LblNuevaDescripción.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdLanzar
        '
        Me.CmdLanzar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.CmdLanzar.Location = New System.Drawing.Point(160, 176)
        Me.CmdLanzar.Name = "CmdLanzar"
        Me.CmdLanzar.Size = New System.Drawing.Size(104, 32)
        Me.CmdLanzar.TabIndex = 6
        Me.CmdLanzar.Text = "Lanzar &Copia"
        '
        'CmdCancelar
        '
        Me.CmdCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.CmdCancelar.Location = New System.Drawing.Point(272, 176)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(104, 32)
        Me.CmdCancelar.TabIndex = 7
        Me.CmdCancelar.Text = "&Cancelar"
        '
        'frmCopiaEjercPlanDiario
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(394, 215)
        Me.Controls.Add(Me.FrmOpciones)
        Me.Controls.Add(Me.CmdLanzar)
        Me.Controls.Add(Me.CmdCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCopiaEjercPlanDiario"
        Me.Text = "Copia (Ejercicio, Plan, Diario)"
        Me.FrmOpciones.ResumeLayout(False)
        Me.FrmOpciones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
