Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelTipoFicheroGAIA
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
        Me.FrmOpciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.RdPDFEmail = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.RdDefault = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.RdUBL20 = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmOpciones.SuspendLayout()
        Me.PnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrmOpciones
        '
        Me.FrmOpciones.Controls.Add(Me.RdPDFEmail)
        Me.FrmOpciones.Controls.Add(Me.RdDefault)
        Me.FrmOpciones.Controls.Add(Me.RdUBL20)
        Me.FrmOpciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmOpciones.Location = New System.Drawing.Point(0, 0)
        Me.FrmOpciones.Name = "FrmOpciones"
        Me.FrmOpciones.Size = New System.Drawing.Size(280, 108)
        Me.FrmOpciones.TabIndex = 0
        Me.FrmOpciones.TabStop = False
        Me.FrmOpciones.Text = "Tipos de Ficheros"
        '
        'RdPDFEmail
        '
        Me.RdPDFEmail.Checked = True
        Me.RdPDFEmail.Location = New System.Drawing.Point(6, 20)
        Me.RdPDFEmail.Name = "RdPDFEmail"
        Me.RdPDFEmail.Size = New System.Drawing.Size(176, 23)
        Me.RdPDFEmail.TabIndex = 2
        Me.RdPDFEmail.TabStop = True
        Me.RdPDFEmail.Text = "Formato PDF - Email"
        '
        'RdDefault
        '
        Me.RdDefault.Enabled = False
        Me.RdDefault.Location = New System.Drawing.Point(6, 78)
        Me.RdDefault.Name = "RdDefault"
        Me.RdDefault.Size = New System.Drawing.Size(176, 23)
        Me.RdDefault.TabIndex = 4
        Me.RdDefault.Text = "Formato Por Defecto"
        '
        'RdUBL20
        '
        Me.RdUBL20.Enabled = False
        Me.RdUBL20.Location = New System.Drawing.Point(6, 49)
        Me.RdUBL20.Name = "RdUBL20"
        Me.RdUBL20.Size = New System.Drawing.Size(176, 23)
        Me.RdUBL20.TabIndex = 3
        Me.RdUBL20.Text = "Formato UBL 2.0"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 108)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(280, 46)
        Me.PnlButtons.TabIndex = 5
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(145, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(97, 34)
        Me.BtnCancelar.TabIndex = 7
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(38, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(97, 34)
        Me.BtnAceptar.TabIndex = 6
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'frmSelTipoFicheroGAIA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(280, 154)
        Me.Controls.Add(Me.FrmOpciones)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelTipoFicheroGAIA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleccione el Tipo de Fichero"
        Me.FrmOpciones.ResumeLayout(False)
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmOpciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents RdDefault As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents RdUBL20 As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents RdPDFEmail As Cyrinex.Expertis.Engine.UI.RadioButton
End Class
