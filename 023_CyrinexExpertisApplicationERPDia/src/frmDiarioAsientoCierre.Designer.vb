Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class frmDiarioAsientoCierre
#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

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

    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblfwiNAsiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaAsiento As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaAsiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fwiNAsiento As Cyrinex.Expertis.Engine.UI.TextBox
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblfwiNAsiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaAsiento = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaAsiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiNAsiento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.WLFrame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(153, 80)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(78, 25)
        Me.cmbCancelar.TabIndex = 4
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmbAceptar.Location = New System.Drawing.Point(66, 80)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(78, 25)
        Me.cmbAceptar.TabIndex = 3
        Me.cmbAceptar.Text = "Aceptar"
        '
        'lblfwiNAsiento
        '
        Me.lblfwiNAsiento.Location = New System.Drawing.Point(18, 20)
        Me.lblfwiNAsiento.Name = "lblfwiNAsiento"
        Me.lblfwiNAsiento.Size = New System.Drawing.Size(95, 17)
        Me.lblfwiNAsiento.TabIndex = 5
        Me.lblfwiNAsiento.Text = "Número Asiento"
        '
        'fwiFechaAsiento
        '
        Me.fwiFechaAsiento.Location = New System.Drawing.Point(118, 46)
        Me.fwiFechaAsiento.Name = "fwiFechaAsiento"
        Me.fwiFechaAsiento.Size = New System.Drawing.Size(100, 21)
        Me.fwiFechaAsiento.TabIndex = 1
        '
        'lblfwiFechaAsiento
        '
        Me.lblfwiFechaAsiento.Location = New System.Drawing.Point(18, 46)
        Me.lblfwiFechaAsiento.Name = "lblfwiFechaAsiento"
        Me.lblfwiFechaAsiento.Size = New System.Drawing.Size(83, 17)
        Me.lblfwiFechaAsiento.TabIndex = 6
        Me.lblfwiFechaAsiento.Text = "Fecha Asiento"
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.fwiNAsiento)
        Me.WLFrame1.Location = New System.Drawing.Point(8, 0)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(224, 72)
        Me.WLFrame1.TabIndex = 2
        Me.WLFrame1.TabStop = False
        '
        'fwiNAsiento
        '
        Me.fwiNAsiento.Location = New System.Drawing.Point(109, 17)
        Me.fwiNAsiento.Name = "fwiNAsiento"
        Me.fwiNAsiento.Size = New System.Drawing.Size(101, 21)
        Me.fwiNAsiento.TabIndex = 0
        Me.fwiNAsiento.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'frmDiarioAsientoCierre
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(240, 109)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.lblfwiNAsiento)
        Me.Controls.Add(Me.lblfwiFechaAsiento)
        Me.Controls.Add(Me.fwiFechaAsiento)
        Me.Controls.Add(Me.WLFrame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDiarioAsientoCierre"
        Me.Text = "Asiento de Cierre"
        Me.WLFrame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
