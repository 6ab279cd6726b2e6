<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRepartirObjetivos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    'Control reemplaza a Dispose para limpiar la lista de componentes.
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.fraRepartir = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkProporcional = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.m11 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblDiciembre = New Cyrinex.Expertis.Engine.UI.Label
        Me.m10 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblNoviembre = New Cyrinex.Expertis.Engine.UI.Label
        Me.m9 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOctubre = New Cyrinex.Expertis.Engine.UI.Label
        Me.m8 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblSeptiembre = New Cyrinex.Expertis.Engine.UI.Label
        Me.m7 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAgosto = New Cyrinex.Expertis.Engine.UI.Label
        Me.m6 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblJulio = New Cyrinex.Expertis.Engine.UI.Label
        Me.m5 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblJunio = New Cyrinex.Expertis.Engine.UI.Label
        Me.m4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblMayo = New Cyrinex.Expertis.Engine.UI.Label
        Me.m3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAbril = New Cyrinex.Expertis.Engine.UI.Label
        Me.m2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblMarzo = New Cyrinex.Expertis.Engine.UI.Label
        Me.m1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFebrero = New Cyrinex.Expertis.Engine.UI.Label
        Me.m0 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblEnero = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAño = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1.suspendlayout()
        Me.fraRepartir.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 226)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(371, 48)
        Me.Panel1.TabIndex = 3
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(189, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(88, 32)
        Me.cmdCancelar.TabIndex = 5
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdAceptar.Location = New System.Drawing.Point(93, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(88, 32)
        Me.cmdAceptar.TabIndex = 4
        Me.cmdAceptar.Text = "Aceptar"
        '
        'fraRepartir
        '
        Me.fraRepartir.Controls.Add(Me.chkProporcional)
        Me.fraRepartir.Controls.Add(Me.m11)
        Me.fraRepartir.Controls.Add(Me.lblDiciembre)
        Me.fraRepartir.Controls.Add(Me.m10)
        Me.fraRepartir.Controls.Add(Me.lblNoviembre)
        Me.fraRepartir.Controls.Add(Me.m9)
        Me.fraRepartir.Controls.Add(Me.lblOctubre)
        Me.fraRepartir.Controls.Add(Me.m8)
        Me.fraRepartir.Controls.Add(Me.lblSeptiembre)
        Me.fraRepartir.Controls.Add(Me.m7)
        Me.fraRepartir.Controls.Add(Me.lblAgosto)
        Me.fraRepartir.Controls.Add(Me.m6)
        Me.fraRepartir.Controls.Add(Me.lblJulio)
        Me.fraRepartir.Controls.Add(Me.m5)
        Me.fraRepartir.Controls.Add(Me.lblJunio)
        Me.fraRepartir.Controls.Add(Me.m4)
        Me.fraRepartir.Controls.Add(Me.lblMayo)
        Me.fraRepartir.Controls.Add(Me.m3)
        Me.fraRepartir.Controls.Add(Me.lblAbril)
        Me.fraRepartir.Controls.Add(Me.m2)
        Me.fraRepartir.Controls.Add(Me.lblMarzo)
        Me.fraRepartir.Controls.Add(Me.m1)
        Me.fraRepartir.Controls.Add(Me.lblFebrero)
        Me.fraRepartir.Controls.Add(Me.m0)
        Me.fraRepartir.Controls.Add(Me.lblEnero)
        Me.fraRepartir.Location = New System.Drawing.Point(6, 32)
        Me.fraRepartir.Name = "fraRepartir"
        Me.fraRepartir.Size = New System.Drawing.Size(358, 193)
        Me.fraRepartir.TabIndex = 2
        Me.fraRepartir.TabStop = False
        Me.fraRepartir.Text = "Repartición (en %)"
        '
        'chkProporcional
        '
        Me.chkProporcional.Location = New System.Drawing.Point(28, 15)
        Me.chkProporcional.Name = "chkProporcional"
        Me.chkProporcional.Size = New System.Drawing.Size(219, 23)
        Me.chkProporcional.TabIndex = 0
        Me.chkProporcional.Text = "Aplicar proporcionalmente"
        '
        'm11
        '
        Me.m11.DisabledBackColor = System.Drawing.Color.White
        Me.m11.Location = New System.Drawing.Point(252, 164)
        Me.m11.Name = "m11"
        Me.m11.Size = New System.Drawing.Size(98, 21)
        Me.m11.TabIndex = 12
        '
        'lblDiciembre
        '
        Me.lblDiciembre.Location = New System.Drawing.Point(174, 168)
        Me.lblDiciembre.Name = "lblDiciembre"
        Me.lblDiciembre.Size = New System.Drawing.Size(65, 13)
        Me.lblDiciembre.TabIndex = 22
        Me.lblDiciembre.Text = "Diciembre"
        '
        'm10
        '
        Me.m10.DisabledBackColor = System.Drawing.Color.White
        Me.m10.Location = New System.Drawing.Point(252, 140)
        Me.m10.Name = "m10"
        Me.m10.Size = New System.Drawing.Size(98, 21)
        Me.m10.TabIndex = 11
        '
        'lblNoviembre
        '
        Me.lblNoviembre.Location = New System.Drawing.Point(174, 144)
        Me.lblNoviembre.Name = "lblNoviembre"
        Me.lblNoviembre.Size = New System.Drawing.Size(69, 13)
        Me.lblNoviembre.TabIndex = 20
        Me.lblNoviembre.Text = "Noviembre"
        '
        'm9
        '
        Me.m9.DisabledBackColor = System.Drawing.Color.White
        Me.m9.Location = New System.Drawing.Point(252, 116)
        Me.m9.Name = "m9"
        Me.m9.Size = New System.Drawing.Size(98, 21)
        Me.m9.TabIndex = 10
        '
        'lblOctubre
        '
        Me.lblOctubre.Location = New System.Drawing.Point(174, 120)
        Me.lblOctubre.Name = "lblOctubre"
        Me.lblOctubre.Size = New System.Drawing.Size(52, 13)
        Me.lblOctubre.TabIndex = 18
        Me.lblOctubre.Text = "Octubre"
        '
        'm8
        '
        Me.m8.DisabledBackColor = System.Drawing.Color.White
        Me.m8.Location = New System.Drawing.Point(252, 92)
        Me.m8.Name = "m8"
        Me.m8.Size = New System.Drawing.Size(98, 21)
        Me.m8.TabIndex = 9
        '
        'lblSeptiembre
        '
        Me.lblSeptiembre.Location = New System.Drawing.Point(174, 96)
        Me.lblSeptiembre.Name = "lblSeptiembre"
        Me.lblSeptiembre.Size = New System.Drawing.Size(73, 13)
        Me.lblSeptiembre.TabIndex = 16
        Me.lblSeptiembre.Text = "Septiembre"
        '
        'm7
        '
        Me.m7.DisabledBackColor = System.Drawing.Color.White
        Me.m7.Location = New System.Drawing.Point(252, 68)
        Me.m7.Name = "m7"
        Me.m7.Size = New System.Drawing.Size(98, 21)
        Me.m7.TabIndex = 8
        '
        'lblAgosto
        '
        Me.lblAgosto.Location = New System.Drawing.Point(174, 72)
        Me.lblAgosto.Name = "lblAgosto"
        Me.lblAgosto.Size = New System.Drawing.Size(46, 13)
        Me.lblAgosto.TabIndex = 14
        Me.lblAgosto.Text = "Agosto"
        '
        'm6
        '
        Me.m6.DisabledBackColor = System.Drawing.Color.White
        Me.m6.Location = New System.Drawing.Point(252, 44)
        Me.m6.Name = "m6"
        Me.m6.Size = New System.Drawing.Size(98, 21)
        Me.m6.TabIndex = 7
        '
        'lblJulio
        '
        Me.lblJulio.Location = New System.Drawing.Point(174, 48)
        Me.lblJulio.Name = "lblJulio"
        Me.lblJulio.Size = New System.Drawing.Size(32, 13)
        Me.lblJulio.TabIndex = 12
        Me.lblJulio.Text = "Julio"
        '
        'm5
        '
        Me.m5.DisabledBackColor = System.Drawing.Color.White
        Me.m5.Location = New System.Drawing.Point(65, 164)
        Me.m5.Name = "m5"
        Me.m5.Size = New System.Drawing.Size(98, 21)
        Me.m5.TabIndex = 6
        '
        'lblJunio
        '
        Me.lblJunio.Location = New System.Drawing.Point(9, 168)
        Me.lblJunio.Name = "lblJunio"
        Me.lblJunio.Size = New System.Drawing.Size(36, 13)
        Me.lblJunio.TabIndex = 10
        Me.lblJunio.Text = "Junio"
        '
        'm4
        '
        Me.m4.DisabledBackColor = System.Drawing.Color.White
        Me.m4.Location = New System.Drawing.Point(65, 140)
        Me.m4.Name = "m4"
        Me.m4.Size = New System.Drawing.Size(98, 21)
        Me.m4.TabIndex = 5
        '
        'lblMayo
        '
        Me.lblMayo.Location = New System.Drawing.Point(9, 144)
        Me.lblMayo.Name = "lblMayo"
        Me.lblMayo.Size = New System.Drawing.Size(37, 13)
        Me.lblMayo.TabIndex = 8
        Me.lblMayo.Text = "Mayo"
        '
        'm3
        '
        Me.m3.DisabledBackColor = System.Drawing.Color.White
        Me.m3.Location = New System.Drawing.Point(65, 116)
        Me.m3.Name = "m3"
        Me.m3.Size = New System.Drawing.Size(98, 21)
        Me.m3.TabIndex = 4
        '
        'lblAbril
        '
        Me.lblAbril.Location = New System.Drawing.Point(9, 120)
        Me.lblAbril.Name = "lblAbril"
        Me.lblAbril.Size = New System.Drawing.Size(33, 13)
        Me.lblAbril.TabIndex = 6
        Me.lblAbril.Text = "Abril"
        '
        'm2
        '
        Me.m2.DisabledBackColor = System.Drawing.Color.White
        Me.m2.Location = New System.Drawing.Point(65, 92)
        Me.m2.Name = "m2"
        Me.m2.Size = New System.Drawing.Size(98, 21)
        Me.m2.TabIndex = 3
        '
        'lblMarzo
        '
        Me.lblMarzo.Location = New System.Drawing.Point(9, 96)
        Me.lblMarzo.Name = "lblMarzo"
        Me.lblMarzo.Size = New System.Drawing.Size(41, 13)
        Me.lblMarzo.TabIndex = 4
        Me.lblMarzo.Text = "Marzo"
        '
        'm1
        '
        Me.m1.DisabledBackColor = System.Drawing.Color.White
        Me.m1.Location = New System.Drawing.Point(65, 68)
        Me.m1.Name = "m1"
        Me.m1.Size = New System.Drawing.Size(98, 21)
        Me.m1.TabIndex = 2
        '
        'lblFebrero
        '
        Me.lblFebrero.Location = New System.Drawing.Point(9, 72)
        Me.lblFebrero.Name = "lblFebrero"
        Me.lblFebrero.Size = New System.Drawing.Size(51, 13)
        Me.lblFebrero.TabIndex = 2
        Me.lblFebrero.Text = "Febrero"
        '
        'm0
        '
        Me.m0.DisabledBackColor = System.Drawing.Color.White
        Me.m0.Location = New System.Drawing.Point(65, 44)
        Me.m0.Name = "m0"
        Me.m0.Size = New System.Drawing.Size(98, 21)
        Me.m0.TabIndex = 1
        '
        'lblEnero
        '
        Me.lblEnero.Location = New System.Drawing.Point(9, 48)
        Me.lblEnero.Name = "lblEnero"
        Me.lblEnero.Size = New System.Drawing.Size(40, 13)
        Me.lblEnero.TabIndex = 0
        Me.lblEnero.Text = "Enero"
        '
        'txtImporte
        '
        Me.txtImporte.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporte.Location = New System.Drawing.Point(267, 5)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Size = New System.Drawing.Size(100, 21)
        Me.txtImporte.TabIndex = 1
        '
        'lblImporte
        '
        Me.lblImporte.Location = New System.Drawing.Point(158, 9)
        Me.lblImporte.Name = "lblImporte"
        Me.lblImporte.Size = New System.Drawing.Size(105, 13)
        Me.lblImporte.TabIndex = 33
        Me.lblImporte.Text = "Importe Objetivo"
        '
        'txtAño
        '
        Me.txtAño.DisabledBackColor = System.Drawing.Color.White
        Me.txtAño.Enabled = False
        Me.txtAño.Location = New System.Drawing.Point(92, 5)
        Me.txtAño.Name = "txtAño"
        Me.txtAño.Size = New System.Drawing.Size(59, 21)
        Me.txtAño.TabIndex = 0
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(6, 9)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(81, 13)
        Me.lblAño.TabIndex = 35
        Me.lblAño.Text = "Objetivo Año"
        '
        'frmRepartirObjetivos
        '
        Me.ClientSize = New System.Drawing.Size(371, 274)
        Me.Controls.Add(Me.lblAño)
        Me.Controls.Add(Me.txtAño)
        Me.Controls.Add(Me.lblImporte)
        Me.Controls.Add(Me.txtImporte)
        Me.Controls.Add(Me.fraRepartir)
        Me.Controls.Add(Me.Panel1)
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRepartirObjetivos"
        Me.Text = "Configuración del reparto de objetivos"
        Me.Panel1.ResumeLayout(False)
        Me.fraRepartir.ResumeLayout(False)
        Me.fraRepartir.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fraRepartir As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents m11 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblDiciembre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents m10 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblNoviembre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents m9 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblOctubre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents m8 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblSeptiembre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents m7 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblAgosto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents m6 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblJulio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents m5 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblJunio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents m4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblMayo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents m3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblAbril As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents m2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblMarzo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents m1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFebrero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents m0 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblEnero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents chkProporcional As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents txtImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtAño As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label

#End Region

End Class
