Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeleccionarEjercicio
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
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulblEjercicio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFechaApunte = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaApunte = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.pnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 89)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(468, 57)
        Me.pnlBottom.TabIndex = 0
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(248, 13)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(85, 35)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(130, 13)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(85, 35)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'lblEjercicio
        '
        Me.lblEjercicio.Location = New System.Drawing.Point(27, 24)
        Me.lblEjercicio.Name = "lblEjercicio"
        Me.lblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblEjercicio.TabIndex = 1
        Me.lblEjercicio.Text = "Ejercicio"
        '
        'AdvIDEjercicio
        '
        Me.AdvIDEjercicio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEjercicio", Me.ulblEjercicio)})
        Me.AdvIDEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEjercicio.DisplayField = "IDEjercicio"
        Me.AdvIDEjercicio.EntityName = "EjercicioContable"
        Me.AdvIDEjercicio.Location = New System.Drawing.Point(124, 19)
        Me.AdvIDEjercicio.Name = "AdvIDEjercicio"
        Me.AdvIDEjercicio.PrimaryDataFields = "IDEjercicio"
        Me.AdvIDEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.AdvIDEjercicio.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDEjercicio.TabIndex = 2
        '
        'ulblEjercicio
        '
        Me.ulblEjercicio.Location = New System.Drawing.Point(229, 19)
        Me.ulblEjercicio.Name = "ulblEjercicio"
        Me.ulblEjercicio.Size = New System.Drawing.Size(194, 23)
        Me.ulblEjercicio.TabIndex = 3
        Me.ulblEjercicio.UseMnemonic = False
        '
        'lblFechaApunte
        '
        Me.lblFechaApunte.Location = New System.Drawing.Point(27, 55)
        Me.lblFechaApunte.Name = "lblFechaApunte"
        Me.lblFechaApunte.Size = New System.Drawing.Size(84, 13)
        Me.lblFechaApunte.TabIndex = 4
        Me.lblFechaApunte.Text = "Fecha Apunte"
        '
        'fwiFechaApunte
        '
        Me.fwiFechaApunte.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaApunte.Location = New System.Drawing.Point(124, 55)
        Me.fwiFechaApunte.Name = "fwiFechaApunte"
        Me.fwiFechaApunte.Size = New System.Drawing.Size(100, 21)
        Me.fwiFechaApunte.TabIndex = 64
        '
        'frmSeleccionarEjercicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(468, 146)
        Me.Controls.Add(Me.fwiFechaApunte)
        Me.Controls.Add(Me.lblFechaApunte)
        Me.Controls.Add(Me.ulblEjercicio)
        Me.Controls.Add(Me.AdvIDEjercicio)
        Me.Controls.Add(Me.lblEjercicio)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSeleccionarEjercicio"
        Me.Text = "Seleccionar Ejercicio Destino"
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents lblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ulblEjercicio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblFechaApunte As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiFechaApunte As Cyrinex.Expertis.Engine.UI.CalendarBox
End Class
End Namespace
