Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class frmPreInforme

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

    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkAuxiliar As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMayor6 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMayor5 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMayor4 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMayor3 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMayor2 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMayor1 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lbladvCuentaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbladvCuentaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCuentaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advCuentaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkAuxiliar = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMayor6 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMayor5 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMayor4 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMayor3 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMayor2 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMayor1 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lbladvCuentaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lbladvCuentaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCuentaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advCuentaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.WLFrame2.SuspendLayout()
        Me.WLFrame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbAceptar
        '
        Me.cmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmbAceptar.Location = New System.Drawing.Point(48, 168)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(85, 28)
        Me.cmbAceptar.TabIndex = 9
        Me.cmbAceptar.Text = "&Aceptar"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(144, 168)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(85, 28)
        Me.cmbCancelar.TabIndex = 10
        Me.cmbCancelar.Text = "&Cancelar"
        '
        'WLFrame2
        '
        Me.WLFrame2.Controls.Add(Me.chkAuxiliar)
        Me.WLFrame2.Controls.Add(Me.chkMayor6)
        Me.WLFrame2.Controls.Add(Me.chkMayor5)
        Me.WLFrame2.Controls.Add(Me.chkMayor4)
        Me.WLFrame2.Controls.Add(Me.chkMayor3)
        Me.WLFrame2.Controls.Add(Me.chkMayor2)
        Me.WLFrame2.Controls.Add(Me.chkMayor1)
        Me.WLFrame2.Location = New System.Drawing.Point(8, 64)
        Me.WLFrame2.Name = "WLFrame2"
        Me.WLFrame2.Size = New System.Drawing.Size(264, 96)
        Me.WLFrame2.TabIndex = 10
        Me.WLFrame2.TabStop = False
        '
        'chkAuxiliar
        '
        Me.chkAuxiliar.Checked = True
        Me.chkAuxiliar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAuxiliar.Location = New System.Drawing.Point(11, 66)
        Me.chkAuxiliar.Name = "chkAuxiliar"
        Me.chkAuxiliar.Size = New System.Drawing.Size(128, 19)
        Me.chkAuxiliar.TabIndex = 8
        Me.chkAuxiliar.Text = " Dígitos Auxiliares"
        '
        'chkMayor6
        '
        Me.chkMayor6.Location = New System.Drawing.Point(139, 47)
        Me.chkMayor6.Name = "chkMayor6"
        Me.chkMayor6.Size = New System.Drawing.Size(115, 19)
        Me.chkMayor6.TabIndex = 7
        Me.chkMayor6.Text = " Dígitos Mayor 6"
        '
        'chkMayor5
        '
        Me.chkMayor5.Location = New System.Drawing.Point(139, 29)
        Me.chkMayor5.Name = "chkMayor5"
        Me.chkMayor5.Size = New System.Drawing.Size(115, 19)
        Me.chkMayor5.TabIndex = 6
        Me.chkMayor5.Text = " Dígitos Mayor 5"
        '
        'chkMayor4
        '
        Me.chkMayor4.Location = New System.Drawing.Point(139, 11)
        Me.chkMayor4.Name = "chkMayor4"
        Me.chkMayor4.Size = New System.Drawing.Size(115, 19)
        Me.chkMayor4.TabIndex = 5
        Me.chkMayor4.Text = " Dígitos Mayor 4"
        '
        'chkMayor3
        '
        Me.chkMayor3.Location = New System.Drawing.Point(11, 47)
        Me.chkMayor3.Name = "chkMayor3"
        Me.chkMayor3.Size = New System.Drawing.Size(128, 19)
        Me.chkMayor3.TabIndex = 4
        Me.chkMayor3.Text = " Dígitos Mayor 3"
        '
        'chkMayor2
        '
        Me.chkMayor2.Location = New System.Drawing.Point(11, 29)
        Me.chkMayor2.Name = "chkMayor2"
        Me.chkMayor2.Size = New System.Drawing.Size(128, 19)
        Me.chkMayor2.TabIndex = 3
        Me.chkMayor2.Text = " Dígitos Mayor 2"
        '
        'chkMayor1
        '
        Me.chkMayor1.Location = New System.Drawing.Point(11, 11)
        Me.chkMayor1.Name = "chkMayor1"
        Me.chkMayor1.Size = New System.Drawing.Size(128, 19)
        Me.chkMayor1.TabIndex = 2
        Me.chkMayor1.Text = " Dígitos Mayor 1"
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.lbladvCuentaHasta)
        Me.WLFrame1.Controls.Add(Me.lbladvCuentaDesde)
        Me.WLFrame1.Controls.Add(Me.advCuentaHasta)
        Me.WLFrame1.Controls.Add(Me.advCuentaDesde)
        Me.WLFrame1.Location = New System.Drawing.Point(8, 0)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(264, 64)
        Me.WLFrame1.TabIndex = 9
        Me.WLFrame1.TabStop = False
        '
        'lbladvCuentaHasta
        '
        Me.lbladvCuentaHasta.Location = New System.Drawing.Point(15, 36)
        Me.lbladvCuentaHasta.Name = "lbladvCuentaHasta"
        Me.lbladvCuentaHasta.Size = New System.Drawing.Size(81, 17)
        Me.lbladvCuentaHasta.TabIndex = 18
        Me.lbladvCuentaHasta.Text = "Cuenta Hasta"
        '
        'lbladvCuentaDesde
        '
        Me.lbladvCuentaDesde.Location = New System.Drawing.Point(15, 12)
        Me.lbladvCuentaDesde.Name = "lbladvCuentaDesde"
        Me.lbladvCuentaDesde.Size = New System.Drawing.Size(84, 17)
        Me.lbladvCuentaDesde.TabIndex = 19
        Me.lbladvCuentaDesde.Text = "Cuenta Desde"
        '
        'advCuentaHasta
        '
        Me.advCuentaHasta.EntityName = "PlanContable"
        Me.advCuentaHasta.Location = New System.Drawing.Point(104, 36)
        Me.advCuentaHasta.Name = "advCuentaHasta"
        Me.advCuentaHasta.SecondaryDataFields = "IDCContable"
        Me.advCuentaHasta.Size = New System.Drawing.Size(103, 21)
        Me.advCuentaHasta.TabIndex = 1
        '
        'advCuentaDesde
        '
        Me.advCuentaDesde.EntityName = "PlanContable"
        Me.advCuentaDesde.Location = New System.Drawing.Point(104, 12)
        Me.advCuentaDesde.Name = "advCuentaDesde"
        Me.advCuentaDesde.SecondaryDataFields = "IDCContable"
        Me.advCuentaDesde.Size = New System.Drawing.Size(104, 21)
        Me.advCuentaDesde.TabIndex = 0
        '
        'frmPreInforme
        '
        Me.AcceptButton = Me.cmbAceptar
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmbCancelar
        Me.ClientSize = New System.Drawing.Size(280, 205)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.WLFrame2)
        Me.Controls.Add(Me.WLFrame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmPreInforme"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pre Selección Informe"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.WLFrame2.ResumeLayout(False)
        Me.WLFrame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
