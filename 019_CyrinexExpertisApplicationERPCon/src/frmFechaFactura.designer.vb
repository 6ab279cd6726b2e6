<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFechaFactura
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim CmbContador_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFechaFactura))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmOpciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbContador = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ClbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1.suspendlayout()
        Me.FrmOpciones.SuspendLayout()
        CType(Me.CmbContador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnCancelar)
        Me.Panel1.Controls.Add(Me.BtnAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 103)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(353, 47)
        Me.Panel1.TabIndex = 3
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(179, 9)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(94, 29)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(79, 9)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(94, 29)
        Me.BtnAceptar.TabIndex = 4
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmOpciones
        '
        Me.FrmOpciones.Controls.Add(Me.CmbContador)
        Me.FrmOpciones.Controls.Add(Me.ClbFecha)
        Me.FrmOpciones.Controls.Add(Me.Label2)
        Me.FrmOpciones.Controls.Add(Me.LblFecha)
        Me.FrmOpciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmOpciones.Location = New System.Drawing.Point(0, 0)
        Me.FrmOpciones.Name = "FrmOpciones"
        Me.FrmOpciones.Size = New System.Drawing.Size(353, 103)
        Me.FrmOpciones.TabIndex = 0
        Me.FrmOpciones.TabStop = False
        Me.FrmOpciones.Text = "Opciones"
        '
        'CmbContador
        '
        CmbContador_DesignTimeLayout.LayoutString = resources.GetString("CmbContador_DesignTimeLayout.LayoutString")
        Me.CmbContador.DesignTimeLayout = CmbContador_DesignTimeLayout
        Me.CmbContador.DisabledBackColor = System.Drawing.Color.White
        Me.CmbContador.DisplayMember = "IDContador"
        Me.CmbContador.Location = New System.Drawing.Point(190, 63)
        Me.CmbContador.Name = "CmbContador"
        Me.CmbContador.SelectedIndex = -1
        Me.CmbContador.SelectedItem = Nothing
        Me.CmbContador.Size = New System.Drawing.Size(153, 21)
        Me.CmbContador.TabIndex = 2
        Me.CmbContador.ValueMember = "IDContador"
        '
        'ClbFecha
        '
        Me.ClbFecha.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFecha.Location = New System.Drawing.Point(190, 22)
        Me.ClbFecha.Name = "ClbFecha"
        Me.ClbFecha.Size = New System.Drawing.Size(153, 21)
        Me.ClbFecha.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Seleccione un Contador"
        '
        'LblFecha
        '
        Me.LblFecha.Location = New System.Drawing.Point(6, 26)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(135, 13)
        Me.LblFecha.TabIndex = 0
        Me.LblFecha.Text = "Seleccionar una Fecha"
        '
        'frmFechaFactura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(353, 150)
        Me.Controls.Add(Me.FrmOpciones)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFechaFactura"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones de Facturación"
        Me.Panel1.ResumeLayout(False)
        Me.FrmOpciones.ResumeLayout(False)
        Me.FrmOpciones.PerformLayout()
        CType(Me.CmbContador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmOpciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents CmbContador As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ClbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFecha As Cyrinex.Expertis.Engine.UI.Label
End Class
