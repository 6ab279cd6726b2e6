Option Strict On
Option Explicit On 

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParamGrafico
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtBaseDatos = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblBaseDatos = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtServidor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblServidor = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons.suspendlayout()
        Me.FrmDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(52, 3)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(92, 35)
        Me.BtnAceptar.TabIndex = 8
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 80)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(295, 45)
        Me.PnlButtons.TabIndex = 7
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(150, 3)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(92, 35)
        Me.BtnCancelar.TabIndex = 9
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'FrmDatos
        '
        Me.FrmDatos.Controls.Add(Me.TxtBaseDatos)
        Me.FrmDatos.Controls.Add(Me.LblBaseDatos)
        Me.FrmDatos.Controls.Add(Me.TxtServidor)
        Me.FrmDatos.Controls.Add(Me.LblServidor)
        Me.FrmDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatos.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatos.Name = "FrmDatos"
        Me.FrmDatos.Size = New System.Drawing.Size(295, 80)
        Me.FrmDatos.TabIndex = 0
        Me.FrmDatos.TabStop = False
        Me.FrmDatos.Text = "Datos Conexión"
        '
        'TxtBaseDatos
        '
        Me.TxtBaseDatos.DisabledBackColor = System.Drawing.Color.White
        Me.TxtBaseDatos.Location = New System.Drawing.Point(96, 50)
        Me.TxtBaseDatos.Name = "TxtBaseDatos"
        Me.TxtBaseDatos.Size = New System.Drawing.Size(187, 21)
        Me.TxtBaseDatos.TabIndex = 2
        '
        'LblBaseDatos
        '
        Me.LblBaseDatos.Location = New System.Drawing.Point(6, 50)
        Me.LblBaseDatos.Name = "LblBaseDatos"
        Me.LblBaseDatos.Size = New System.Drawing.Size(72, 13)
        Me.LblBaseDatos.TabIndex = 4
        Me.LblBaseDatos.Text = "Base Datos"
        '
        'TxtServidor
        '
        Me.TxtServidor.DisabledBackColor = System.Drawing.Color.White
        Me.TxtServidor.Location = New System.Drawing.Point(96, 22)
        Me.TxtServidor.Name = "TxtServidor"
        Me.TxtServidor.Size = New System.Drawing.Size(188, 21)
        Me.TxtServidor.TabIndex = 1
        '
        'LblServidor
        '
        Me.LblServidor.Location = New System.Drawing.Point(6, 22)
        Me.LblServidor.Name = "LblServidor"
        Me.LblServidor.Size = New System.Drawing.Size(56, 13)
        Me.LblServidor.TabIndex = 3
        Me.LblServidor.Text = "Servidor"
        '
        'frmParamGrafico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(295, 125)
        Me.Controls.Add(Me.FrmDatos)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmParamGrafico"
        Me.Text = "Parámetros Gráficos"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmDatos.ResumeLayout(False)
        Me.FrmDatos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtServidor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblServidor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtBaseDatos As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblBaseDatos As Cyrinex.Expertis.Engine.UI.Label
End Class
