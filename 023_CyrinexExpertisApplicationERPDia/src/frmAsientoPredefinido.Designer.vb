Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAsientoPredefinido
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblcbxFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcboAsientoPredeterminado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcboTipoApunte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cboAsientoPredefinido As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboTipoApunte As Cyrinex.Expertis.Engine.UI.ComboBox

    'Nota: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cboAsientoPredefinido_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAsientoPredefinido))
        Dim cboTipoApunte_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblcbxFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboAsientoPredefinido = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboAsientoPredeterminado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboTipoApunte = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboTipoApunte = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        CType(Me.cboAsientoPredefinido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipoApunte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WLFrame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(298, 122)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(77, 24)
        Me.cmbCancelar.TabIndex = 4
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmbAceptar.Location = New System.Drawing.Point(216, 122)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(77, 24)
        Me.cmbAceptar.TabIndex = 3
        Me.cmbAceptar.Text = "Aceptar"
        '
        'cbxFecha
        '
        Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFecha.Location = New System.Drawing.Point(128, 77)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(114, 21)
        Me.cbxFecha.TabIndex = 2
        '
        'lblcbxFecha
        '
        Me.lblcbxFecha.Location = New System.Drawing.Point(11, 81)
        Me.lblcbxFecha.Name = "lblcbxFecha"
        Me.lblcbxFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblcbxFecha.TabIndex = 4
        Me.lblcbxFecha.Text = "Fecha"
        '
        'cboAsientoPredefinido
        '
        cboAsientoPredefinido_DesignTimeLayout.LayoutString = resources.GetString("cboAsientoPredefinido_DesignTimeLayout.LayoutString")
        Me.cboAsientoPredefinido.DesignTimeLayout = cboAsientoPredefinido_DesignTimeLayout
        Me.cboAsientoPredefinido.DisabledBackColor = System.Drawing.Color.White
        Me.cboAsientoPredefinido.DisplayMember = "DescTipoAsiento"
        Me.cboAsientoPredefinido.EntityName = "AsientoPredeter"
        Me.cboAsientoPredefinido.Location = New System.Drawing.Point(133, 19)
        Me.cboAsientoPredefinido.Name = "cboAsientoPredefinido"
        Me.cboAsientoPredefinido.PrimaryDataFields = "IDTipoAsiento"
        Me.cboAsientoPredefinido.SecondaryDataFields = "IDTipoAsiento"
        Me.cboAsientoPredefinido.SelectedIndex = -1
        Me.cboAsientoPredefinido.SelectedItem = Nothing
        Me.cboAsientoPredefinido.Size = New System.Drawing.Size(247, 21)
        Me.cboAsientoPredefinido.TabIndex = 0
        Me.cboAsientoPredefinido.ValueMember = "IDTipoAsiento"
        Me.cboAsientoPredefinido.ViewName = "tbMaestroAsientoPredeter"
        '
        'lblcboAsientoPredeterminado
        '
        Me.lblcboAsientoPredeterminado.Location = New System.Drawing.Point(16, 21)
        Me.lblcboAsientoPredeterminado.Name = "lblcboAsientoPredeterminado"
        Me.lblcboAsientoPredeterminado.Size = New System.Drawing.Size(117, 13)
        Me.lblcboAsientoPredeterminado.TabIndex = 6
        Me.lblcboAsientoPredeterminado.Text = "Asiento Predefinido"
        '
        'cboTipoApunte
        '
        cboTipoApunte_DesignTimeLayout.LayoutString = resources.GetString("cboTipoApunte_DesignTimeLayout.LayoutString")
        Me.cboTipoApunte.DesignTimeLayout = cboTipoApunte_DesignTimeLayout
        Me.cboTipoApunte.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoApunte.DisplayMember = "DescTipoApunte"
        Me.cboTipoApunte.Location = New System.Drawing.Point(133, 47)
        Me.cboTipoApunte.Name = "cboTipoApunte"
        Me.cboTipoApunte.SelectedIndex = -1
        Me.cboTipoApunte.SelectedItem = Nothing
        Me.cboTipoApunte.Size = New System.Drawing.Size(247, 21)
        Me.cboTipoApunte.TabIndex = 1
        '
        'lblcboTipoApunte
        '
        Me.lblcboTipoApunte.Location = New System.Drawing.Point(16, 51)
        Me.lblcboTipoApunte.Name = "lblcboTipoApunte"
        Me.lblcboTipoApunte.Size = New System.Drawing.Size(95, 13)
        Me.lblcboTipoApunte.TabIndex = 8
        Me.lblcboTipoApunte.Text = "Tipo de Asiento"
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.lblcbxFecha)
        Me.WLFrame1.Controls.Add(Me.cmbCancelar)
        Me.WLFrame1.Controls.Add(Me.cbxFecha)
        Me.WLFrame1.Controls.Add(Me.cmbAceptar)
        Me.WLFrame1.Location = New System.Drawing.Point(5, -1)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(384, 153)
        Me.WLFrame1.TabIndex = 4
        Me.WLFrame1.TabStop = False
        '
        'frmAsientoPredefinido
        '
        Me.AcceptButton = Me.cmbAceptar
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmbCancelar
        Me.ClientSize = New System.Drawing.Size(394, 157)
        Me.Controls.Add(Me.lblcboAsientoPredeterminado)
        Me.Controls.Add(Me.cboAsientoPredefinido)
        Me.Controls.Add(Me.lblcboTipoApunte)
        Me.Controls.Add(Me.cboTipoApunte)
        Me.Controls.Add(Me.WLFrame1)
        Me.EntityName = "AsientoPredeter"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAsientoPredefinido"
        Me.NavigationFields = "IDTipoAsiento"
        Me.Text = "Asiento Predefinido"
        Me.ViewName = "tbMaestroAsientoPredeter"
        CType(Me.cboAsientoPredefinido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipoApunte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WLFrame1.ResumeLayout(False)
        Me.WLFrame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
