Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmRenumerarAsientos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents fwiNAsientoNuevo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiNAsientoNuevo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiPorFecha As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiPorAsiento As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiNAsientoDesde As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiNAsientoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim fwiNAsientoDesde_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRenumerarAsientos))
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.fwiNAsientoNuevo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiNAsientoNuevo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPorFecha = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiPorAsiento = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiNAsientoDesde = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiNAsientoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        CType(Me.fwiNAsientoDesde, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(123, 152)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(77, 26)
        Me.cmbCancelar.TabIndex = 5
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmbAceptar.Location = New System.Drawing.Point(42, 152)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(77, 26)
        Me.cmbAceptar.TabIndex = 4
        Me.cmbAceptar.Text = "Aceptar"
        '
        'fwiNAsientoNuevo
        '
        Me.fwiNAsientoNuevo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNAsientoNuevo.Location = New System.Drawing.Point(131, 48)
        Me.fwiNAsientoNuevo.Name = "fwiNAsientoNuevo"
        Me.fwiNAsientoNuevo.Size = New System.Drawing.Size(92, 21)
        Me.fwiNAsientoNuevo.TabIndex = 1
        Me.fwiNAsientoNuevo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lblfwiNAsientoNuevo
        '
        Me.lblfwiNAsientoNuevo.Location = New System.Drawing.Point(19, 48)
        Me.lblfwiNAsientoNuevo.Name = "lblfwiNAsientoNuevo"
        Me.lblfwiNAsientoNuevo.Size = New System.Drawing.Size(107, 13)
        Me.lblfwiNAsientoNuevo.TabIndex = 6
        Me.lblfwiNAsientoNuevo.Text = "Nº Asiento Nuevo"
        '
        'fwiPorFecha
        '
        Me.fwiPorFecha.Location = New System.Drawing.Point(26, 110)
        Me.fwiPorFecha.Name = "fwiPorFecha"
        Me.fwiPorFecha.Size = New System.Drawing.Size(191, 19)
        Me.fwiPorFecha.TabIndex = 3
        Me.fwiPorFecha.Text = "Por Fecha y Nº de Asiento"
        '
        'fwiPorAsiento
        '
        Me.fwiPorAsiento.Checked = True
        Me.fwiPorAsiento.Location = New System.Drawing.Point(26, 92)
        Me.fwiPorAsiento.Name = "fwiPorAsiento"
        Me.fwiPorAsiento.Size = New System.Drawing.Size(150, 12)
        Me.fwiPorAsiento.TabIndex = 2
        Me.fwiPorAsiento.TabStop = True
        Me.fwiPorAsiento.Text = "Por Nº de Asiento"
        '
        'fwiNAsientoDesde
        '
        fwiNAsientoDesde_DesignTimeLayout.LayoutString = resources.GetString("fwiNAsientoDesde_DesignTimeLayout.LayoutString")
        Me.fwiNAsientoDesde.DesignTimeLayout = fwiNAsientoDesde_DesignTimeLayout
        Me.fwiNAsientoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNAsientoDesde.Location = New System.Drawing.Point(131, 17)
        Me.fwiNAsientoDesde.Name = "fwiNAsientoDesde"
        Me.fwiNAsientoDesde.SelectedIndex = -1
        Me.fwiNAsientoDesde.SelectedItem = Nothing
        Me.fwiNAsientoDesde.Size = New System.Drawing.Size(92, 21)
        Me.fwiNAsientoDesde.TabIndex = 0
        Me.fwiNAsientoDesde.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lblfwiNAsientoDesde
        '
        Me.lblfwiNAsientoDesde.Location = New System.Drawing.Point(19, 17)
        Me.lblfwiNAsientoDesde.Name = "lblfwiNAsientoDesde"
        Me.lblfwiNAsientoDesde.Size = New System.Drawing.Size(67, 13)
        Me.lblfwiNAsientoDesde.TabIndex = 7
        Me.lblfwiNAsientoDesde.Text = "Nº Asiento"
        '
        'WLFrame2
        '
        Me.WLFrame2.Location = New System.Drawing.Point(18, 77)
        Me.WLFrame2.Name = "WLFrame2"
        Me.WLFrame2.Size = New System.Drawing.Size(205, 60)
        Me.WLFrame2.TabIndex = 7
        Me.WLFrame2.TabStop = False
        '
        'WLFrame1
        '
        Me.WLFrame1.Location = New System.Drawing.Point(7, 6)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(222, 140)
        Me.WLFrame1.TabIndex = 6
        Me.WLFrame1.TabStop = False
        '
        'frmRenumerarAsientos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(238, 181)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.lblfwiNAsientoNuevo)
        Me.Controls.Add(Me.fwiNAsientoNuevo)
        Me.Controls.Add(Me.fwiPorFecha)
        Me.Controls.Add(Me.fwiPorAsiento)
        Me.Controls.Add(Me.lblfwiNAsientoDesde)
        Me.Controls.Add(Me.fwiNAsientoDesde)
        Me.Controls.Add(Me.WLFrame2)
        Me.Controls.Add(Me.WLFrame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRenumerarAsientos"
        Me.Text = "Renumerar Asientos"
        CType(Me.fwiNAsientoDesde, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
