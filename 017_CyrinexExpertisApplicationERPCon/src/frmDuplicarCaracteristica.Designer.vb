Partial Class frmDuplicarCaracteristica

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

    Friend WithEvents FraNuevosDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblTexto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdentificador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDescCaracteristica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDCaracteristica As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescCaracteristica As Cyrinex.Expertis.Engine.UI.TextBox
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDuplicarCaracteristica))
        Me.FraNuevosDatos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtDescCaracteristica = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtIDCaracteristica = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDescCaracteristica = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIdentificador = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FraNuevosDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'FraNuevosDatos
        '
        Me.FraNuevosDatos.Controls.Add(Me.txtDescCaracteristica)
        Me.FraNuevosDatos.Controls.Add(Me.txtIDCaracteristica)
        Me.FraNuevosDatos.Controls.Add(Me.lblDescCaracteristica)
        Me.FraNuevosDatos.Controls.Add(Me.lblIdentificador)
        Me.FraNuevosDatos.Controls.Add(Me.lblTexto)
        Me.FraNuevosDatos.Location = New System.Drawing.Point(8, 8)
        Me.FraNuevosDatos.Name = "FraNuevosDatos"
        Me.FraNuevosDatos.Size = New System.Drawing.Size(556, 131)
        Me.FraNuevosDatos.TabIndex = 0
        Me.FraNuevosDatos.TabStop = False
        Me.FraNuevosDatos.Text = "Datos Nueva Característica"
        '
        'txtDescCaracteristica
        '
        Me.txtDescCaracteristica.Location = New System.Drawing.Point(134, 88)
        Me.txtDescCaracteristica.MaxLength = 100
        Me.txtDescCaracteristica.Name = "txtDescCaracteristica"
        Me.txtDescCaracteristica.Size = New System.Drawing.Size(414, 21)
        Me.txtDescCaracteristica.TabIndex = 4
        '
        'txtIDCaracteristica
        '
        Me.txtIDCaracteristica.Location = New System.Drawing.Point(134, 60)
        Me.txtIDCaracteristica.MaxLength = 25
        Me.txtIDCaracteristica.Name = "txtIDCaracteristica"
        Me.txtIDCaracteristica.Size = New System.Drawing.Size(146, 21)
        Me.txtIDCaracteristica.TabIndex = 3
        '
        'lblDescCaracteristica
        '
        Me.lblDescCaracteristica.Location = New System.Drawing.Point(15, 88)
        Me.lblDescCaracteristica.Name = "lblDescCaracteristica"
        Me.lblDescCaracteristica.Size = New System.Drawing.Size(117, 17)
        Me.lblDescCaracteristica.TabIndex = 2
        Me.lblDescCaracteristica.Text = "Desc. Característica"
        '
        'lblIdentificador
        '
        Me.lblIdentificador.Location = New System.Drawing.Point(15, 60)
        Me.lblIdentificador.Name = "lblIdentificador"
        Me.lblIdentificador.Size = New System.Drawing.Size(103, 17)
        Me.lblIdentificador.TabIndex = 1
        Me.lblIdentificador.Text = "ID. Característica"
        '
        'lblTexto
        '
        Me.lblTexto.Location = New System.Drawing.Point(12, 28)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(401, 17)
        Me.lblTexto.TabIndex = 0
        Me.lblTexto.Text = "Introduzca el Identificador y la Descripción de la nueva Característica"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
        Me.cmdAceptar.Location = New System.Drawing.Point(396, 156)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(80, 28)
        Me.cmdAceptar.TabIndex = 1
        Me.cmdAceptar.Text = "Aceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.Location = New System.Drawing.Point(484, 156)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 28)
        Me.cmdCancelar.TabIndex = 2
        Me.cmdCancelar.Text = "Cancelar"
        '
        'frmDuplicarCaracteristica
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(570, 191)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.FraNuevosDatos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmDuplicarCaracteristica"
        Me.Text = "Duplicar Característica"
        Me.FraNuevosDatos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
