Option Compare Text
Option Strict On
Option Explicit On 
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRevision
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
    Friend WithEvents LblRevision As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaRevision As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblRealizado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtRevision As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ClbFechaRevision As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblRevision = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaRevision = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblRealizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TxtRevision = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ClbFechaRevision = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ulbDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.SuspendLayout()
        '
        'LblRevision
        '
        Me.LblRevision.Location = New System.Drawing.Point(8, 8)
        Me.LblRevision.Name = "LblRevision"
        Me.LblRevision.Size = New System.Drawing.Size(52, 17)
        Me.LblRevision.TabIndex = 0
        Me.LblRevision.Text = "Revisión"
        Me.LblRevision.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaRevision
        '
        Me.LblFechaRevision.Location = New System.Drawing.Point(8, 32)
        Me.LblFechaRevision.Name = "LblFechaRevision"
        Me.LblFechaRevision.Size = New System.Drawing.Size(89, 17)
        Me.LblFechaRevision.TabIndex = 1
        Me.LblFechaRevision.Text = "Fecha Revisión"
        Me.LblFechaRevision.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRealizado
        '
        Me.LblRealizado.Location = New System.Drawing.Point(8, 56)
        Me.LblRealizado.Name = "LblRealizado"
        Me.LblRealizado.Size = New System.Drawing.Size(81, 17)
        Me.LblRealizado.TabIndex = 2
        Me.LblRealizado.Text = "Realizado por"
        '
        'AdvOperario
        '
        Me.AdvOperario.DisplayField = "IDOperario"
        Me.AdvOperario.EntityName = "Operario"
        Me.AdvOperario.Location = New System.Drawing.Point(112, 56)
        Me.AdvOperario.Name = "AdvOperario"
        Me.AdvOperario.PrimaryDataFields = "IDOperario"
        Me.AdvOperario.SecondaryDataFields = "IDOperario"
        Me.AdvOperario.Size = New System.Drawing.Size(104, 21)
        Me.AdvOperario.TabIndex = 2
        Me.AdvOperario.ViewName = "tbMaestroOperario"
        '
        'TxtRevision
        '
        Me.TxtRevision.Location = New System.Drawing.Point(112, 8)
        Me.TxtRevision.Name = "TxtRevision"
        Me.TxtRevision.Size = New System.Drawing.Size(104, 21)
        Me.TxtRevision.TabIndex = 0
        '
        'ClbFechaRevision
        '
        Me.ClbFechaRevision.Location = New System.Drawing.Point(112, 32)
        Me.ClbFechaRevision.Name = "ClbFechaRevision"
        Me.ClbFechaRevision.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaRevision.TabIndex = 1
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(96, 88)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(96, 32)
        Me.BtnAceptar.TabIndex = 3
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(208, 88)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(96, 32)
        Me.BtnCancelar.TabIndex = 4
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'ulbDescOperario
        '
        Me.TryDataBinding(Me.ulbDescOperario, New System.Windows.Forms.Binding("Text", Me.AdvOperario, "DescOperario"))
        Me.ulbDescOperario.Location = New System.Drawing.Point(224, 56)
        Me.ulbDescOperario.Name = "ulbDescOperario"
        Me.ulbDescOperario.Size = New System.Drawing.Size(168, 23)
        Me.ulbDescOperario.TabIndex = 9
        '
        'FrmRevision
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(400, 127)
        Me.Controls.Add(Me.ulbDescOperario)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.ClbFechaRevision)
        Me.Controls.Add(Me.TxtRevision)
        Me.Controls.Add(Me.AdvOperario)
        Me.Controls.Add(Me.LblRealizado)
        Me.Controls.Add(Me.LblFechaRevision)
        Me.Controls.Add(Me.LblRevision)
        Me.EntityName = "Operario"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRevision"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.ViewName = "tbMaestroOperario"
        Me.ResumeLayout(False)

    End Sub

End Class
