Partial Class frmImprimirSoloEti
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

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
    Friend WithEvents cmdPosicionCaja As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdPosicionContenedor As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdPacking As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblTipoCaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoContenedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents optEti0 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents optEti1 As Cyrinex.Expertis.Engine.UI.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmdPosicionCaja = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdPosicionContenedor = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdPacking = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblTipoCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoContenedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.optEti1 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.optEti0 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.WLFrame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdPosicionCaja
        '
        Me.cmdPosicionCaja.Location = New System.Drawing.Point(211, 121)
        Me.cmdPosicionCaja.Name = "cmdPosicionCaja"
        Me.cmdPosicionCaja.Size = New System.Drawing.Size(149, 22)
        Me.cmdPosicionCaja.TabIndex = 9
        Me.cmdPosicionCaja.Text = "Posición"
        Me.cmdPosicionCaja.Visible = False
        '
        'cmdPosicionContenedor
        '
        Me.cmdPosicionContenedor.Location = New System.Drawing.Point(211, 69)
        Me.cmdPosicionContenedor.Name = "cmdPosicionContenedor"
        Me.cmdPosicionContenedor.Size = New System.Drawing.Size(149, 22)
        Me.cmdPosicionContenedor.TabIndex = 8
        Me.cmdPosicionContenedor.Text = "Posición"
        Me.cmdPosicionContenedor.Visible = False
        '
        'cmdPacking
        '
        Me.cmdPacking.Location = New System.Drawing.Point(32, 27)
        Me.cmdPacking.Name = "cmdPacking"
        Me.cmdPacking.Size = New System.Drawing.Size(328, 23)
        Me.cmdPacking.TabIndex = 5
        Me.cmdPacking.Text = "Packing List"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(202, 205)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(99, 28)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancelar"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(94, 205)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(99, 28)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "Aceptar"
        '
        'lblTipoCaja
        '
        Me.lblTipoCaja.Location = New System.Drawing.Point(32, 148)
        Me.lblTipoCaja.Name = "lblTipoCaja"
        Me.lblTipoCaja.Size = New System.Drawing.Size(311, 20)
        Me.lblTipoCaja.TabIndex = 10
        Me.lblTipoCaja.Tag = "IdRec=4512;"
        Me.lblTipoCaja.Text = "Tipo:"
        '
        'lblTipoContenedor
        '
        Me.lblTipoContenedor.Location = New System.Drawing.Point(32, 94)
        Me.lblTipoContenedor.Name = "lblTipoContenedor"
        Me.lblTipoContenedor.Size = New System.Drawing.Size(311, 20)
        Me.lblTipoContenedor.TabIndex = 11
        Me.lblTipoContenedor.Tag = "IdRec=4512;"
        Me.lblTipoContenedor.Text = "Tipo:"
        '
        'WLFrame2
        '
        Me.WLFrame2.Controls.Add(Me.optEti1)
        Me.WLFrame2.Controls.Add(Me.optEti0)
        Me.WLFrame2.Location = New System.Drawing.Point(3, 3)
        Me.WLFrame2.Name = "WLFrame2"
        Me.WLFrame2.Size = New System.Drawing.Size(386, 189)
        Me.WLFrame2.TabIndex = 2
        Me.WLFrame2.TabStop = False
        Me.WLFrame2.Tag = "IdRec=11459;"
        Me.WLFrame2.Text = "Tipos de Etiquetas"
        '
        'optEti1
        '
        Me.optEti1.Location = New System.Drawing.Point(30, 121)
        Me.optEti1.Name = "optEti1"
        Me.optEti1.Size = New System.Drawing.Size(152, 16)
        Me.optEti1.TabIndex = 6
        Me.optEti1.Text = "Etiquetas de Caja"
        '
        'optEti0
        '
        Me.optEti0.Location = New System.Drawing.Point(31, 69)
        Me.optEti0.Name = "optEti0"
        Me.optEti0.Size = New System.Drawing.Size(160, 16)
        Me.optEti0.TabIndex = 5
        Me.optEti0.Text = "Etiquetas de Contenedor"
        '
        'frmImprimirSoloEti
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(392, 245)
        Me.Controls.Add(Me.cmdPosicionCaja)
        Me.Controls.Add(Me.cmdPosicionContenedor)
        Me.Controls.Add(Me.cmdPacking)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.lblTipoCaja)
        Me.Controls.Add(Me.lblTipoContenedor)
        Me.Controls.Add(Me.WLFrame2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImprimirSoloEti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Packing List / Imprimir Etiquetas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.WLFrame2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
