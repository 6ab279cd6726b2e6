Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAsientoReparto
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAsientoReparto))
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblcboAsientoPredeterminado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboAsientoPredefinido = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraReparto = New Cyrinex.Expertis.Engine.UI.Frame
        Me.nbxPeriodo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cboUnidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblPeriodicidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlBottom.suspendlayout()
        CType(Me.cboAsientoPredefinido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraReparto.SuspendLayout()
        CType(Me.cboUnidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmbCancelar)
        Me.pnlBottom.Controls.Add(Me.cmbAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 158)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(420, 59)
        Me.pnlBottom.TabIndex = 1
        '
        'cmbCancelar
        '
        Me.cmbCancelar.Location = New System.Drawing.Point(229, 11)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(95, 38)
        Me.cmbCancelar.TabIndex = 6
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(102, 11)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(95, 38)
        Me.cmbAceptar.TabIndex = 5
        Me.cmbAceptar.Text = "Aceptar"
        '
        'lblcboAsientoPredeterminado
        '
        Me.lblcboAsientoPredeterminado.Location = New System.Drawing.Point(16, 39)
        Me.lblcboAsientoPredeterminado.Name = "lblcboAsientoPredeterminado"
        Me.lblcboAsientoPredeterminado.Size = New System.Drawing.Size(117, 13)
        Me.lblcboAsientoPredeterminado.TabIndex = 8
        Me.lblcboAsientoPredeterminado.Text = "Asiento Predefinido"
        '
        'cboAsientoPredefinido
        '
        GridEXLayout1.LayoutString = resources.GetString("cboAsientoPredefinido_DesignTimeLayout.LayoutString")
        Me.cboAsientoPredefinido.DesignTimeLayout = GridEXLayout1
        Me.cboAsientoPredefinido.DisabledBackColor = System.Drawing.Color.White
        Me.cboAsientoPredefinido.DisplayMember = "DescTipoAsiento"
        Me.cboAsientoPredefinido.EntityName = "AsientoPredeter"
        Me.cboAsientoPredefinido.Location = New System.Drawing.Point(143, 35)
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
        'lblFechaInicio
        '
        Me.lblFechaInicio.Location = New System.Drawing.Point(16, 67)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaInicio.TabIndex = 9
        Me.lblFechaInicio.Text = "Fecha Inicio"
        '
        'lblFechaFin
        '
        Me.lblFechaFin.Location = New System.Drawing.Point(16, 93)
        Me.lblFechaFin.Name = "lblFechaFin"
        Me.lblFechaFin.Size = New System.Drawing.Size(60, 13)
        Me.lblFechaFin.TabIndex = 10
        Me.lblFechaFin.Text = "Fecha Fin"
        '
        'FraReparto
        '
        Me.FraReparto.Controls.Add(Me.nbxPeriodo)
        Me.FraReparto.Controls.Add(Me.cboUnidad)
        Me.FraReparto.Controls.Add(Me.cbxFechaFin)
        Me.FraReparto.Controls.Add(Me.cbxFechaInicio)
        Me.FraReparto.Controls.Add(Me.lblPeriodicidad)
        Me.FraReparto.Controls.Add(Me.lblcboAsientoPredeterminado)
        Me.FraReparto.Controls.Add(Me.lblFechaFin)
        Me.FraReparto.Controls.Add(Me.cboAsientoPredefinido)
        Me.FraReparto.Controls.Add(Me.lblFechaInicio)
        Me.FraReparto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraReparto.Location = New System.Drawing.Point(0, 0)
        Me.FraReparto.Name = "FraReparto"
        Me.FraReparto.Size = New System.Drawing.Size(420, 158)
        Me.FraReparto.TabIndex = 0
        Me.FraReparto.TabStop = False
        Me.FraReparto.Text = "Datos para Generar Asientos de Reparto"
        '
        'nbxPeriodo
        '
        Me.nbxPeriodo.DecimalDigits = 0
        Me.nbxPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.nbxPeriodo.Location = New System.Drawing.Point(143, 116)
        Me.nbxPeriodo.Name = "nbxPeriodo"
        Me.nbxPeriodo.Size = New System.Drawing.Size(54, 21)
        Me.nbxPeriodo.TabIndex = 3
        '
        'cboUnidad
        '
        GridEXLayout2.LayoutString = resources.GetString("cboUnidad_DesignTimeLayout.LayoutString")
        Me.cboUnidad.DesignTimeLayout = GridEXLayout2
        Me.cboUnidad.DisabledBackColor = System.Drawing.Color.White
        Me.cboUnidad.DisplayMember = "Text"
        Me.cboUnidad.Location = New System.Drawing.Point(203, 116)
        Me.cboUnidad.Name = "cboUnidad"
        Me.cboUnidad.SelectedIndex = -1
        Me.cboUnidad.SelectedItem = Nothing
        Me.cboUnidad.Size = New System.Drawing.Size(187, 21)
        Me.cboUnidad.TabIndex = 4
        Me.cboUnidad.ValueMember = "Value"
        '
        'cbxFechaFin
        '
        Me.cbxFechaFin.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFin.Location = New System.Drawing.Point(143, 89)
        Me.cbxFechaFin.Name = "cbxFechaFin"
        Me.cbxFechaFin.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaFin.TabIndex = 2
        '
        'cbxFechaInicio
        '
        Me.cbxFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicio.Location = New System.Drawing.Point(143, 63)
        Me.cbxFechaInicio.Name = "cbxFechaInicio"
        Me.cbxFechaInicio.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaInicio.TabIndex = 1
        '
        'lblPeriodicidad
        '
        Me.lblPeriodicidad.Location = New System.Drawing.Point(16, 120)
        Me.lblPeriodicidad.Name = "lblPeriodicidad"
        Me.lblPeriodicidad.Size = New System.Drawing.Size(76, 13)
        Me.lblPeriodicidad.TabIndex = 12
        Me.lblPeriodicidad.Text = "Periodicidad"
        '
        'frmAsientoReparto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 217)
        Me.Controls.Add(Me.FraReparto)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmAsientoReparto"
        Me.Text = "Asiento de  Reparto"
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.cboAsientoPredefinido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraReparto.ResumeLayout(False)
        Me.FraReparto.PerformLayout()
        CType(Me.cboUnidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblcboAsientoPredeterminado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboAsientoPredefinido As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraReparto As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblPeriodicidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents nbxPeriodo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cboUnidad As Cyrinex.Expertis.Engine.UI.ComboBox
End Class
End Namespace
