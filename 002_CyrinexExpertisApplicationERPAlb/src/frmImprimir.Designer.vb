Partial Class frmImprimir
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

    Friend WithEvents cmdPosicionCaja As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdPosicionContenedor As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdPacking As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblTipoCaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoContenedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Picture1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents optDoc1 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents optDoc0 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents optDoc3 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents optDoc2 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents optEti0 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents optEti1 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents NtbNumCopias As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblNumCopias As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        Me.cmdPosicionCaja = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdPosicionContenedor = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdPacking = New Cyrinex.Expertis.Engine.UI.Button
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.NtbNumCopias = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblNumCopias = New Cyrinex.Expertis.Engine.UI.Label
        Me.optDoc1 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.optDoc0 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblTipoCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoContenedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.optEti1 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.optEti0 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.optDoc3 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.optDoc2 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.Picture1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Frame1.SuspendLayout()
        Me.WLFrame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdPosicionCaja
        '
        Me.cmdPosicionCaja.Location = New System.Drawing.Point(208, 247)
        Me.cmdPosicionCaja.Name = "cmdPosicionCaja"
        Me.cmdPosicionCaja.Size = New System.Drawing.Size(144, 22)
        Me.cmdPosicionCaja.TabIndex = 8
        Me.cmdPosicionCaja.Text = "Posición"
        Me.cmdPosicionCaja.Visible = False
        '
        'cmdPosicionContenedor
        '
        Me.cmdPosicionContenedor.Location = New System.Drawing.Point(208, 195)
        Me.cmdPosicionContenedor.Name = "cmdPosicionContenedor"
        Me.cmdPosicionContenedor.Size = New System.Drawing.Size(144, 22)
        Me.cmdPosicionContenedor.TabIndex = 6
        Me.cmdPosicionContenedor.Text = "Posición"
        Me.cmdPosicionContenedor.Visible = False
        '
        'cmdPacking
        '
        Me.cmdPacking.Location = New System.Drawing.Point(41, 162)
        Me.cmdPacking.Name = "cmdPacking"
        Me.cmdPacking.Size = New System.Drawing.Size(311, 23)
        Me.cmdPacking.TabIndex = 4
        Me.cmdPacking.Text = "Packing List"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.NtbNumCopias)
        Me.Frame1.Controls.Add(Me.LblNumCopias)
        Me.Frame1.Controls.Add(Me.optDoc1)
        Me.Frame1.Controls.Add(Me.optDoc0)
        Me.Frame1.Location = New System.Drawing.Point(3, 4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(386, 82)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Tag = "IdRec=12749;"
        Me.Frame1.Text = "Documentación para imprimir"
        '
        'NtbNumCopias
        '
        Me.NtbNumCopias.Location = New System.Drawing.Point(328, 24)
        Me.NtbNumCopias.Name = "NtbNumCopias"
        Me.NtbNumCopias.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Value
        Me.NtbNumCopias.Size = New System.Drawing.Size(48, 21)
        Me.NtbNumCopias.TabIndex = 5
        Me.NtbNumCopias.ValueType = Janus.Windows.GridEX.NumericEditValueType.SByte
        '
        'LblNumCopias
        '
        Me.LblNumCopias.Location = New System.Drawing.Point(232, 24)
        Me.LblNumCopias.Name = "LblNumCopias"
        Me.LblNumCopias.Size = New System.Drawing.Size(91, 17)
        Me.LblNumCopias.TabIndex = 4
        Me.LblNumCopias.Text = "Número Copias"
        Me.LblNumCopias.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optDoc1
        '
        Me.optDoc1.Enabled = False
        Me.optDoc1.Location = New System.Drawing.Point(24, 48)
        Me.optDoc1.Name = "optDoc1"
        Me.optDoc1.Size = New System.Drawing.Size(192, 16)
        Me.optDoc1.TabIndex = 1
        Me.optDoc1.Text = "Certificado de Calidad"
        '
        'optDoc0
        '
        Me.optDoc0.Location = New System.Drawing.Point(24, 24)
        Me.optDoc0.Name = "optDoc0"
        Me.optDoc0.Size = New System.Drawing.Size(192, 16)
        Me.optDoc0.TabIndex = 0
        Me.optDoc0.Text = "Valorado / Sin valorar"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(202, 313)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(99, 28)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Text = "Cancelar"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(94, 313)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(99, 28)
        Me.cmdOk.TabIndex = 9
        Me.cmdOk.Text = "Aceptar"
        '
        'lblTipoCaja
        '
        Me.lblTipoCaja.Location = New System.Drawing.Point(40, 274)
        Me.lblTipoCaja.Name = "lblTipoCaja"
        Me.lblTipoCaja.Size = New System.Drawing.Size(311, 20)
        Me.lblTipoCaja.TabIndex = 16
        Me.lblTipoCaja.Tag = "IdRec=4512;"
        Me.lblTipoCaja.Text = "Tipo:"
        Me.lblTipoCaja.Visible = False
        '
        'lblTipoContenedor
        '
        Me.lblTipoContenedor.Location = New System.Drawing.Point(40, 220)
        Me.lblTipoContenedor.Name = "lblTipoContenedor"
        Me.lblTipoContenedor.Size = New System.Drawing.Size(311, 20)
        Me.lblTipoContenedor.TabIndex = 17
        Me.lblTipoContenedor.Tag = "IdRec=4512;"
        Me.lblTipoContenedor.Text = "Tipo:"
        Me.lblTipoContenedor.Visible = False
        '
        'WLFrame2
        '
        Me.WLFrame2.Controls.Add(Me.optEti1)
        Me.WLFrame2.Controls.Add(Me.optEti0)
        Me.WLFrame2.Controls.Add(Me.optDoc3)
        Me.WLFrame2.Controls.Add(Me.optDoc2)
        Me.WLFrame2.Location = New System.Drawing.Point(3, 92)
        Me.WLFrame2.Name = "WLFrame2"
        Me.WLFrame2.Size = New System.Drawing.Size(386, 212)
        Me.WLFrame2.TabIndex = 2
        Me.WLFrame2.TabStop = False
        Me.WLFrame2.Tag = "IdRec=12754;"
        Me.WLFrame2.Text = "Documentación adicional"
        '
        'optEti1
        '
        Me.optEti1.Location = New System.Drawing.Point(40, 158)
        Me.optEti1.Name = "optEti1"
        Me.optEti1.Size = New System.Drawing.Size(152, 16)
        Me.optEti1.TabIndex = 7
        Me.optEti1.Text = "Etiquetas de Caja"
        Me.optEti1.Visible = False
        '
        'optEti0
        '
        Me.optEti0.Location = New System.Drawing.Point(40, 106)
        Me.optEti0.Name = "optEti0"
        Me.optEti0.Size = New System.Drawing.Size(160, 16)
        Me.optEti0.TabIndex = 5
        Me.optEti0.Text = "Etiquetas de Contenedor"
        Me.optEti0.Visible = False
        '
        'optDoc3
        '
        Me.optDoc3.Location = New System.Drawing.Point(22, 46)
        Me.optDoc3.Name = "optDoc3"
        Me.optDoc3.Size = New System.Drawing.Size(192, 16)
        Me.optDoc3.TabIndex = 3
        Me.optDoc3.Text = "Etiquetas"
        '
        'optDoc2
        '
        Me.optDoc2.Location = New System.Drawing.Point(22, 22)
        Me.optDoc2.Name = "optDoc2"
        Me.optDoc2.Size = New System.Drawing.Size(192, 16)
        Me.optDoc2.TabIndex = 2
        Me.optDoc2.Text = "Nota del Transportista"
        '
        'Picture1
        '
        Me.Picture1.Location = New System.Drawing.Point(17, 18)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(364, 55)
        Me.Picture1.TabIndex = 18
        '
        'frmImprimir
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(392, 349)
        Me.Controls.Add(Me.cmdPosicionCaja)
        Me.Controls.Add(Me.cmdPosicionContenedor)
        Me.Controls.Add(Me.cmdPacking)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.lblTipoCaja)
        Me.Controls.Add(Me.lblTipoContenedor)
        Me.Controls.Add(Me.WLFrame2)
        Me.Controls.Add(Me.Picture1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImprimir"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Imprimir Documentación"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Frame1.ResumeLayout(False)
        Me.WLFrame2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
