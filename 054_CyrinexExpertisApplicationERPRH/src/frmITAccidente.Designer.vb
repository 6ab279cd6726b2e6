Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmITAccidente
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

    Friend WithEvents txtSecuelas As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblSecuelas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDescForma As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDForma As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDForma As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdTipoIT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDescripcion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAsistencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblObservaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDLugar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDDesviacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDTipoTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDActividadFisica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIdTipoIT As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ntbDiaMes As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtDiaSemana As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescripcion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDiagnostico As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtAsistencia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents clbFechaAccidente As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ntbTotalDias As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents clbFechaFinIT As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaInicioIT As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaInicioIT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFinIT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalDias As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaAccidente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDiaSemana As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDiaMes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDParteLesionada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDParteLesionada As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbDescParteLesionada As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIDTipoLesion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDiagnostico As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDTipoLesion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDLugar As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDActividadFisica As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDTipoTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDDesviacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbDescTipoLesion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescSeccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescLugar As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescTipoTrabajo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescActividadFisica As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescDesviacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblHoraTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblHoraDia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbHoraDia As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbHoraTrabajo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblIdTipoIT = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIdTipoIT = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ntbHoraTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbHoraDia = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbDiaMes = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtDiaSemana = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.clbFechaAccidente = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ntbTotalDias = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.clbFechaFinIT = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaInicioIT = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaInicioIT = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalDias = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaAccidente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDiaSemana = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDiaMes = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFinIT = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblHoraTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblHoraDia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIdEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblDescripcion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescripcion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDiagnostico = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDiagnostico = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAsistencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAsistencia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblObservaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblSecuelas = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSecuelas = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIDLugar = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDLugar = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescLugar = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDTipoTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDTipoTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescTipoTrabajo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDActividadFisica = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDActividadFisica = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescActividadFisica = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDDesviacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDDesviacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescDesviacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDForma = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDForma = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescForma = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDParteLesionada = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDParteLesionada = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescParteLesionada = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDTipoLesion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDTipoLesion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescTipoLesion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Frame1.SuspendLayout()
        Me.pnlBottom.suspendlayout()
        Me.SuspendLayout()
        '
        'lblIdTipoIT
        '
        Me.lblIdTipoIT.Location = New System.Drawing.Point(9, 13)
        Me.lblIdTipoIT.Name = "lblIdTipoIT"
        Me.lblIdTipoIT.Size = New System.Drawing.Size(44, 17)
        Me.lblIdTipoIT.TabIndex = 0
        Me.lblIdTipoIT.Text = "Tipo IT"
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
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.ntbHoraTrabajo)
        Me.Frame1.Controls.Add(Me.ntbHoraDia)
        Me.Frame1.Controls.Add(Me.ntbDiaMes)
        Me.Frame1.Controls.Add(Me.txtDiaSemana)
        Me.Frame1.Controls.Add(Me.clbFechaAccidente)
        Me.Frame1.Controls.Add(Me.ntbTotalDias)
        Me.Frame1.Controls.Add(Me.clbFechaFinIT)
        Me.Frame1.Controls.Add(Me.clbFechaInicioIT)
        Me.Frame1.Controls.Add(Me.lblFechaInicioIT)
        Me.Frame1.Controls.Add(Me.lblTotalDias)
        Me.Frame1.Controls.Add(Me.lblFechaAccidente)
        Me.Frame1.Controls.Add(Me.lblDiaSemana)
        Me.Frame1.Controls.Add(Me.lblDiaMes)
        Me.Frame1.Controls.Add(Me.lblFechaFinIT)
        Me.Frame1.Controls.Add(Me.lblHoraTrabajo)
        Me.Frame1.Controls.Add(Me.lblHoraDia)
        Me.Frame1.Location = New System.Drawing.Point(8, 38)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(680, 98)
        Me.Frame1.TabIndex = 6
        Me.Frame1.TabStop = False
        '
        'ntbHoraTrabajo
        '
        Me.TryDataBinding(Me.ntbHoraTrabajo, New System.Windows.Forms.Binding("Value", Me, "HoraTrabajo"))
        Me.ntbHoraTrabajo.DecimalDigits = 2
        Me.ntbHoraTrabajo.Location = New System.Drawing.Point(359, 67)
        Me.ntbHoraTrabajo.Name = "ntbHoraTrabajo"
        Me.ntbHoraTrabajo.Size = New System.Drawing.Size(121, 21)
        Me.ntbHoraTrabajo.TabIndex = 31
        '
        'ntbHoraDia
        '
        Me.TryDataBinding(Me.ntbHoraDia, New System.Windows.Forms.Binding("Value", Me, "HoraDia"))
        Me.ntbHoraDia.DecimalDigits = 2
        Me.ntbHoraDia.Location = New System.Drawing.Point(117, 67)
        Me.ntbHoraDia.Name = "ntbHoraDia"
        Me.ntbHoraDia.Size = New System.Drawing.Size(121, 21)
        Me.ntbHoraDia.TabIndex = 30
        '
        'ntbDiaMes
        '
        Me.TryDataBinding(Me.ntbDiaMes, New System.Windows.Forms.Binding("Value", Me, "DiaMes"))
        Me.ntbDiaMes.DecimalDigits = 0
        Me.ntbDiaMes.Enabled = False
        Me.ntbDiaMes.Location = New System.Drawing.Point(584, 42)
        Me.ntbDiaMes.Name = "ntbDiaMes"
        Me.ntbDiaMes.Size = New System.Drawing.Size(72, 21)
        Me.ntbDiaMes.TabIndex = 12
        '
        'txtDiaSemana
        '
        Me.TryDataBinding(Me.txtDiaSemana, New System.Windows.Forms.Binding("Text", Me, "DiaSemana"))
        Me.txtDiaSemana.Enabled = False
        Me.txtDiaSemana.Location = New System.Drawing.Point(359, 42)
        Me.txtDiaSemana.Name = "txtDiaSemana"
        Me.txtDiaSemana.Size = New System.Drawing.Size(121, 21)
        Me.txtDiaSemana.TabIndex = 11
        '
        'clbFechaAccidente
        '
        Me.TryDataBinding(Me.clbFechaAccidente, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAccidente"))
        Me.clbFechaAccidente.Location = New System.Drawing.Point(117, 42)
        Me.clbFechaAccidente.Name = "clbFechaAccidente"
        Me.clbFechaAccidente.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaAccidente.TabIndex = 10
        '
        'ntbTotalDias
        '
        Me.TryDataBinding(Me.ntbTotalDias, New System.Windows.Forms.Binding("Value", Me, "TotalDias"))
        Me.ntbTotalDias.DecimalDigits = 0
        Me.ntbTotalDias.Enabled = False
        Me.ntbTotalDias.Location = New System.Drawing.Point(584, 17)
        Me.ntbTotalDias.Name = "ntbTotalDias"
        Me.ntbTotalDias.Size = New System.Drawing.Size(72, 21)
        Me.ntbTotalDias.TabIndex = 9
        '
        'clbFechaFinIT
        '
        Me.TryDataBinding(Me.clbFechaFinIT, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFinIT"))
        Me.clbFechaFinIT.Location = New System.Drawing.Point(359, 17)
        Me.clbFechaFinIT.Name = "clbFechaFinIT"
        Me.clbFechaFinIT.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaFinIT.TabIndex = 8
        '
        'clbFechaInicioIT
        '
        Me.TryDataBinding(Me.clbFechaInicioIT, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicioIT"))
        Me.clbFechaInicioIT.Location = New System.Drawing.Point(117, 17)
        Me.clbFechaInicioIT.Name = "clbFechaInicioIT"
        Me.clbFechaInicioIT.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaInicioIT.TabIndex = 7
        '
        'lblFechaInicioIT
        '
        Me.lblFechaInicioIT.Location = New System.Drawing.Point(12, 20)
        Me.lblFechaInicioIT.Name = "lblFechaInicioIT"
        Me.lblFechaInicioIT.Size = New System.Drawing.Size(72, 17)
        Me.lblFechaInicioIT.TabIndex = 14
        Me.lblFechaInicioIT.Text = "Fecha Inicio"
        '
        'lblTotalDias
        '
        Me.lblTotalDias.Location = New System.Drawing.Point(521, 20)
        Me.lblTotalDias.Name = "lblTotalDias"
        Me.lblTotalDias.Size = New System.Drawing.Size(61, 17)
        Me.lblTotalDias.TabIndex = 18
        Me.lblTotalDias.Text = "Total Días"
        '
        'lblFechaAccidente
        '
        Me.lblFechaAccidente.Location = New System.Drawing.Point(12, 44)
        Me.lblFechaAccidente.Name = "lblFechaAccidente"
        Me.lblFechaAccidente.Size = New System.Drawing.Size(96, 17)
        Me.lblFechaAccidente.TabIndex = 20
        Me.lblFechaAccidente.Text = "Fecha Accidente"
        '
        'lblDiaSemana
        '
        Me.lblDiaSemana.Location = New System.Drawing.Point(273, 44)
        Me.lblDiaSemana.Name = "lblDiaSemana"
        Me.lblDiaSemana.Size = New System.Drawing.Size(73, 17)
        Me.lblDiaSemana.TabIndex = 22
        Me.lblDiaSemana.Text = "Día Semana"
        '
        'lblDiaMes
        '
        Me.lblDiaMes.Location = New System.Drawing.Point(521, 44)
        Me.lblDiaMes.Name = "lblDiaMes"
        Me.lblDiaMes.Size = New System.Drawing.Size(49, 17)
        Me.lblDiaMes.TabIndex = 24
        Me.lblDiaMes.Text = "Día Mes"
        '
        'lblFechaFinIT
        '
        Me.lblFechaFinIT.Location = New System.Drawing.Point(273, 20)
        Me.lblFechaFinIT.Name = "lblFechaFinIT"
        Me.lblFechaFinIT.Size = New System.Drawing.Size(58, 17)
        Me.lblFechaFinIT.TabIndex = 16
        Me.lblFechaFinIT.Text = "Fecha Fin"
        '
        'lblHoraTrabajo
        '
        Me.lblHoraTrabajo.Location = New System.Drawing.Point(273, 69)
        Me.lblHoraTrabajo.Name = "lblHoraTrabajo"
        Me.lblHoraTrabajo.Size = New System.Drawing.Size(78, 17)
        Me.lblHoraTrabajo.TabIndex = 27
        Me.lblHoraTrabajo.Text = "Hora Trabajo"
        '
        'lblHoraDia
        '
        Me.lblHoraDia.Location = New System.Drawing.Point(12, 69)
        Me.lblHoraDia.Name = "lblHoraDia"
        Me.lblHoraDia.Size = New System.Drawing.Size(54, 17)
        Me.lblHoraDia.TabIndex = 29
        Me.lblHoraDia.Text = "Hora Día"
        '
        'lblIdEmpresa
        '
        Me.lblIdEmpresa.Location = New System.Drawing.Point(124, 11)
        Me.lblIdEmpresa.Name = "lblIdEmpresa"
        Me.lblIdEmpresa.Size = New System.Drawing.Size(54, 17)
        Me.lblIdEmpresa.TabIndex = 15
        Me.lblIdEmpresa.Text = "Empresa"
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
        'ulbDescEmpresa
        '
        Me.TryDataBinding(Me.ulbDescEmpresa, New System.Windows.Forms.Binding("Text", Me, "DescEmpresa"))
        Me.ulbDescEmpresa.Location = New System.Drawing.Point(288, 9)
        Me.ulbDescEmpresa.Name = "ulbDescEmpresa"
        Me.ulbDescEmpresa.Size = New System.Drawing.Size(120, 23)
        Me.ulbDescEmpresa.TabIndex = 3
        '
        'lblIDSeccion
        '
        Me.lblIDSeccion.Location = New System.Drawing.Point(418, 12)
        Me.lblIDSeccion.Name = "lblIDSeccion"
        Me.lblIDSeccion.Size = New System.Drawing.Size(48, 17)
        Me.lblIDSeccion.TabIndex = 18
        Me.lblIDSeccion.Text = "Sección"
        '
        'advIDSeccion
        '
        Me.advIDSeccion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSeccion", Me.ulbDescSeccion)})
        Me.TryDataBinding(Me.advIDSeccion, New System.Windows.Forms.Binding("Text", Me, "IDSeccion"))
        Me.advIDSeccion.EntityName = "RHSeccion"
        Me.advIDSeccion.Location = New System.Drawing.Point(473, 9)
        Me.advIDSeccion.Name = "advIDSeccion"
        Me.advIDSeccion.PrimaryDataFields = "IDSeccion"
        Me.advIDSeccion.SecondaryDataFields = "IDSeccion"
        Me.advIDSeccion.Size = New System.Drawing.Size(58, 23)
        Me.advIDSeccion.TabIndex = 4
        '
        'ulbDescSeccion
        '
        Me.TryDataBinding(Me.ulbDescSeccion, New System.Windows.Forms.Binding("Text", Me, "DescSeccion"))
        Me.ulbDescSeccion.Location = New System.Drawing.Point(534, 9)
        Me.ulbDescSeccion.Name = "ulbDescSeccion"
        Me.ulbDescSeccion.Size = New System.Drawing.Size(157, 23)
        Me.ulbDescSeccion.TabIndex = 5
        '
        'lblDescripcion
        '
        Me.lblDescripcion.Location = New System.Drawing.Point(10, 144)
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Size = New System.Drawing.Size(70, 17)
        Me.lblDescripcion.TabIndex = 21
        Me.lblDescripcion.Text = "Descripción"
        '
        'txtDescripcion
        '
        Me.TryDataBinding(Me.txtDescripcion, New System.Windows.Forms.Binding("Text", Me, "Descripcion"))
        Me.txtDescripcion.Location = New System.Drawing.Point(112, 140)
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(576, 44)
        Me.txtDescripcion.TabIndex = 13
        '
        'lblDiagnostico
        '
        Me.lblDiagnostico.Location = New System.Drawing.Point(10, 190)
        Me.lblDiagnostico.Name = "lblDiagnostico"
        Me.lblDiagnostico.Size = New System.Drawing.Size(70, 17)
        Me.lblDiagnostico.TabIndex = 23
        Me.lblDiagnostico.Text = "Diagnóstico"
        '
        'txtDiagnostico
        '
        Me.TryDataBinding(Me.txtDiagnostico, New System.Windows.Forms.Binding("Text", Me, "Diagnostico"))
        Me.txtDiagnostico.Location = New System.Drawing.Point(112, 188)
        Me.txtDiagnostico.Multiline = True
        Me.txtDiagnostico.Name = "txtDiagnostico"
        Me.txtDiagnostico.Size = New System.Drawing.Size(576, 44)
        Me.txtDiagnostico.TabIndex = 14
        '
        'lblAsistencia
        '
        Me.lblAsistencia.Location = New System.Drawing.Point(10, 239)
        Me.lblAsistencia.Name = "lblAsistencia"
        Me.lblAsistencia.Size = New System.Drawing.Size(61, 17)
        Me.lblAsistencia.TabIndex = 25
        Me.lblAsistencia.Text = "Asistencia"
        '
        'txtAsistencia
        '
        Me.TryDataBinding(Me.txtAsistencia, New System.Windows.Forms.Binding("Text", Me, "Asistencia"))
        Me.txtAsistencia.Location = New System.Drawing.Point(112, 236)
        Me.txtAsistencia.Name = "txtAsistencia"
        Me.txtAsistencia.Size = New System.Drawing.Size(576, 21)
        Me.txtAsistencia.TabIndex = 15
        '
        'lblObservaciones
        '
        Me.lblObservaciones.Location = New System.Drawing.Point(10, 262)
        Me.lblObservaciones.Name = "lblObservaciones"
        Me.lblObservaciones.Size = New System.Drawing.Size(87, 17)
        Me.lblObservaciones.TabIndex = 27
        Me.lblObservaciones.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.TryDataBinding(Me.txtObservaciones, New System.Windows.Forms.Binding("Text", Me, "Observaciones"))
        Me.txtObservaciones.Location = New System.Drawing.Point(112, 260)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(576, 44)
        Me.txtObservaciones.TabIndex = 16
        '
        'lblSecuelas
        '
        Me.lblSecuelas.Location = New System.Drawing.Point(10, 308)
        Me.lblSecuelas.Name = "lblSecuelas"
        Me.lblSecuelas.Size = New System.Drawing.Size(54, 17)
        Me.lblSecuelas.TabIndex = 29
        Me.lblSecuelas.Text = "Secuelas"
        '
        'txtSecuelas
        '
        Me.TryDataBinding(Me.txtSecuelas, New System.Windows.Forms.Binding("Text", Me, "Secuelas"))
        Me.txtSecuelas.Location = New System.Drawing.Point(112, 308)
        Me.txtSecuelas.Multiline = True
        Me.txtSecuelas.Name = "txtSecuelas"
        Me.txtSecuelas.Size = New System.Drawing.Size(576, 44)
        Me.txtSecuelas.TabIndex = 17
        '
        'lblIDLugar
        '
        Me.lblIDLugar.Location = New System.Drawing.Point(10, 359)
        Me.lblIDLugar.Name = "lblIDLugar"
        Me.lblIDLugar.Size = New System.Drawing.Size(64, 17)
        Me.lblIDLugar.TabIndex = 31
        Me.lblIDLugar.Text = "Tipo Lugar"
        '
        'advIDLugar
        '
        Me.advIDLugar.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescLugar", Me.ulbDescLugar)})
        Me.TryDataBinding(Me.advIDLugar, New System.Windows.Forms.Binding("Text", Me, "IDLugar"))
        Me.advIDLugar.EntityName = "RHITLugar"
        Me.advIDLugar.Location = New System.Drawing.Point(112, 356)
        Me.advIDLugar.Name = "advIDLugar"
        Me.advIDLugar.PrimaryDataFields = "IDLugar"
        Me.advIDLugar.SecondaryDataFields = "IDLugar"
        Me.advIDLugar.Size = New System.Drawing.Size(56, 23)
        Me.advIDLugar.TabIndex = 18
        '
        'ulbDescLugar
        '
        Me.TryDataBinding(Me.ulbDescLugar, New System.Windows.Forms.Binding("Text", Me, "DescLugar"))
        Me.ulbDescLugar.Location = New System.Drawing.Point(173, 356)
        Me.ulbDescLugar.Name = "ulbDescLugar"
        Me.ulbDescLugar.Size = New System.Drawing.Size(168, 23)
        Me.ulbDescLugar.TabIndex = 19
        '
        'lblIDTipoTrabajo
        '
        Me.lblIDTipoTrabajo.Location = New System.Drawing.Point(10, 386)
        Me.lblIDTipoTrabajo.Name = "lblIDTipoTrabajo"
        Me.lblIDTipoTrabajo.Size = New System.Drawing.Size(75, 17)
        Me.lblIDTipoTrabajo.TabIndex = 34
        Me.lblIDTipoTrabajo.Text = "Tipo Trabajo"
        '
        'advIDTipoTrabajo
        '
        Me.advIDTipoTrabajo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipoTrabajo", Me.ulbDescTipoTrabajo)})
        Me.TryDataBinding(Me.advIDTipoTrabajo, New System.Windows.Forms.Binding("Text", Me, "IDTipoTrabajo"))
        Me.advIDTipoTrabajo.EntityName = "RHITTipoTrabajo"
        Me.advIDTipoTrabajo.Location = New System.Drawing.Point(112, 383)
        Me.advIDTipoTrabajo.Name = "advIDTipoTrabajo"
        Me.advIDTipoTrabajo.PrimaryDataFields = "IDTipoTrabajo"
        Me.advIDTipoTrabajo.SecondaryDataFields = "IDTipoTrabajo"
        Me.advIDTipoTrabajo.Size = New System.Drawing.Size(56, 23)
        Me.advIDTipoTrabajo.TabIndex = 22
        '
        'ulbDescTipoTrabajo
        '
        Me.TryDataBinding(Me.ulbDescTipoTrabajo, New System.Windows.Forms.Binding("Text", Me, "DescTipoTrabajo"))
        Me.ulbDescTipoTrabajo.Location = New System.Drawing.Point(173, 383)
        Me.ulbDescTipoTrabajo.Name = "ulbDescTipoTrabajo"
        Me.ulbDescTipoTrabajo.Size = New System.Drawing.Size(168, 23)
        Me.ulbDescTipoTrabajo.TabIndex = 23
        '
        'lblIDActividadFisica
        '
        Me.lblIDActividadFisica.Location = New System.Drawing.Point(349, 359)
        Me.lblIDActividadFisica.Name = "lblIDActividadFisica"
        Me.lblIDActividadFisica.Size = New System.Drawing.Size(62, 17)
        Me.lblIDActividadFisica.TabIndex = 37
        Me.lblIDActividadFisica.Text = "Act. Física"
        '
        'advIDActividadFisica
        '
        Me.advIDActividadFisica.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescActividadFisica", Me.ulbDescActividadFisica)})
        Me.TryDataBinding(Me.advIDActividadFisica, New System.Windows.Forms.Binding("Text", Me, "IDActividadFisica"))
        Me.advIDActividadFisica.EntityName = "RHITActividadFisica"
        Me.advIDActividadFisica.Location = New System.Drawing.Point(420, 356)
        Me.advIDActividadFisica.Name = "advIDActividadFisica"
        Me.advIDActividadFisica.PrimaryDataFields = "IDActividadFisica"
        Me.advIDActividadFisica.SecondaryDataFields = "IdActividadFisica"
        Me.advIDActividadFisica.Size = New System.Drawing.Size(56, 23)
        Me.advIDActividadFisica.TabIndex = 20
        '
        'ulbDescActividadFisica
        '
        Me.TryDataBinding(Me.ulbDescActividadFisica, New System.Windows.Forms.Binding("Text", Me, "DescActividadFisica"))
        Me.ulbDescActividadFisica.Location = New System.Drawing.Point(485, 356)
        Me.ulbDescActividadFisica.Name = "ulbDescActividadFisica"
        Me.ulbDescActividadFisica.Size = New System.Drawing.Size(203, 23)
        Me.ulbDescActividadFisica.TabIndex = 21
        '
        'lblIDDesviacion
        '
        Me.lblIDDesviacion.Location = New System.Drawing.Point(349, 386)
        Me.lblIDDesviacion.Name = "lblIDDesviacion"
        Me.lblIDDesviacion.Size = New System.Drawing.Size(65, 17)
        Me.lblIDDesviacion.TabIndex = 40
        Me.lblIDDesviacion.Text = "Desviación"
        '
        'advIDDesviacion
        '
        Me.advIDDesviacion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescDesviacion", Me.ulbDescDesviacion)})
        Me.TryDataBinding(Me.advIDDesviacion, New System.Windows.Forms.Binding("Text", Me, "IDDesviacion"))
        Me.advIDDesviacion.EntityName = "RHITDesviacion"
        Me.advIDDesviacion.Location = New System.Drawing.Point(420, 383)
        Me.advIDDesviacion.Name = "advIDDesviacion"
        Me.advIDDesviacion.PrimaryDataFields = "IDDesviacion"
        Me.advIDDesviacion.SecondaryDataFields = "IDDesviacion"
        Me.advIDDesviacion.Size = New System.Drawing.Size(56, 23)
        Me.advIDDesviacion.TabIndex = 24
        '
        'ulbDescDesviacion
        '
        Me.TryDataBinding(Me.ulbDescDesviacion, New System.Windows.Forms.Binding("Text", Me, "DescDesviacion"))
        Me.ulbDescDesviacion.Location = New System.Drawing.Point(485, 383)
        Me.ulbDescDesviacion.Name = "ulbDescDesviacion"
        Me.ulbDescDesviacion.Size = New System.Drawing.Size(203, 23)
        Me.ulbDescDesviacion.TabIndex = 25
        '
        'lblIDForma
        '
        Me.lblIDForma.Location = New System.Drawing.Point(10, 413)
        Me.lblIDForma.Name = "lblIDForma"
        Me.lblIDForma.Size = New System.Drawing.Size(40, 17)
        Me.lblIDForma.TabIndex = 43
        Me.lblIDForma.Text = "Forma"
        '
        'advIDForma
        '
        Me.advIDForma.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescForma", Me.ulbDescForma)})
        Me.TryDataBinding(Me.advIDForma, New System.Windows.Forms.Binding("Text", Me, "IDForma"))
        Me.advIDForma.EntityName = "RHITForma"
        Me.advIDForma.Location = New System.Drawing.Point(112, 410)
        Me.advIDForma.Name = "advIDForma"
        Me.advIDForma.PrimaryDataFields = "IDForma"
        Me.advIDForma.SecondaryDataFields = "IDForma"
        Me.advIDForma.Size = New System.Drawing.Size(56, 23)
        Me.advIDForma.TabIndex = 26
        '
        'ulbDescForma
        '
        Me.TryDataBinding(Me.ulbDescForma, New System.Windows.Forms.Binding("Text", Me, "DescForma"))
        Me.ulbDescForma.Location = New System.Drawing.Point(173, 410)
        Me.ulbDescForma.Name = "ulbDescForma"
        Me.ulbDescForma.Size = New System.Drawing.Size(515, 23)
        Me.ulbDescForma.TabIndex = 27
        '
        'lblIDParteLesionada
        '
        Me.lblIDParteLesionada.Location = New System.Drawing.Point(10, 440)
        Me.lblIDParteLesionada.Name = "lblIDParteLesionada"
        Me.lblIDParteLesionada.Size = New System.Drawing.Size(95, 17)
        Me.lblIDParteLesionada.TabIndex = 46
        Me.lblIDParteLesionada.Text = "Parte Lesionada"
        '
        'advIDParteLesionada
        '
        Me.advIDParteLesionada.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescParteLesionada", Me.ulbDescParteLesionada)})
        Me.TryDataBinding(Me.advIDParteLesionada, New System.Windows.Forms.Binding("Text", Me, "IDParteLesionada"))
        Me.advIDParteLesionada.EntityName = "RHITParteLesionada"
        Me.advIDParteLesionada.Location = New System.Drawing.Point(112, 437)
        Me.advIDParteLesionada.Name = "advIDParteLesionada"
        Me.advIDParteLesionada.PrimaryDataFields = "IDParteLesionada"
        Me.advIDParteLesionada.SecondaryDataFields = "IdParteLesionada"
        Me.advIDParteLesionada.Size = New System.Drawing.Size(56, 23)
        Me.advIDParteLesionada.TabIndex = 28
        '
        'ulbDescParteLesionada
        '
        Me.TryDataBinding(Me.ulbDescParteLesionada, New System.Windows.Forms.Binding("Text", Me, "DescParteLesionada"))
        Me.ulbDescParteLesionada.Location = New System.Drawing.Point(173, 437)
        Me.ulbDescParteLesionada.Name = "ulbDescParteLesionada"
        Me.ulbDescParteLesionada.Size = New System.Drawing.Size(515, 23)
        Me.ulbDescParteLesionada.TabIndex = 29
        '
        'lblIDTipoLesion
        '
        Me.lblIDTipoLesion.Location = New System.Drawing.Point(10, 467)
        Me.lblIDTipoLesion.Name = "lblIDTipoLesion"
        Me.lblIDTipoLesion.Size = New System.Drawing.Size(68, 17)
        Me.lblIDTipoLesion.TabIndex = 49
        Me.lblIDTipoLesion.Text = "Tipo Lesión"
        '
        'advIDTipoLesion
        '
        Me.advIDTipoLesion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipoLesion", Me.ulbDescTipoLesion)})
        Me.TryDataBinding(Me.advIDTipoLesion, New System.Windows.Forms.Binding("Text", Me, "IDTipoLesion"))
        Me.advIDTipoLesion.EntityName = "RHITTipoLesion"
        Me.advIDTipoLesion.Location = New System.Drawing.Point(112, 464)
        Me.advIDTipoLesion.Name = "advIDTipoLesion"
        Me.advIDTipoLesion.PrimaryDataFields = "IDTipoLesion"
        Me.advIDTipoLesion.SecondaryDataFields = "IDTipoLesion"
        Me.advIDTipoLesion.Size = New System.Drawing.Size(56, 23)
        Me.advIDTipoLesion.TabIndex = 30
        '
        'ulbDescTipoLesion
        '
        Me.TryDataBinding(Me.ulbDescTipoLesion, New System.Windows.Forms.Binding("Text", Me, "DescTipoLesion"))
        Me.ulbDescTipoLesion.Location = New System.Drawing.Point(173, 464)
        Me.ulbDescTipoLesion.Name = "ulbDescTipoLesion"
        Me.ulbDescTipoLesion.Size = New System.Drawing.Size(515, 23)
        Me.ulbDescTipoLesion.TabIndex = 31
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmbCancelar)
        Me.pnlBottom.Controls.Add(Me.CmbAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 489)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(696, 40)
        Me.pnlBottom.TabIndex = 54
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(359, 6)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 33
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CmbAceptar.Location = New System.Drawing.Point(252, 6)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 32
        Me.CmbAceptar.Text = "Aceptar"
        '
        'frmITAccidente
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 529)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.ulbDescTipoLesion)
        Me.Controls.Add(Me.advIDTipoLesion)
        Me.Controls.Add(Me.ulbDescParteLesionada)
        Me.Controls.Add(Me.advIDParteLesionada)
        Me.Controls.Add(Me.ulbDescForma)
        Me.Controls.Add(Me.advIDForma)
        Me.Controls.Add(Me.ulbDescDesviacion)
        Me.Controls.Add(Me.advIDDesviacion)
        Me.Controls.Add(Me.ulbDescActividadFisica)
        Me.Controls.Add(Me.advIDActividadFisica)
        Me.Controls.Add(Me.ulbDescTipoTrabajo)
        Me.Controls.Add(Me.advIDTipoTrabajo)
        Me.Controls.Add(Me.ulbDescLugar)
        Me.Controls.Add(Me.advIDLugar)
        Me.Controls.Add(Me.txtSecuelas)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Controls.Add(Me.txtAsistencia)
        Me.Controls.Add(Me.txtDiagnostico)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.ulbDescSeccion)
        Me.Controls.Add(Me.advIDSeccion)
        Me.Controls.Add(Me.ulbDescEmpresa)
        Me.Controls.Add(Me.advIdEmpresa)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.txtIdTipoIT)
        Me.Controls.Add(Me.lblIdTipoIT)
        Me.Controls.Add(Me.lblIdEmpresa)
        Me.Controls.Add(Me.lblIDSeccion)
        Me.Controls.Add(Me.lblDescripcion)
        Me.Controls.Add(Me.lblDiagnostico)
        Me.Controls.Add(Me.lblAsistencia)
        Me.Controls.Add(Me.lblObservaciones)
        Me.Controls.Add(Me.lblSecuelas)
        Me.Controls.Add(Me.lblIDLugar)
        Me.Controls.Add(Me.lblIDTipoTrabajo)
        Me.Controls.Add(Me.lblIDActividadFisica)
        Me.Controls.Add(Me.lblIDDesviacion)
        Me.Controls.Add(Me.lblIDForma)
        Me.Controls.Add(Me.lblIDParteLesionada)
        Me.Controls.Add(Me.lblIDTipoLesion)
        Me.EntityName = "RHOperarioIT"
        Me.Name = "frmITAccidente"
        Me.NavigationFields = "IdOperarioIT"
        Me.Text = "Detalle de Parte de IT"
        Me.ViewName = "vfrmRHParteAccidente"
        Me.Frame1.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
