Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Compra
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Base
Imports Cyrinex.Expertis.Business.Negocio.firma
Partial Public Class MntoOT
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.lblFwiTexto.Location = New System.Drawing.Point(443, 232)
        Me.lblFwiTexto.Name = "lblFwiTexto"
        Me.lblFwiTexto.Size = New System.Drawing.Size(38, 13)
        Me.lblFwiTexto.TabIndex = 232
        Me.lblFwiTexto.Text = "Texto"
        '
        'TxtTexto
        '
        Me.TryDataBinding(Me.TxtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.TxtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTexto.Location = New System.Drawing.Point(443, 251)
        Me.TxtTexto.Multiline = True
        Me.TxtTexto.Name = "TxtTexto"
        Me.TxtTexto.Size = New System.Drawing.Size(371, 123)
        Me.TxtTexto.TabIndex = 30
        '
        'LblNumRevision
        '
        Me.LblNumRevision.Location = New System.Drawing.Point(445, 135)
        Me.LblNumRevision.Name = "LblNumRevision"
        Me.LblNumRevision.Size = New System.Drawing.Size(73, 13)
        Me.LblNumRevision.TabIndex = 233
        Me.LblNumRevision.Text = "Nº Revisión"
        '
        'TxtNRevision
        '
        Me.TryDataBinding(Me.TxtNRevision, New System.Windows.Forms.Binding("Text", Me, "NumeroRevision", True))
        Me.TxtNRevision.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNRevision.Location = New System.Drawing.Point(541, 135)
        Me.TxtNRevision.Name = "TxtNRevision"
        Me.TxtNRevision.Size = New System.Drawing.Size(89, 21)
        Me.TxtNRevision.TabIndex = 26
        Me.TxtNRevision.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'LblOpSolicit
        '
        Me.LblOpSolicit.Location = New System.Drawing.Point(445, 183)
        Me.LblOpSolicit.Name = "LblOpSolicit"
        Me.LblOpSolicit.Size = New System.Drawing.Size(90, 13)
        Me.LblOpSolicit.TabIndex = 234
        Me.LblOpSolicit.Text = "Op. Solicitante"
        '
        'UlblOpSolicit
        '
        Me.TryDataBinding(Me.UlblOpSolicit, New System.Windows.Forms.Binding("Text", Me.AdvOpSolicit, "DescOperario", True))
        Me.UlblOpSolicit.Location = New System.Drawing.Point(635, 183)
        Me.UlblOpSolicit.Name = "UlblOpSolicit"
        Me.UlblOpSolicit.Size = New System.Drawing.Size(179, 23)
        Me.UlblOpSolicit.TabIndex = 235
        Me.UlblOpSolicit.UseMnemonic = False
        '
        'AdvOpSolicit
        '
        Me.TryDataBinding(Me.AdvOpSolicit, New System.Windows.Forms.Binding("Text", Me, "IDOperarioSolicitante", True))
        Me.AdvOpSolicit.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOpSolicit.EntityName = "Operario"
        Me.AdvOpSolicit.Location = New System.Drawing.Point(541, 183)
        Me.AdvOpSolicit.Name = "AdvOpSolicit"
        Me.AdvOpSolicit.PrimaryDataFields = "IDOperarioSolicitante"
        Me.AdvOpSolicit.SecondaryDataFields = "IDOperario"
        Me.AdvOpSolicit.Size = New System.Drawing.Size(89, 23)
        Me.AdvOpSolicit.TabIndex = 28
        Me.AdvOpSolicit.ViewName = "tbMaestroOperario"
        '
        'LblOpResp
        '
        Me.LblOpResp.Location = New System.Drawing.Point(445, 207)
        Me.LblOpResp.Name = "LblOpResp"
        Me.LblOpResp.Size = New System.Drawing.Size(83, 13)
        Me.LblOpResp.TabIndex = 236
        Me.LblOpResp.Text = "Op. Respons."
        '
        'UlblOpResp
        '
        Me.TryDataBinding(Me.UlblOpResp, New System.Windows.Forms.Binding("Text", Me.AdvOpResp, "DescOperario", True))
        Me.UlblOpResp.Location = New System.Drawing.Point(635, 207)
        Me.UlblOpResp.Name = "UlblOpResp"
        Me.UlblOpResp.Size = New System.Drawing.Size(179, 23)
        Me.UlblOpResp.TabIndex = 237
        Me.UlblOpResp.UseMnemonic = False
        '
        'AdvOpResp
        '
        Me.TryDataBinding(Me.AdvOpResp, New System.Windows.Forms.Binding("Text", Me, "IDOperarioResponsable", True))
        Me.AdvOpResp.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOpResp.EntityName = "Operario"
        Me.AdvOpResp.Location = New System.Drawing.Point(541, 207)
        Me.AdvOpResp.Name = "AdvOpResp"
        Me.AdvOpResp.PrimaryDataFields = "IDOperarioResponsable"
        Me.AdvOpResp.SecondaryDataFields = "IDOperario"
        Me.AdvOpResp.Size = New System.Drawing.Size(89, 23)
        Me.AdvOpResp.TabIndex = 29
        Me.AdvOpResp.ViewName = "tbMaestroOperario"
        '
        'lblFechaRevision
        '
        Me.lblFechaRevision.Location = New System.Drawing.Point(445, 159)
        Me.lblFechaRevision.Name = "lblFechaRevision"
        Me.lblFechaRevision.Size = New System.Drawing.Size(92, 13)
        Me.lblFechaRevision.TabIndex = 238
        Me.lblFechaRevision.Text = "Fecha Revisión"
        '
        'ClbFechaRevision
        '
        Me.TryDataBinding(Me.ClbFechaRevision, New System.Windows.Forms.Binding("BindableValue", Me, "FechaRevision", True))
        Me.ClbFechaRevision.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaRevision.Location = New System.Drawing.Point(541, 159)
        Me.ClbFechaRevision.Name = "ClbFechaRevision"
        Me.ClbFechaRevision.Size = New System.Drawing.Size(89, 21)
        Me.ClbFechaRevision.TabIndex = 27
        '
        'FraRealizacion
        '
        Me.FraRealizacion.Controls.Add(Me.cbxHoraRealizacion)
        Me.FraRealizacion.Controls.Add(Me.lblHoraRealizacion)
        Me.FraRealizacion.Controls.Add(Me.lblFechaRealizacion)
        Me.FraRealizacion.Controls.Add(Me.ClbFechaRealizacion)
        Me.FraRealizacion.Location = New System.Drawing.Point(630, 8)
        Me.FraRealizacion.Name = "FraRealizacion"
        Me.FraRealizacion.Size = New System.Drawing.Size(185, 69)
        Me.FraRealizacion.TabIndex = 20
        Me.FraRealizacion.TabStop = False
        Me.FraRealizacion.Text = "Planificación"
        '
        'cbxHoraRealizacion
        '
        Me.TryDataBinding(Me.cbxHoraRealizacion, New System.Windows.Forms.Binding("BindableValue", Me, "HoraRealizacion", True))
        Me.cbxHoraRealizacion.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Time
        Me.cbxHoraRealizacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxHoraRealizacion.Location = New System.Drawing.Point(72, 40)
        Me.cbxHoraRealizacion.Name = "cbxHoraRealizacion"
        Me.cbxHoraRealizacion.ShowDropDown = False
        Me.cbxHoraRealizacion.Size = New System.Drawing.Size(80, 21)
        Me.cbxHoraRealizacion.TabIndex = 22
        '
        'lblHoraRealizacion
        '
        Me.lblHoraRealizacion.Location = New System.Drawing.Point(16, 38)
        Me.lblHoraRealizacion.Name = "lblHoraRealizacion"
        Me.lblHoraRealizacion.Size = New System.Drawing.Size(34, 13)
        Me.lblHoraRealizacion.TabIndex = 0
        Me.lblHoraRealizacion.Text = "Hora"
        '
        'lblFechaRealizacion
        '
        Me.lblFechaRealizacion.Location = New System.Drawing.Point(16, 16)
        Me.lblFechaRealizacion.Name = "lblFechaRealizacion"
        Me.lblFechaRealizacion.Size = New System.Drawing.Size(44, 13)
        Me.lblFechaRealizacion.TabIndex = 0
        Me.lblFechaRealizacion.Text = "Fecha "
        '
        'ClbFechaRealizacion
        '
        Me.TryDataBinding(Me.ClbFechaRealizacion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaRealizacion", True))
        Me.ClbFechaRealizacion.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaRealizacion.Location = New System.Drawing.Point(72, 16)
        Me.ClbFechaRealizacion.Name = "ClbFechaRealizacion"
        Me.ClbFechaRealizacion.Size = New System.Drawing.Size(95, 21)
        Me.ClbFechaRealizacion.TabIndex = 21
        '
        'FraSolicitud
        '
        Me.FraSolicitud.Controls.Add(Me.cbxHoraSolicitud)
        Me.FraSolicitud.Controls.Add(Me.lblHoraSolicitud)
        Me.FraSolicitud.Controls.Add(Me.lblFechaSolicitud)
        Me.FraSolicitud.Controls.Add(Me.ClbFechaSolicitud)
        Me.FraSolicitud.Location = New System.Drawing.Point(442, 8)
        Me.FraSolicitud.Name = "FraSolicitud"
        Me.FraSolicitud.Size = New System.Drawing.Size(185, 69)
        Me.FraSolicitud.TabIndex = 17
        Me.FraSolicitud.TabStop = False
        Me.FraSolicitud.Text = "Solicitud"
        '
        'cbxHoraSolicitud
        '
        Me.TryDataBinding(Me.cbxHoraSolicitud, New System.Windows.Forms.Binding("BindableValue", Me, "HoraSolicitud", True))
        Me.cbxHoraSolicitud.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Time
        Me.cbxHoraSolicitud.DisabledBackColor = System.Drawing.Color.White
        Me.cbxHoraSolicitud.Location = New System.Drawing.Point(72, 40)
        Me.cbxHoraSolicitud.Name = "cbxHoraSolicitud"
        Me.cbxHoraSolicitud.ShowDropDown = False
        Me.cbxHoraSolicitud.Size = New System.Drawing.Size(80, 21)
        Me.cbxHoraSolicitud.TabIndex = 19
        '
        'lblHoraSolicitud
        '
        Me.lblHoraSolicitud.Location = New System.Drawing.Point(16, 38)
        Me.lblHoraSolicitud.Name = "lblHoraSolicitud"
        Me.lblHoraSolicitud.Size = New System.Drawing.Size(34, 13)
        Me.lblHoraSolicitud.TabIndex = 0
        Me.lblHoraSolicitud.Text = "Hora"
        '
        'lblFechaSolicitud
        '
        Me.lblFechaSolicitud.Location = New System.Drawing.Point(16, 15)
        Me.lblFechaSolicitud.Name = "lblFechaSolicitud"
        Me.lblFechaSolicitud.Size = New System.Drawing.Size(44, 13)
        Me.lblFechaSolicitud.TabIndex = 0
        Me.lblFechaSolicitud.Text = "Fecha "
        '
        'ClbFechaSolicitud
        '
        Me.TryDataBinding(Me.ClbFechaSolicitud, New System.Windows.Forms.Binding("BindableValue", Me, "FechaSolicitud", True))
        Me.ClbFechaSolicitud.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaSolicitud.Location = New System.Drawing.Point(72, 16)
        Me.ClbFechaSolicitud.Name = "ClbFechaSolicitud"
        Me.ClbFechaSolicitud.Size = New System.Drawing.Size(95, 21)
        Me.ClbFechaSolicitud.TabIndex = 18
        '
        'FraCierre
        '
        Me.FraCierre.Controls.Add(Me.lblFechaCierre)
        Me.FraCierre.Controls.Add(Me.ClbFechaCierre)
        Me.FraCierre.Location = New System.Drawing.Point(630, 80)
        Me.FraCierre.Name = "FraCierre"
        Me.FraCierre.Size = New System.Drawing.Size(185, 46)
        Me.FraCierre.TabIndex = 25
        Me.FraCierre.TabStop = False
        Me.FraCierre.Text = "Cierre"
        '
        'lblFechaCierre
        '
        Me.lblFechaCierre.Location = New System.Drawing.Point(16, 15)
        Me.lblFechaCierre.Name = "lblFechaCierre"
        Me.lblFechaCierre.Size = New System.Drawing.Size(40, 13)
        Me.lblFechaCierre.TabIndex = 0
        Me.lblFechaCierre.Text = "Fecha"
        '
        'ClbFechaCierre
        '
        Me.TryDataBinding(Me.ClbFechaCierre, New System.Windows.Forms.Binding("BindableValue", Me, "FechaCierre", True))
        Me.ClbFechaCierre.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCierre.Location = New System.Drawing.Point(72, 16)
        Me.ClbFechaCierre.Name = "ClbFechaCierre"
        Me.ClbFechaCierre.Size = New System.Drawing.Size(95, 21)
        Me.ClbFechaCierre.TabIndex = 98
        '
        'FraInicio
        '
        Me.FraInicio.Controls.Add(Me.lblFechaInicio)
        Me.FraInicio.Controls.Add(Me.ClbFechaInicio)
        Me.FraInicio.Location = New System.Drawing.Point(442, 80)
        Me.FraInicio.Name = "FraInicio"
        Me.FraInicio.Size = New System.Drawing.Size(185, 46)
        Me.FraInicio.TabIndex = 23
        Me.FraInicio.TabStop = False
        Me.FraInicio.Text = "Inicio"
        '
        'lblFechaInicio
        '
        Me.lblFechaInicio.Location = New System.Drawing.Point(16, 15)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(40, 13)
        Me.lblFechaInicio.TabIndex = 0
        Me.lblFechaInicio.Text = "Fecha"
        '
        'ClbFechaInicio
        '
        Me.TryDataBinding(Me.ClbFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicio", True))
        Me.ClbFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicio.Location = New System.Drawing.Point(72, 15)
        Me.ClbFechaInicio.Name = "ClbFechaInicio"
        Me.ClbFechaInicio.ReadOnly = True
        Me.ClbFechaInicio.Size = New System.Drawing.Size(95, 21)
        Me.ClbFechaInicio.TabIndex = 24
        '
        'lblActivoComp
        '
        Me.lblActivoComp.Location = New System.Drawing.Point(11, 38)
        Me.lblActivoComp.Name = "lblActivoComp"
        Me.lblActivoComp.Size = New System.Drawing.Size(84, 13)
        Me.lblActivoComp.TabIndex = 216
        Me.lblActivoComp.Text = "Activo Comp."
        '
        'AdvActivoComp
        '
        Me.TryDataBinding(Me.AdvActivoComp, New System.Windows.Forms.Binding("Text", Me, "IDActivoComponente", True))
        Me.AdvActivoComp.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivoComp.EntityName = "ActivoEstructura"
        Me.AdvActivoComp.Location = New System.Drawing.Point(113, 37)
        Me.AdvActivoComp.Name = "AdvActivoComp"
        Me.AdvActivoComp.PrimaryDataFields = "IDActivoComponente"
        Me.AdvActivoComp.SecondaryDataFields = "IDActivoComponente"
        Me.AdvActivoComp.Size = New System.Drawing.Size(80, 23)
        Me.AdvActivoComp.TabIndex = 10
        '
        'LblPreventivo
        '
        Me.LblPreventivo.Location = New System.Drawing.Point(11, 90)
        Me.LblPreventivo.Name = "LblPreventivo"
        Me.LblPreventivo.Size = New System.Drawing.Size(68, 13)
        Me.LblPreventivo.TabIndex = 217
        Me.LblPreventivo.Text = "Preventivo"
        '
        'ullPreventivo
        '
        Me.TryDataBinding(Me.ullPreventivo, New System.Windows.Forms.Binding("Text", Me, "DescPreventivo", True))
        Me.ullPreventivo.Location = New System.Drawing.Point(199, 89)
        Me.ullPreventivo.Name = "ullPreventivo"
        Me.ullPreventivo.Size = New System.Drawing.Size(229, 23)
        Me.ullPreventivo.TabIndex = 218
        Me.ullPreventivo.UseMnemonic = False
        '
        'AdvPreventivo
        '
        Me.TryDataBinding(Me.AdvPreventivo, New System.Windows.Forms.Binding("Text", Me, "IDPreventivo", True))
        Me.AdvPreventivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPreventivo.EntityName = "PreventivoActivo"
        Me.AdvPreventivo.Location = New System.Drawing.Point(113, 89)
        Me.AdvPreventivo.Name = "AdvPreventivo"
        Me.AdvPreventivo.PrimaryDataFields = "IDPreventivo"
        Me.AdvPreventivo.SecondaryDataFields = "IDPreventivo"
        Me.AdvPreventivo.Size = New System.Drawing.Size(80, 23)
        Me.AdvPreventivo.TabIndex = 12
        Me.AdvPreventivo.ViewName = "tbPreventivoActivo"
        '
        'LblPuntoAveria
        '
        Me.LblPuntoAveria.Location = New System.Drawing.Point(11, 64)
        Me.LblPuntoAveria.Name = "LblPuntoAveria"
        Me.LblPuntoAveria.Size = New System.Drawing.Size(80, 13)
        Me.LblPuntoAveria.TabIndex = 219
        Me.LblPuntoAveria.Text = "Punto Avería"
        '
        'UlblPuntoAveria
        '
        Me.TryDataBinding(Me.UlblPuntoAveria, New System.Windows.Forms.Binding("Text", Me.AdvPuntoAveria, "DescPuntoAveria", True))
        Me.UlblPuntoAveria.Location = New System.Drawing.Point(199, 63)
        Me.UlblPuntoAveria.Name = "UlblPuntoAveria"
        Me.UlblPuntoAveria.Size = New System.Drawing.Size(229, 23)
        Me.UlblPuntoAveria.TabIndex = 220
        Me.UlblPuntoAveria.UseMnemonic = False
        '
        'AdvPuntoAveria
        '
        Me.TryDataBinding(Me.AdvPuntoAveria, New System.Windows.Forms.Binding("Text", Me, "IDPuntoAveria", True))
        Me.AdvPuntoAveria.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPuntoAveria.EntityName = "MntoPuntoAveria"
        Me.AdvPuntoAveria.Location = New System.Drawing.Point(113, 63)
        Me.AdvPuntoAveria.Name = "AdvPuntoAveria"
        Me.AdvPuntoAveria.PrimaryDataFields = "IDPuntoAveria"
        Me.AdvPuntoAveria.SecondaryDataFields = "IDPuntoAveria"
        Me.AdvPuntoAveria.Size = New System.Drawing.Size(80, 23)
        Me.AdvPuntoAveria.TabIndex = 11
        Me.AdvPuntoAveria.ViewName = "tbMntoPuntoAveria"
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(11, 12)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 221
        Me.lblActivo.Text = "Activo"
        '
        'ulblActivo
        '
        Me.TryDataBinding(Me.ulblActivo, New System.Windows.Forms.Binding("Text", Me.AdvActivo, "DescActivo", True))
        Me.ulblActivo.Location = New System.Drawing.Point(199, 11)
        Me.ulblActivo.Name = "ulblActivo"
        Me.ulblActivo.Size = New System.Drawing.Size(229, 23)
        Me.ulblActivo.TabIndex = 222
        Me.ulblActivo.UseMnemonic = False
        '
        'AdvActivo
        '
        Me.TryDataBinding(Me.AdvActivo, New System.Windows.Forms.Binding("Text", Me, "IDActivo", True))
        Me.AdvActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivo.EntityName = "Activo"
        Me.AdvActivo.Location = New System.Drawing.Point(113, 11)
        Me.AdvActivo.Name = "AdvActivo"
        Me.AdvActivo.PrimaryDataFields = "IDActivo"
        Me.AdvActivo.SecondaryDataFields = "IDActivo"
        Me.AdvActivo.Size = New System.Drawing.Size(80, 23)
        Me.AdvActivo.TabIndex = 9
        Me.AdvActivo.ViewName = "tbMaestroActivo"
        '
        'TabPageCondFacturacion
        '
        Me.TabPageCondFacturacion.Controls.Add(Me.FraInfoAdicional)
        Me.TabPageCondFacturacion.Controls.Add(Me.FraCondFacturacion)
        Me.TabPageCondFacturacion.Key = "CondFacturacion"
        Me.TabPageCondFacturacion.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCondFacturacion.Name = "TabPageCondFacturacion"
        Me.TabPageCondFacturacion.Size = New System.Drawing.Size(819, 378)
        Me.TabPageCondFacturacion.TabStop = True
        Me.TabPageCondFacturacion.Text = "Condiciones Facturación"
        '
        'FraInfoAdicional
        '
        Me.FraInfoAdicional.Controls.Add(Me.txtProvincia)
        Me.FraInfoAdicional.Controls.Add(Me.txtPoblacion)
        Me.FraInfoAdicional.Controls.Add(Me.txtDireccion)
        Me.FraInfoAdicional.Controls.Add(Me.lblProvincia)
        Me.FraInfoAdicional.Controls.Add(Me.lblPoblacion)
        Me.FraInfoAdicional.Controls.Add(Me.lblDireccion)
        Me.FraInfoAdicional.Controls.Add(Me.txtTelefonoContacto)
        Me.FraInfoAdicional.Controls.Add(Me.txtPersonaContacto)
        Me.FraInfoAdicional.Controls.Add(Me.lblPersonaContacto)
        Me.FraInfoAdicional.Controls.Add(Me.lblTelefonoContacto)
        Me.FraInfoAdicional.Controls.Add(Me.ulbladvIDTrabajo)
        Me.FraInfoAdicional.Controls.Add(Me.advIDTrabajo)
        Me.FraInfoAdicional.Controls.Add(Me.UlblObra)
        Me.FraInfoAdicional.Controls.Add(Me.advIDObra)
        Me.FraInfoAdicional.Controls.Add(Me.lblIDObra)
        Me.FraInfoAdicional.Controls.Add(Me.lblIDTrabajo)
        Me.FraInfoAdicional.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraInfoAdicional.Location = New System.Drawing.Point(0, 177)
        Me.FraInfoAdicional.Name = "FraInfoAdicional"
        Me.FraInfoAdicional.Size = New System.Drawing.Size(819, 189)
        Me.FraInfoAdicional.TabIndex = 40
        Me.FraInfoAdicional.TabStop = False
        Me.FraInfoAdicional.Text = "Información Adicional (Alquileres / Proyectos)"
        '
        'txtProvincia
        '
        Me.TryDataBinding(Me.txtProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Enabled = False
        Me.txtProvincia.Location = New System.Drawing.Point(597, 109)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.ReadOnly = True
        Me.txtProvincia.Size = New System.Drawing.Size(212, 21)
        Me.txtProvincia.TabIndex = 15
        '
        'txtPoblacion
        '
        Me.TryDataBinding(Me.txtPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.txtPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacion.Enabled = False
        Me.txtPoblacion.Location = New System.Drawing.Point(125, 109)
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.ReadOnly = True
        Me.txtPoblacion.Size = New System.Drawing.Size(400, 21)
        Me.txtPoblacion.TabIndex = 44
        '
        'txtDireccion
        '
        Me.TryDataBinding(Me.txtDireccion, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.txtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccion.Enabled = False
        Me.txtDireccion.Location = New System.Drawing.Point(125, 84)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.ReadOnly = True
        Me.txtDireccion.Size = New System.Drawing.Size(684, 21)
        Me.txtDireccion.TabIndex = 43
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(531, 113)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 245
        Me.lblProvincia.Text = "Provincia"
        '
        'lblPoblacion
        '
        Me.lblPoblacion.Location = New System.Drawing.Point(24, 109)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.lblPoblacion.TabIndex = 244
        Me.lblPoblacion.Text = "Población"
        '
        'lblDireccion
        '
        Me.lblDireccion.Location = New System.Drawing.Point(24, 84)
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Size = New System.Drawing.Size(60, 13)
        Me.lblDireccion.TabIndex = 243
        Me.lblDireccion.Text = "Dirección"
        '
        'txtTelefonoContacto
        '
        Me.TryDataBinding(Me.txtTelefonoContacto, New System.Windows.Forms.Binding("Text", Me, "TelefonoContacto", True))
        Me.txtTelefonoContacto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefonoContacto.Location = New System.Drawing.Point(709, 138)
        Me.txtTelefonoContacto.Name = "txtTelefonoContacto"
        Me.txtTelefonoContacto.Size = New System.Drawing.Size(100, 21)
        Me.txtTelefonoContacto.TabIndex = 47
        '
        'txtPersonaContacto
        '
        Me.TryDataBinding(Me.txtPersonaContacto, New System.Windows.Forms.Binding("Text", Me, "PersonaContacto", True))
        Me.txtPersonaContacto.DisabledBackColor = System.Drawing.Color.White
        Me.txtPersonaContacto.Location = New System.Drawing.Point(125, 138)
        Me.txtPersonaContacto.Name = "txtPersonaContacto"
        Me.txtPersonaContacto.Size = New System.Drawing.Size(462, 21)
        Me.txtPersonaContacto.TabIndex = 46
        '
        'lblPersonaContacto
        '
        Me.lblPersonaContacto.Location = New System.Drawing.Point(24, 138)
        Me.lblPersonaContacto.Name = "lblPersonaContacto"
        Me.lblPersonaContacto.Size = New System.Drawing.Size(99, 13)
        Me.lblPersonaContacto.TabIndex = 239
        Me.lblPersonaContacto.Text = "A la atención de"
        '
        'lblTelefonoContacto
        '
        Me.lblTelefonoContacto.Location = New System.Drawing.Point(594, 138)
        Me.lblTelefonoContacto.Name = "lblTelefonoContacto"
        Me.lblTelefonoContacto.Size = New System.Drawing.Size(110, 13)
        Me.lblTelefonoContacto.TabIndex = 241
        Me.lblTelefonoContacto.Text = "Teléfono Contacto"
        '
        'ulbladvIDTrabajo
        '
        Me.TryDataBinding(Me.ulbladvIDTrabajo, New System.Windows.Forms.Binding("Text", Me.advIDTrabajo, "DescTrabajo", True))
        Me.ulbladvIDTrabajo.Location = New System.Drawing.Point(259, 51)
        Me.ulbladvIDTrabajo.Name = "ulbladvIDTrabajo"
        Me.ulbladvIDTrabajo.Size = New System.Drawing.Size(550, 23)
        Me.ulbladvIDTrabajo.TabIndex = 238
        Me.ulbladvIDTrabajo.UseMnemonic = False
        '
        'advIDTrabajo
        '
        Me.TryDataBinding(Me.advIDTrabajo, New System.Windows.Forms.Binding("Value", Me, "IDTrabajo", True))
        Me.advIDTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTrabajo.DisplayField = "CodTrabajo"
        Me.advIDTrabajo.EntityName = "ObraTrabajo"
        Me.advIDTrabajo.Location = New System.Drawing.Point(125, 51)
        Me.advIDTrabajo.Name = "advIDTrabajo"
        Me.advIDTrabajo.PrimaryDataFields = "IDTrabajo"
        Me.advIDTrabajo.SecondaryDataFields = "IDTrabajo"
        Me.advIDTrabajo.Size = New System.Drawing.Size(127, 23)
        Me.advIDTrabajo.TabIndex = 42
        '
        'UlblObra
        '
        Me.TryDataBinding(Me.UlblObra, New System.Windows.Forms.Binding("Text", Me.advIDObra, "DescObra", True))
        Me.UlblObra.Location = New System.Drawing.Point(259, 24)
        Me.UlblObra.Name = "UlblObra"
        Me.UlblObra.Size = New System.Drawing.Size(550, 23)
        Me.UlblObra.TabIndex = 235
        Me.UlblObra.UseMnemonic = False
        '
        'advIDObra
        '
        Me.TryDataBinding(Me.advIDObra, New System.Windows.Forms.Binding("Value", Me, "IDObra", True))
        Me.advIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.advIDObra.DisplayField = "NObra"
        Me.advIDObra.EntityName = "ObraCabecera"
        Me.advIDObra.Location = New System.Drawing.Point(125, 24)
        Me.advIDObra.Name = "advIDObra"
        Me.advIDObra.PrimaryDataFields = "IDObra"
        Me.advIDObra.SecondaryDataFields = "IDObra"
        Me.advIDObra.Size = New System.Drawing.Size(127, 23)
        Me.advIDObra.TabIndex = 41
        '
        'lblIDObra
        '
        Me.lblIDObra.Location = New System.Drawing.Point(24, 24)
        Me.lblIDObra.Name = "lblIDObra"
        Me.lblIDObra.Size = New System.Drawing.Size(57, 13)
        Me.lblIDObra.TabIndex = 233
        Me.lblIDObra.Text = "Proyecto"
        '
        'lblIDTrabajo
        '
        Me.lblIDTrabajo.Location = New System.Drawing.Point(24, 51)
        Me.lblIDTrabajo.Name = "lblIDTrabajo"
        Me.lblIDTrabajo.Size = New System.Drawing.Size(70, 13)
        Me.lblIDTrabajo.TabIndex = 236
        Me.lblIDTrabajo.Text = "O. Servicio"
        '
        'FraCondFacturacion
        '
        Me.FraCondFacturacion.Controls.Add(Me.UlblCliente)
        Me.FraCondFacturacion.Controls.Add(Me.advIDCliente)
        Me.FraCondFacturacion.Controls.Add(Me.lblIDCliente)
        Me.FraCondFacturacion.Controls.Add(Me.UlblMoneda)
        Me.FraCondFacturacion.Controls.Add(Me.AdvMoneda)
        Me.FraCondFacturacion.Controls.Add(Me.UlblFormaPago)
        Me.FraCondFacturacion.Controls.Add(Me.UlblDiaPago)
        Me.FraCondFacturacion.Controls.Add(Me.UlblCondPago)
        Me.FraCondFacturacion.Controls.Add(Me.advIDDiaPago)
        Me.FraCondFacturacion.Controls.Add(Me.advIDCondicionPago)
        Me.FraCondFacturacion.Controls.Add(Me.advIDFormaPago)
        Me.FraCondFacturacion.Controls.Add(Me.lblMoneda)
        Me.FraCondFacturacion.Controls.Add(Me.lblIDFormaPago)
        Me.FraCondFacturacion.Controls.Add(Me.lblIDCondicionPago)
        Me.FraCondFacturacion.Controls.Add(Me.lblIDDiaPago)
        Me.FraCondFacturacion.Controls.Add(Me.FraEstadoFactura)
        Me.FraCondFacturacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraCondFacturacion.Location = New System.Drawing.Point(0, 0)
        Me.FraCondFacturacion.Name = "FraCondFacturacion"
        Me.FraCondFacturacion.Size = New System.Drawing.Size(819, 177)
        Me.FraCondFacturacion.TabIndex = 31
        Me.FraCondFacturacion.TabStop = False
        Me.FraCondFacturacion.Text = "Condiciones de Facturación  "
        '
        'UlblCliente
        '
        Me.TryDataBinding(Me.UlblCliente, New System.Windows.Forms.Binding("Text", Me.advIDCliente, "DescCliente", True))
        Me.UlblCliente.Location = New System.Drawing.Point(232, 33)
        Me.UlblCliente.Name = "UlblCliente"
        Me.UlblCliente.Size = New System.Drawing.Size(320, 21)
        Me.UlblCliente.TabIndex = 234
        Me.UlblCliente.UseMnemonic = False
        '
        'advIDCliente
        '
        Me.TryDataBinding(Me.advIDCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(96, 33)
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.PrimaryDataFields = "IDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(127, 23)
        Me.advIDCliente.TabIndex = 32
        '
        'lblIDCliente
        '
        Me.lblIDCliente.Location = New System.Drawing.Point(30, 33)
        Me.lblIDCliente.Name = "lblIDCliente"
        Me.lblIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblIDCliente.TabIndex = 232
        Me.lblIDCliente.Text = "Cliente"
        '
        'UlblMoneda
        '
        Me.TryDataBinding(Me.UlblMoneda, New System.Windows.Forms.Binding("Text", Me.AdvMoneda, "DescMoneda", True))
        Me.UlblMoneda.Location = New System.Drawing.Point(184, 143)
        Me.UlblMoneda.Name = "UlblMoneda"
        Me.UlblMoneda.Size = New System.Drawing.Size(368, 23)
        Me.UlblMoneda.TabIndex = 231
        Me.UlblMoneda.UseMnemonic = False
        '
        'AdvMoneda
        '
        Me.TryDataBinding(Me.AdvMoneda, New System.Windows.Forms.Binding("Text", Me, "IDMoneda", True))
        Me.AdvMoneda.DisabledBackColor = System.Drawing.Color.White
        Me.AdvMoneda.EntityName = "Moneda"
        Me.AdvMoneda.Location = New System.Drawing.Point(96, 143)
        Me.AdvMoneda.Name = "AdvMoneda"
        Me.AdvMoneda.PrimaryDataFields = "IDMoneda"
        Me.AdvMoneda.SecondaryDataFields = "IDMoneda"
        Me.AdvMoneda.Size = New System.Drawing.Size(80, 23)
        Me.AdvMoneda.TabIndex = 36
        Me.AdvMoneda.ViewName = "tbMaestroMoneda"
        '
        'UlblFormaPago
        '
        Me.TryDataBinding(Me.UlblFormaPago, New System.Windows.Forms.Binding("Text", Me.advIDFormaPago, "DescFormaPago", True))
        Me.UlblFormaPago.Location = New System.Drawing.Point(184, 65)
        Me.UlblFormaPago.Name = "UlblFormaPago"
        Me.UlblFormaPago.Size = New System.Drawing.Size(368, 23)
        Me.UlblFormaPago.TabIndex = 229
        Me.UlblFormaPago.UseMnemonic = False
        '
        'UlblDiaPago
        '
        Me.TryDataBinding(Me.UlblDiaPago, New System.Windows.Forms.Binding("Text", Me.advIDDiaPago, "DescDiaPago", True))
        Me.UlblDiaPago.Location = New System.Drawing.Point(184, 117)
        Me.UlblDiaPago.Name = "UlblDiaPago"
        Me.UlblDiaPago.Size = New System.Drawing.Size(368, 23)
        Me.UlblDiaPago.TabIndex = 228
        Me.UlblDiaPago.UseMnemonic = False
        '
        'UlblCondPago
        '
        Me.TryDataBinding(Me.UlblCondPago, New System.Windows.Forms.Binding("Text", Me.advIDCondicionPago, "DescCondicionPago", True))
        Me.UlblCondPago.Location = New System.Drawing.Point(184, 91)
        Me.UlblCondPago.Name = "UlblCondPago"
        Me.UlblCondPago.Size = New System.Drawing.Size(368, 23)
        Me.UlblCondPago.TabIndex = 227
        Me.UlblCondPago.UseMnemonic = False
        '
        'advIDDiaPago
        '
        Me.TryDataBinding(Me.advIDDiaPago, New System.Windows.Forms.Binding("Text", Me, "IDDiaPago", True))
        Me.advIDDiaPago.DisabledBackColor = System.Drawing.Color.White
        Me.advIDDiaPago.EntityName = "DiaPago"
        Me.advIDDiaPago.Location = New System.Drawing.Point(96, 117)
        Me.advIDDiaPago.Name = "advIDDiaPago"
        Me.advIDDiaPago.PrimaryDataFields = "IDDiaPago"
        Me.advIDDiaPago.SecondaryDataFields = "IDDiaPago"
        Me.advIDDiaPago.Size = New System.Drawing.Size(80, 23)
        Me.advIDDiaPago.TabIndex = 35
        '
        'advIDCondicionPago
        '
        Me.TryDataBinding(Me.advIDCondicionPago, New System.Windows.Forms.Binding("Text", Me, "IDCondicionPago", True))
        Me.advIDCondicionPago.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCondicionPago.EntityName = "CondicionPago"
        Me.advIDCondicionPago.Location = New System.Drawing.Point(96, 91)
        Me.advIDCondicionPago.Name = "advIDCondicionPago"
        Me.advIDCondicionPago.PrimaryDataFields = "IDCondicionPago"
        Me.advIDCondicionPago.SecondaryDataFields = "IDCondicionPago"
        Me.advIDCondicionPago.Size = New System.Drawing.Size(80, 23)
        Me.advIDCondicionPago.TabIndex = 34
        '
        'advIDFormaPago
        '
        Me.TryDataBinding(Me.advIDFormaPago, New System.Windows.Forms.Binding("Text", Me, "IDFormaPago", True))
        Me.advIDFormaPago.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFormaPago.EntityName = "FormaPago"
        Me.advIDFormaPago.Location = New System.Drawing.Point(96, 65)
        Me.advIDFormaPago.Name = "advIDFormaPago"
        Me.advIDFormaPago.PrimaryDataFields = "IDFormaPago"
        Me.advIDFormaPago.SecondaryDataFields = "IDFormaPago"
        Me.advIDFormaPago.Size = New System.Drawing.Size(80, 23)
        Me.advIDFormaPago.TabIndex = 33
        '
        'lblMoneda
        '
        Me.lblMoneda.Location = New System.Drawing.Point(30, 147)
        Me.lblMoneda.Name = "lblMoneda"
        Me.lblMoneda.Size = New System.Drawing.Size(51, 13)
        Me.lblMoneda.TabIndex = 219
        Me.lblMoneda.Text = "Moneda"
        '
        'lblIDFormaPago
        '
        Me.lblIDFormaPago.Location = New System.Drawing.Point(30, 65)
        Me.lblIDFormaPago.Name = "lblIDFormaPago"
        Me.lblIDFormaPago.Size = New System.Drawing.Size(47, 13)
        Me.lblIDFormaPago.TabIndex = 221
        Me.lblIDFormaPago.Text = "F. Pago"
        '
        'lblIDCondicionPago
        '
        Me.lblIDCondicionPago.Location = New System.Drawing.Point(30, 91)
        Me.lblIDCondicionPago.Name = "lblIDCondicionPago"
        Me.lblIDCondicionPago.Size = New System.Drawing.Size(52, 13)
        Me.lblIDCondicionPago.TabIndex = 223
        Me.lblIDCondicionPago.Text = "C. Pago"
        '
        'lblIDDiaPago
        '
        Me.lblIDDiaPago.Location = New System.Drawing.Point(30, 117)
        Me.lblIDDiaPago.Name = "lblIDDiaPago"
        Me.lblIDDiaPago.Size = New System.Drawing.Size(58, 13)
        Me.lblIDDiaPago.TabIndex = 225
        Me.lblIDDiaPago.Text = "Día Pago"
        '
        'FraEstadoFactura
        '
        Me.FraEstadoFactura.Controls.Add(Me.cboEstadoFactura)
        Me.FraEstadoFactura.Controls.Add(Me.lblEstadoFactura)
    End Sub

End Class
