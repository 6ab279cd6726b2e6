Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmITNoAccidente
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
    Friend WithEvents ulbDescSeccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtIdTipoIT As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblIdTipoIT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbTotalDias As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents clbFechaFinIT As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaInicioIT As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaInicioIT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalDias As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFinIT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblIDPatologia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDPatologia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbDescPatologia As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents txtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDiagnostico As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDiagnostico As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblObservaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMedico As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtMedico As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ulbDescSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtIdTipoIT = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIdTipoIT = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIdEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbTotalDias = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.clbFechaFinIT = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaInicioIT = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaInicioIT = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalDias = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFinIT = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblIDPatologia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDPatologia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescPatologia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.txtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDiagnostico = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDiagnostico = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblObservaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMedico = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMedico = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Frame1.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'ulbDescSeccion
        '
        Me.TryDataBinding(Me.ulbDescSeccion, New System.Windows.Forms.Binding("Text", Me, "DescSeccion"))
        Me.ulbDescSeccion.Location = New System.Drawing.Point(534, 9)
        Me.ulbDescSeccion.Name = "ulbDescSeccion"
        Me.ulbDescSeccion.Size = New System.Drawing.Size(157, 23)
        Me.ulbDescSeccion.TabIndex = 5
        '
        'advIDSeccion
        '
        Me.advIDSeccion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSeccion", Me.ulbDescSeccion)})
        Me.TryDataBinding(Me.advIDSeccion, New System.Windows.Forms.Binding("Text", Me, "IDSeccion"))
        Me.advIDSeccion.EntityName = "RHSeccion"
        Me.advIDSeccion.Location = New System.Drawing.Point(473, 9)
        Me.advIDSeccion.Name = "advIDSeccion"
        Me.advIDSeccion.PrimaryDataFields = "IDSeccion"
        Me.advIDSeccion.SecondaryDataFields = "IdSeccion"
        Me.advIDSeccion.Size = New System.Drawing.Size(58, 23)
        Me.advIDSeccion.TabIndex = 4
        '
        'ulbDescEmpresa
        '
        Me.TryDataBinding(Me.ulbDescEmpresa, New System.Windows.Forms.Binding("Text", Me, "DescEmpresa"))
        Me.ulbDescEmpresa.Location = New System.Drawing.Point(288, 9)
        Me.ulbDescEmpresa.Name = "ulbDescEmpresa"
        Me.ulbDescEmpresa.Size = New System.Drawing.Size(120, 23)
        Me.ulbDescEmpresa.TabIndex = 3
        '
        'advIdEmpresa
        '
        Me.advIdEmpresa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEmpresa", Me.ulbDescEmpresa)})
        Me.TryDataBinding(Me.advIdEmpresa, New System.Windows.Forms.Binding("Text", Me, "IdEmpresa"))
        Me.advIdEmpresa.EntityName = "RHEmpresa"
        Me.advIdEmpresa.Location = New System.Drawing.Point(185, 9)
        Me.advIdEmpresa.Name = "advIdEmpresa"
        Me.advIdEmpresa.PrimaryDataFields = "IdEmpresa"
        Me.advIdEmpresa.SecondaryDataFields = "IdEmpresa"
        Me.advIdEmpresa.Size = New System.Drawing.Size(95, 23)
        Me.advIdEmpresa.TabIndex = 2
        '
        'txtIdTipoIT
        '
        Me.TryDataBinding(Me.txtIdTipoIT, New System.Windows.Forms.Binding("Text", Me, "IdTipoIT"))
        Me.txtIdTipoIT.Enabled = False
        Me.txtIdTipoIT.Location = New System.Drawing.Point(61, 11)
        Me.txtIdTipoIT.Name = "txtIdTipoIT"
        Me.txtIdTipoIT.Size = New System.Drawing.Size(56, 21)
        Me.txtIdTipoIT.TabIndex = 1
        '
        'lblIdTipoIT
        '
        Me.lblIdTipoIT.Location = New System.Drawing.Point(9, 13)
        Me.lblIdTipoIT.Name = "lblIdTipoIT"
        Me.lblIdTipoIT.Size = New System.Drawing.Size(44, 17)
        Me.lblIdTipoIT.TabIndex = 21
        Me.lblIdTipoIT.Text = "Tipo IT"
        '
        'lblIdEmpresa
        '
        Me.lblIdEmpresa.Location = New System.Drawing.Point(124, 11)
        Me.lblIdEmpresa.Name = "lblIdEmpresa"
        Me.lblIdEmpresa.Size = New System.Drawing.Size(54, 17)
        Me.lblIdEmpresa.TabIndex = 23
        Me.lblIdEmpresa.Text = "Empresa"
        '
        'lblIDSeccion
        '
        Me.lblIDSeccion.Location = New System.Drawing.Point(418, 12)
        Me.lblIDSeccion.Name = "lblIDSeccion"
        Me.lblIDSeccion.Size = New System.Drawing.Size(48, 17)
        Me.lblIDSeccion.TabIndex = 26
        Me.lblIDSeccion.Text = "Sección"
        '
        'ntbTotalDias
        '
        Me.TryDataBinding(Me.ntbTotalDias, New System.Windows.Forms.Binding("Value", Me, "TotalDias"))
        Me.ntbTotalDias.DecimalDigits = 0
        Me.ntbTotalDias.Enabled = False
        Me.ntbTotalDias.Location = New System.Drawing.Point(584, 21)
        Me.ntbTotalDias.Name = "ntbTotalDias"
        Me.ntbTotalDias.Size = New System.Drawing.Size(72, 21)
        Me.ntbTotalDias.TabIndex = 9
        '
        'clbFechaFinIT
        '
        Me.TryDataBinding(Me.clbFechaFinIT, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFinIT"))
        Me.clbFechaFinIT.Location = New System.Drawing.Point(352, 21)
        Me.clbFechaFinIT.Name = "clbFechaFinIT"
        Me.clbFechaFinIT.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaFinIT.TabIndex = 8
        '
        'clbFechaInicioIT
        '
        Me.TryDataBinding(Me.clbFechaInicioIT, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicioIT"))
        Me.clbFechaInicioIT.Location = New System.Drawing.Point(93, 21)
        Me.clbFechaInicioIT.Name = "clbFechaInicioIT"
        Me.clbFechaInicioIT.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaInicioIT.TabIndex = 7
        '
        'lblFechaInicioIT
        '
        Me.lblFechaInicioIT.Location = New System.Drawing.Point(13, 25)
        Me.lblFechaInicioIT.Name = "lblFechaInicioIT"
        Me.lblFechaInicioIT.Size = New System.Drawing.Size(72, 17)
        Me.lblFechaInicioIT.TabIndex = 29
        Me.lblFechaInicioIT.Text = "Fecha Inicio"
        '
        'lblTotalDias
        '
        Me.lblTotalDias.Location = New System.Drawing.Point(512, 25)
        Me.lblTotalDias.Name = "lblTotalDias"
        Me.lblTotalDias.Size = New System.Drawing.Size(61, 17)
        Me.lblTotalDias.TabIndex = 33
        Me.lblTotalDias.Text = "Total Días"
        '
        'lblFechaFinIT
        '
        Me.lblFechaFinIT.Location = New System.Drawing.Point(280, 25)
        Me.lblFechaFinIT.Name = "lblFechaFinIT"
        Me.lblFechaFinIT.Size = New System.Drawing.Size(58, 17)
        Me.lblFechaFinIT.TabIndex = 31
        Me.lblFechaFinIT.Text = "Fecha Fin"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.ntbTotalDias)
        Me.Frame1.Controls.Add(Me.clbFechaFinIT)
        Me.Frame1.Controls.Add(Me.clbFechaInicioIT)
        Me.Frame1.Controls.Add(Me.lblFechaInicioIT)
        Me.Frame1.Controls.Add(Me.lblTotalDias)
        Me.Frame1.Controls.Add(Me.lblFechaFinIT)
        Me.Frame1.Location = New System.Drawing.Point(8, 38)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(680, 56)
        Me.Frame1.TabIndex = 6
        Me.Frame1.TabStop = False
        '
        'lblIDPatologia
        '
        Me.lblIDPatologia.Location = New System.Drawing.Point(10, 100)
        Me.lblIDPatologia.Name = "lblIDPatologia"
        Me.lblIDPatologia.Size = New System.Drawing.Size(56, 17)
        Me.lblIDPatologia.TabIndex = 36
        Me.lblIDPatologia.Text = "Patología"
        '
        'advIDPatologia
        '
        Me.advIDPatologia.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescPatologia", Me.ulbDescPatologia)})
        Me.TryDataBinding(Me.advIDPatologia, New System.Windows.Forms.Binding("Text", Me, "IDPatologia"))
        Me.advIDPatologia.EntityName = "RHPatologia"
        Me.advIDPatologia.Location = New System.Drawing.Point(104, 99)
        Me.advIDPatologia.Name = "advIDPatologia"
        Me.advIDPatologia.PrimaryDataFields = "IDPatologia"
        Me.advIDPatologia.SecondaryDataFields = "IdPatologia"
        Me.advIDPatologia.Size = New System.Drawing.Size(64, 23)
        Me.advIDPatologia.TabIndex = 10
        '
        'ulbDescPatologia
        '
        Me.TryDataBinding(Me.ulbDescPatologia, New System.Windows.Forms.Binding("Text", Me, "DescPatologia"))
        Me.ulbDescPatologia.Location = New System.Drawing.Point(176, 99)
        Me.ulbDescPatologia.Name = "ulbDescPatologia"
        Me.ulbDescPatologia.Size = New System.Drawing.Size(512, 24)
        Me.ulbDescPatologia.TabIndex = 11
        '
        'txtObservaciones
        '
        Me.TryDataBinding(Me.txtObservaciones, New System.Windows.Forms.Binding("Text", Me, "Observaciones"))
        Me.txtObservaciones.Location = New System.Drawing.Point(104, 174)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(584, 44)
        Me.txtObservaciones.TabIndex = 13
        '
        'txtDiagnostico
        '
        Me.TryDataBinding(Me.txtDiagnostico, New System.Windows.Forms.Binding("Text", Me, "Diagnostico"))
        Me.txtDiagnostico.Location = New System.Drawing.Point(104, 126)
        Me.txtDiagnostico.Multiline = True
        Me.txtDiagnostico.Name = "txtDiagnostico"
        Me.txtDiagnostico.Size = New System.Drawing.Size(584, 44)
        Me.txtDiagnostico.TabIndex = 12
        '
        'lblDiagnostico
        '
        Me.lblDiagnostico.Location = New System.Drawing.Point(10, 128)
        Me.lblDiagnostico.Name = "lblDiagnostico"
        Me.lblDiagnostico.Size = New System.Drawing.Size(70, 17)
        Me.lblDiagnostico.TabIndex = 39
        Me.lblDiagnostico.Text = "Diagnóstico"
        '
        'lblObservaciones
        '
        Me.lblObservaciones.Location = New System.Drawing.Point(10, 175)
        Me.lblObservaciones.Name = "lblObservaciones"
        Me.lblObservaciones.Size = New System.Drawing.Size(87, 17)
        Me.lblObservaciones.TabIndex = 41
        Me.lblObservaciones.Text = "Observaciones"
        '
        'lblMedico
        '
        Me.lblMedico.Location = New System.Drawing.Point(10, 224)
        Me.lblMedico.Name = "lblMedico"
        Me.lblMedico.Size = New System.Drawing.Size(43, 17)
        Me.lblMedico.TabIndex = 43
        Me.lblMedico.Text = "Médico"
        '
        'txtMedico
        '
        Me.TryDataBinding(Me.txtMedico, New System.Windows.Forms.Binding("Text", Me, "Medico"))
        Me.txtMedico.Location = New System.Drawing.Point(104, 222)
        Me.txtMedico.Name = "txtMedico"
        Me.txtMedico.Size = New System.Drawing.Size(584, 21)
        Me.txtMedico.TabIndex = 14
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmbCancelar)
        Me.pnlBottom.Controls.Add(Me.CmbAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 246)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(696, 40)
        Me.pnlBottom.TabIndex = 45
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(359, 6)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 16
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CmbAceptar.Location = New System.Drawing.Point(252, 6)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 15
        Me.CmbAceptar.Text = "Aceptar"
        '
        'frmITNoAccidente
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 286)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.txtMedico)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Controls.Add(Me.txtDiagnostico)
        Me.Controls.Add(Me.lblDiagnostico)
        Me.Controls.Add(Me.lblObservaciones)
        Me.Controls.Add(Me.ulbDescPatologia)
        Me.Controls.Add(Me.advIDPatologia)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.ulbDescSeccion)
        Me.Controls.Add(Me.advIDSeccion)
        Me.Controls.Add(Me.ulbDescEmpresa)
        Me.Controls.Add(Me.advIdEmpresa)
        Me.Controls.Add(Me.txtIdTipoIT)
        Me.Controls.Add(Me.lblIdTipoIT)
        Me.Controls.Add(Me.lblIdEmpresa)
        Me.Controls.Add(Me.lblIDSeccion)
        Me.Controls.Add(Me.lblIDPatologia)
        Me.Controls.Add(Me.lblMedico)
        Me.EntityName = "RHOperarioIT"
        Me.Name = "frmITNoAccidente"
        Me.NavigationFields = "IDOperarioIT"
        Me.Text = "Detalle de Parte de IT"
        Me.ViewName = "vfrmRHParteNOAccidente"
        Me.Frame1.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
