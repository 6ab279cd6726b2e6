<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerarParte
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
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.advIDGrupo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescGrupo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblGrupo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDSubTipoTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescSubtipotrabajo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblSubTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescFinca = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDFincaHija = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescFincaHija = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFincaHija = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDObjetivoCampo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDObjetivoCampo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescObjetivo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Controls.Add(Me.cmbAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 163)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(432, 46)
        Me.Panel1.TabIndex = 6
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(219, 8)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(83, 30)
        Me.cmbCancelar.TabIndex = 1
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(130, 8)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(83, 30)
        Me.cmbAceptar.TabIndex = 0
        Me.cmbAceptar.Text = "Aceptar"
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(12, 14)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(74, 13)
        Me.lblFecha.TabIndex = 1
        Me.lblFecha.Text = "Fecha Parte"
        '
        'cbxFecha
        '
        Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFecha.Location = New System.Drawing.Point(88, 9)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(117, 21)
        Me.cbxFecha.TabIndex = 0
        '
        'advIDGrupo
        '
        Me.advIDGrupo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescGrupo", Me.ulDescGrupo)})
        Me.advIDGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDGrupo.EntityName = "Grupo"
        Me.advIDGrupo.Location = New System.Drawing.Point(88, 137)
        Me.advIDGrupo.Name = "advIDGrupo"
        Me.advIDGrupo.SecondaryDataFields = "IDGrupo"
        Me.advIDGrupo.Size = New System.Drawing.Size(117, 23)
        Me.advIDGrupo.TabIndex = 5
        '
        'ulDescGrupo
        '
        Me.ulDescGrupo.Location = New System.Drawing.Point(209, 137)
        Me.ulDescGrupo.Name = "ulDescGrupo"
        Me.ulDescGrupo.Size = New System.Drawing.Size(209, 23)
        Me.ulDescGrupo.TabIndex = 26
        '
        'lblGrupo
        '
        Me.lblGrupo.Location = New System.Drawing.Point(12, 142)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(42, 13)
        Me.lblGrupo.TabIndex = 4
        Me.lblGrupo.Text = "Grupo"
        '
        'advIDSubTipoTrabajo
        '
        Me.advIDSubTipoTrabajo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSubtipotrabajo", Me.ulDescSubtipotrabajo)})
        Me.advIDSubTipoTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSubTipoTrabajo.EntityName = "ObraSubtipoTrabajo"
        Me.advIDSubTipoTrabajo.Location = New System.Drawing.Point(88, 33)
        Me.advIDSubTipoTrabajo.Name = "advIDSubTipoTrabajo"
        Me.advIDSubTipoTrabajo.SecondaryDataFields = "IDSubtipoTrabajo"
        Me.advIDSubTipoTrabajo.Size = New System.Drawing.Size(117, 23)
        Me.advIDSubTipoTrabajo.TabIndex = 1
        '
        'ulDescSubtipotrabajo
        '
        Me.ulDescSubtipotrabajo.Location = New System.Drawing.Point(209, 33)
        Me.ulDescSubtipotrabajo.Name = "ulDescSubtipotrabajo"
        Me.ulDescSubtipotrabajo.Size = New System.Drawing.Size(209, 23)
        Me.ulDescSubtipotrabajo.TabIndex = 22
        '
        'lblSubTipo
        '
        Me.lblSubTipo.Location = New System.Drawing.Point(12, 38)
        Me.lblSubTipo.Name = "lblSubTipo"
        Me.lblSubTipo.Size = New System.Drawing.Size(76, 13)
        Me.lblSubTipo.TabIndex = 7
        Me.lblSubTipo.Text = "Tratamiento"
        '
        'advIDFinca
        '
        Me.advIDFinca.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFinca", Me.ulDescFinca)})
        Me.advIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFinca.DisplayField = "CFinca"
        Me.advIDFinca.EntityName = "BdgFinca"
        Me.advIDFinca.Location = New System.Drawing.Point(88, 59)
        Me.advIDFinca.Name = "advIDFinca"
        Me.advIDFinca.SecondaryDataFields = "IDFinca"
        Me.advIDFinca.Size = New System.Drawing.Size(117, 23)
        Me.advIDFinca.TabIndex = 2
        '
        'ulDescFinca
        '
        Me.ulDescFinca.Location = New System.Drawing.Point(209, 59)
        Me.ulDescFinca.Name = "ulDescFinca"
        Me.ulDescFinca.Size = New System.Drawing.Size(209, 23)
        Me.ulDescFinca.TabIndex = 23
        '
        'advIDFincaHija
        '
        Me.advIDFincaHija.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFinca", Me.ulDescFincaHija)})
        Me.advIDFincaHija.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFincaHija.DisplayField = "CFinca"
        Me.advIDFincaHija.EntityName = "BdgFinca"
        Me.advIDFincaHija.Location = New System.Drawing.Point(88, 85)
        Me.advIDFincaHija.Name = "advIDFincaHija"
        Me.advIDFincaHija.SecondaryDataFields = "IDFinca"
        Me.advIDFincaHija.Size = New System.Drawing.Size(117, 23)
        Me.advIDFincaHija.TabIndex = 3
        '
        'ulDescFincaHija
        '
        Me.ulDescFincaHija.Location = New System.Drawing.Point(209, 85)
        Me.ulDescFincaHija.Name = "ulDescFincaHija"
        Me.ulDescFincaHija.Size = New System.Drawing.Size(209, 23)
        Me.ulDescFincaHija.TabIndex = 24
        '
        'lblFincaHija
        '
        Me.lblFincaHija.Location = New System.Drawing.Point(12, 90)
        Me.lblFincaHija.Name = "lblFincaHija"
        Me.lblFincaHija.Size = New System.Drawing.Size(62, 13)
        Me.lblFincaHija.TabIndex = 18
        Me.lblFincaHija.Text = "Finca Hija"
        '
        'lblFinca
        '
        Me.lblFinca.Location = New System.Drawing.Point(12, 64)
        Me.lblFinca.Name = "lblFinca"
        Me.lblFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblFinca.TabIndex = 16
        Me.lblFinca.Text = "Finca"
        '
        'lblIDObjetivoCampo
        '
        Me.lblIDObjetivoCampo.Location = New System.Drawing.Point(12, 116)
        Me.lblIDObjetivoCampo.Name = "lblIDObjetivoCampo"
        Me.lblIDObjetivoCampo.Size = New System.Drawing.Size(55, 13)
        Me.lblIDObjetivoCampo.TabIndex = 21
        Me.lblIDObjetivoCampo.Text = "Objetivo"
        '
        'advIDObjetivoCampo
        '
        Me.advIDObjetivoCampo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescObjetivoCampo", Me.ulDescObjetivo)})
        Me.advIDObjetivoCampo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDObjetivoCampo.EntityName = "BdgObjetivosCampo"
        Me.advIDObjetivoCampo.Location = New System.Drawing.Point(88, 111)
        Me.advIDObjetivoCampo.Name = "advIDObjetivoCampo"
        Me.advIDObjetivoCampo.SecondaryDataFields = "IDObjetivoCampo"
        Me.advIDObjetivoCampo.Size = New System.Drawing.Size(117, 23)
        Me.advIDObjetivoCampo.TabIndex = 4
        '
        'ulDescObjetivo
        '
        Me.ulDescObjetivo.Location = New System.Drawing.Point(211, 114)
        Me.ulDescObjetivo.Name = "ulDescObjetivo"
        Me.ulDescObjetivo.Size = New System.Drawing.Size(209, 23)
        Me.ulDescObjetivo.TabIndex = 25
        '
        'frmGenerarParte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(432, 209)
        Me.Controls.Add(Me.ulDescGrupo)
        Me.Controls.Add(Me.ulDescObjetivo)
        Me.Controls.Add(Me.ulDescFincaHija)
        Me.Controls.Add(Me.ulDescFinca)
        Me.Controls.Add(Me.ulDescSubtipotrabajo)
        Me.Controls.Add(Me.lblIDObjetivoCampo)
        Me.Controls.Add(Me.advIDObjetivoCampo)
        Me.Controls.Add(Me.advIDFinca)
        Me.Controls.Add(Me.advIDFincaHija)
        Me.Controls.Add(Me.lblFincaHija)
        Me.Controls.Add(Me.lblFinca)
        Me.Controls.Add(Me.advIDSubTipoTrabajo)
        Me.Controls.Add(Me.lblSubTipo)
        Me.Controls.Add(Me.lblGrupo)
        Me.Controls.Add(Me.advIDGrupo)
        Me.Controls.Add(Me.cbxFecha)
        Me.Controls.Add(Me.lblFecha)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerarParte"
        Me.Text = "Datos generales del parte"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents advIDGrupo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblGrupo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDSubTipoTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblSubTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFincaHija As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFincaHija As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDObjetivoCampo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDObjetivoCampo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescSubtipotrabajo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulDescFincaHija As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulDescFinca As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulDescObjetivo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulDescGrupo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
End Class
