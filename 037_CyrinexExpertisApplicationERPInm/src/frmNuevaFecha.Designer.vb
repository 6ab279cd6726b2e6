Partial Class frmNuevaFecha
    Inherits Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents BtnAceptar As Engine.UI.Button
    Friend WithEvents AdvIdEjercicio As Engine.UI.AdvSearch
    Friend WithEvents LblIdEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblIdEjercicio As Engine.UI.UnderLineLabel
    Public WithEvents ClbFecha As Engine.UI.CalendarBox
    Friend WithEvents BtnCancelar As Engine.UI.Button
    Friend WithEvents FrmFecha As Engine.UI.Frame
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents LblTextoFecha As Cyrinex.Expertis.Engine.UI.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.BtnAceptar = New Engine.UI.Button
        Me.AdvIdEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblIdEjercicio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblIdEjercicio = New Engine.UI.Label
        Me.ClbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblTextoFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnCancelar = New Engine.UI.Button
        Me.FrmFecha = New Engine.UI.Frame
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmFecha.SuspendLayout()
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(119, 5)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(85, 30)
        Me.BtnAceptar.TabIndex = 4
        Me.BtnAceptar.Text = "Aceptar"
        '
        'AdvIdEjercicio
        '
        Me.AdvIdEjercicio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEjercicio", Me.ULblIdEjercicio)})
        Me.AdvIdEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdEjercicio.EntityName = "EjercicioContable"
        Me.AdvIdEjercicio.Location = New System.Drawing.Point(86, 58)
        Me.AdvIdEjercicio.Name = "AdvIdEjercicio"
        Me.AdvIdEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.AdvIdEjercicio.Size = New System.Drawing.Size(112, 23)
        Me.AdvIdEjercicio.TabIndex = 2
        Me.AdvIdEjercicio.Visible = False
        '
        'ULblIdEjercicio
        '
        Me.ULblIdEjercicio.Location = New System.Drawing.Point(206, 58)
        Me.ULblIdEjercicio.Name = "ULblIdEjercicio"
        Me.ULblIdEjercicio.Size = New System.Drawing.Size(199, 21)
        Me.ULblIdEjercicio.TabIndex = 5
        Me.ULblIdEjercicio.Visible = False
        '
        'LblIdEjercicio
        '
        Me.LblIdEjercicio.Location = New System.Drawing.Point(6, 58)
        Me.LblIdEjercicio.Name = "LblIdEjercicio"
        Me.LblIdEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.LblIdEjercicio.TabIndex = 4
        Me.LblIdEjercicio.Text = "Ejercicio"
        Me.LblIdEjercicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblIdEjercicio.Visible = False
        '
        'ClbFecha
        '
        Me.ClbFecha.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFecha.Location = New System.Drawing.Point(86, 26)
        Me.ClbFecha.Name = "ClbFecha"
        Me.ClbFecha.Size = New System.Drawing.Size(168, 21)
        Me.ClbFecha.TabIndex = 1
        '
        'LblTextoFecha
        '
        Me.LblTextoFecha.Location = New System.Drawing.Point(6, 26)
        Me.LblTextoFecha.Name = "LblTextoFecha"
        Me.LblTextoFecha.Size = New System.Drawing.Size(70, 13)
        Me.LblTextoFecha.TabIndex = 6
        Me.LblTextoFecha.Text = "Fecha Baja"
        Me.LblTextoFecha.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(210, 5)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(85, 30)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "Cancelar"
        '
        'FrmFecha
        '
        Me.FrmFecha.Controls.Add(Me.LblTextoFecha)
        Me.FrmFecha.Controls.Add(Me.ClbFecha)
        Me.FrmFecha.Controls.Add(Me.AdvIdEjercicio)
        Me.FrmFecha.Controls.Add(Me.ULblIdEjercicio)
        Me.FrmFecha.Controls.Add(Me.LblIdEjercicio)
        Me.FrmFecha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmFecha.Location = New System.Drawing.Point(0, 0)
        Me.FrmFecha.Name = "FrmFecha"
        Me.FrmFecha.Size = New System.Drawing.Size(415, 93)
        Me.FrmFecha.TabIndex = 0
        Me.FrmFecha.TabStop = False
        Me.FrmFecha.Text = "Datos Nueva Fecha"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnAceptar)
        Me.Panel1.Controls.Add(Me.BtnCancelar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 93)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(415, 40)
        Me.Panel1.TabIndex = 3
        '
        'frmNuevaFecha
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(415, 133)
        Me.Controls.Add(Me.FrmFecha)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNuevaFecha"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fecha de Baja"
        Me.FrmFecha.ResumeLayout(False)
        Me.FrmFecha.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
