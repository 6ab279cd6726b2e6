Partial Class frmLanzarCosteUnitarioInicial
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Fecha As Expertis.Engine.UI.CalendarBox
    Friend WithEvents FwiCoste As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private Sub InitializeComponent()
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.Fecha = New Expertis.Engine.UI.CalendarBox()
        Me.FwiCoste = New Expertis.Engine.UI.NumericTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(207, 65)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(104, 40)
        Me.btnCancelar.TabIndex = 4
        Me.btnCancelar.Text = "Cancelar"
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(92, 65)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(104, 40)
        Me.btnAceptar.TabIndex = 3
        Me.btnAceptar.Text = "Aceptar"
        '
        'Fecha
        '
        Me.Fecha.DisabledBackColor = System.Drawing.Color.White
        Me.Fecha.Location = New System.Drawing.Point(207, 14)
        Me.Fecha.Name = "Fecha"
        Me.Fecha.Size = New System.Drawing.Size(104, 21)
        Me.Fecha.TabIndex = 1
        '
        'FwiCoste
        '
        Me.FwiCoste.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCoste.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.Number
        Me.FwiCoste.FormatString = "#,0.000000"
        Me.FwiCoste.Location = New System.Drawing.Point(207, 38)
        Me.FwiCoste.Name = "FwiCoste"
        Me.FwiCoste.Size = New System.Drawing.Size(104, 21)
        Me.FwiCoste.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(92, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 66
        Me.Label3.Text = "Coste / Litro"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(92, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Fecha"
        '
        'frmLanzarCosteUnitarioInicial
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(424, 115)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.FwiCoste)
        Me.Controls.Add(Me.Fecha)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Name = "frmLanzarCosteUnitarioInicial"
        Me.Text = "Imputación de Coste Unitario Inicial"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
