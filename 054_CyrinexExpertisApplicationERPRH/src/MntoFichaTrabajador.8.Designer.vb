Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine

Partial Public Class MntoFichaTrabajador
    Inherits Engine.UI.SimpleMnto

   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponentPart4()
        Dim cbxIDTipoBaja_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxCausaBaja_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridExcedencias_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridAnotacionesContrato_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridHistorial_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridHistorial_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridContratos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFichaTrabajador))
        '
        'pnlSituacionContrato
        '
        Me.pnlSituacionContrato.TabIndex = 116
        '
        'ulDescSituacionDetalle2
        '
        Me.TryDataBinding(Me.ulDescSituacionDetalle2, New System.Windows.Forms.Binding("Text", Me.advIdSituacionDetalle2, "DescSituacionDetalle", True))
        Me.ulDescSituacionDetalle2.Location = New System.Drawing.Point(248, 30)
        Me.ulDescSituacionDetalle2.Name = "ulDescSituacionDetalle2"
        Me.ulDescSituacionDetalle2.Size = New System.Drawing.Size(339, 23)
        Me.ulDescSituacionDetalle2.TabIndex = 192
        '
        'advIdSituacionDetalle2
        '
        Me.TryDataBinding(Me.advIdSituacionDetalle2, New System.Windows.Forms.Binding("Text", Me, "IdSituacionDetalle", True))
        Me.advIdSituacionDetalle2.DisabledBackColor = System.Drawing.Color.White
        Me.advIdSituacionDetalle2.EntityName = "RHSituacionDetalle"
        Me.advIdSituacionDetalle2.Location = New System.Drawing.Point(120, 30)
        Me.advIdSituacionDetalle2.Name = "advIdSituacionDetalle2"
        Me.advIdSituacionDetalle2.PrimaryDataFields = "IdSituacionDetalle"
        Me.advIdSituacionDetalle2.SecondaryDataFields = "IdSituacionDetalle"
        Me.advIdSituacionDetalle2.Size = New System.Drawing.Size(121, 23)
        Me.advIdSituacionDetalle2.TabIndex = 190
        '
        'ulDescSituacion2
        '
        Me.TryDataBinding(Me.ulDescSituacion2, New System.Windows.Forms.Binding("Text", Me.advIdSituacion2, "DescSituacion", True))
        Me.ulDescSituacion2.Location = New System.Drawing.Point(248, 3)
        Me.ulDescSituacion2.Name = "ulDescSituacion2"
        Me.ulDescSituacion2.Size = New System.Drawing.Size(339, 23)
        Me.ulDescSituacion2.TabIndex = 191
        '
        'advIdSituacion2
        '
        Me.TryDataBinding(Me.advIdSituacion2, New System.Windows.Forms.Binding("Text", Me, "IdSituacion", True))
        Me.advIdSituacion2.DisabledBackColor = System.Drawing.Color.White
        Me.advIdSituacion2.EntityName = "RHSituacion"
        Me.advIdSituacion2.Location = New System.Drawing.Point(120, 3)
        Me.advIdSituacion2.Name = "advIdSituacion2"
        Me.advIdSituacion2.PrimaryDataFields = "IdSituacion"
        Me.advIdSituacion2.SecondaryDataFields = "IdSituacion"
        Me.advIdSituacion2.Size = New System.Drawing.Size(121, 23)
        Me.advIdSituacion2.TabIndex = 189
        '
        'lblIdSituacion2
        '
        Me.lblIdSituacion2.Location = New System.Drawing.Point(8, 6)
        Me.lblIdSituacion2.Name = "lblIdSituacion2"
        Me.lblIdSituacion2.Size = New System.Drawing.Size(59, 13)
        Me.lblIdSituacion2.TabIndex = 193
        Me.lblIdSituacion2.Text = "Situación"
        '
        'lblIdSituacionDetalle2
        '
        Me.lblIdSituacionDetalle2.Location = New System.Drawing.Point(8, 32)
        Me.lblIdSituacionDetalle2.Name = "lblIdSituacionDetalle2"
        Me.lblIdSituacionDetalle2.Size = New System.Drawing.Size(121, 13)
        Me.lblIdSituacionDetalle2.TabIndex = 194
        Me.lblIdSituacionDetalle2.Text = "Detalle de Situación"
        '
        'lblSalario
        '
        Me.lblSalario.Location = New System.Drawing.Point(136, 33)
        Me.lblSalario.Name = "lblSalario"
        Me.lblSalario.Size = New System.Drawing.Size(47, 13)
        Me.lblSalario.TabIndex = 112
        Me.lblSalario.Text = "Salario"
        '
        'lblIDCategoria
        '
        Me.lblIDCategoria.Location = New System.Drawing.Point(136, 6)
        Me.lblIDCategoria.Name = "lblIDCategoria"
        Me.lblIDCategoria.Size = New System.Drawing.Size(106, 13)
        Me.lblIDCategoria.TabIndex = 110
        Me.lblIDCategoria.Text = "Categoría laboral"
        '
        'chbBajoRendimiento
        '
        Me.chbBajoRendimiento.Location = New System.Drawing.Point(592, 31)
        Me.chbBajoRendimiento.Name = "chbBajoRendimiento"
        Me.chbBajoRendimiento.Size = New System.Drawing.Size(128, 23)
        Me.chbBajoRendimiento.TabIndex = 115
        Me.chbBajoRendimiento.Text = "Bajo Rendimiento"
        '
        'ulDescCategoria
        '
        Me.ulDescCategoria.Location = New System.Drawing.Point(376, 6)
        Me.ulDescCategoria.Name = "ulDescCategoria"
        Me.ulDescCategoria.Size = New System.Drawing.Size(339, 23)
        Me.ulDescCategoria.TabIndex = 111
        '
        'advIDCategoria
        '
        Me.advIDCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCategoria.EntityName = "Categoria"
        Me.advIDCategoria.Location = New System.Drawing.Point(248, 6)
        Me.advIDCategoria.Name = "advIDCategoria"
        Me.advIDCategoria.PrimaryDataFields = "IDCategoria"
        Me.advIDCategoria.SecondaryDataFields = "IDCategoria"
        Me.advIDCategoria.Size = New System.Drawing.Size(121, 23)
        Me.advIDCategoria.TabIndex = 113
        '
        'ntbSalario
        '
        Me.ntbSalario.DisabledBackColor = System.Drawing.Color.White
        Me.ntbSalario.Location = New System.Drawing.Point(248, 33)
        Me.ntbSalario.Name = "ntbSalario"
        Me.ntbSalario.Size = New System.Drawing.Size(121, 21)
        Me.ntbSalario.TabIndex = 114
        '
        'pnlFichaContrato
        '
        Me.pnlFichaContrato.Controls.Add(Me.chkContratoActivo)
        Me.pnlFichaContrato.Controls.Add(Me.lblNumDiasContrato)
        Me.pnlFichaContrato.Controls.Add(Me.ulDiasContrato)
        Me.pnlFichaContrato.Controls.Add(Me.lblPorcReduccionJornada)
        Me.pnlFichaContrato.Controls.Add(Me.ntbReduccionJornada)
        Me.pnlFichaContrato.Controls.Add(Me.lblReduccionJornada)
        Me.pnlFichaContrato.Controls.Add(Me.ulDescOficioContrato)
        Me.pnlFichaContrato.Controls.Add(Me.AdvIDOficioContrato)
        Me.pnlFichaContrato.Controls.Add(Me.lblOficioContrato)
        Me.pnlFichaContrato.Controls.Add(Me.cbxFechaFinContrato)
        Me.pnlFichaContrato.Controls.Add(Me.cbxFechaInicioContrato)
        Me.pnlFichaContrato.Controls.Add(Me.lblFechaInicio)
        Me.pnlFichaContrato.Controls.Add(Me.lblFechaFin)
        Me.pnlFichaContrato.Controls.Add(Me.ulDescContratoInem)
        Me.pnlFichaContrato.Controls.Add(Me.advIdContratoInem)
        Me.pnlFichaContrato.Controls.Add(Me.lblIdContratoInem)
        Me.pnlFichaContrato.Controls.Add(Me.cbxFechaIngresoContrato)
        Me.pnlFichaContrato.Controls.Add(Me.lblFechaIngreso)
        Me.pnlFichaContrato.Controls.Add(Me.ulDescSeccionContrato)
        Me.pnlFichaContrato.Controls.Add(Me.advIDSeccionContrato)
        Me.pnlFichaContrato.Controls.Add(Me.ulDescEmpresaContrato)
        Me.pnlFichaContrato.Controls.Add(Me.advIDEmpresaContrato)
        Me.pnlFichaContrato.Controls.Add(Me.lblIDEmpresa)
        Me.pnlFichaContrato.Controls.Add(Me.lblIDSeccion)
        Me.pnlFichaContrato.Controls.Add(Me.ulDescEstado)
        Me.pnlFichaContrato.Controls.Add(Me.chbSubvencionado)
        Me.pnlFichaContrato.Controls.Add(Me.chkSustitucion)
        Me.pnlFichaContrato.Controls.Add(Me.FraBajaContrato)
        Me.pnlFichaContrato.Controls.Add(Me.txtDuracionContrato)
        Me.pnlFichaContrato.Controls.Add(Me.ulDescContratoSS)
        Me.pnlFichaContrato.Controls.Add(Me.advIDContratoSS)
        Me.pnlFichaContrato.Controls.Add(Me.lblIDContratoSS)
        Me.pnlFichaContrato.Controls.Add(Me.lblRazonContrato)
        Me.pnlFichaContrato.Controls.Add(Me.lblDuracionContrato)
        Me.pnlFichaContrato.Controls.Add(Me.advIDEstado)
        Me.pnlFichaContrato.Controls.Add(Me.lblIDEstado)
        Me.pnlFichaContrato.Controls.Add(Me.txtRazonContrato)
        Me.pnlFichaContrato.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFichaContrato.Location = New System.Drawing.Point(0, 0)
        Me.pnlFichaContrato.Name = "pnlFichaContrato"
        Me.pnlFichaContrato.Size = New System.Drawing.Size(740, 276)
        Me.pnlFichaContrato.TabIndex = 71
        '
        'chkContratoActivo
        '
        Me.chkContratoActivo.Location = New System.Drawing.Point(643, 160)
        Me.chkContratoActivo.Name = "chkContratoActivo"
        Me.chkContratoActivo.Size = New System.Drawing.Size(80, 24)
        Me.chkContratoActivo.TabIndex = 85
        Me.chkContratoActivo.Text = "Activo"
        '
        'lblNumDiasContrato
        '
        Me.lblNumDiasContrato.Location = New System.Drawing.Point(600, 85)
        Me.lblNumDiasContrato.Name = "lblNumDiasContrato"
        Me.lblNumDiasContrato.Size = New System.Drawing.Size(54, 13)
        Me.lblNumDiasContrato.TabIndex = 193
        Me.lblNumDiasContrato.Text = "Nº. Días"
        '
        'ulDiasContrato
        '
        Me.ulDiasContrato.Location = New System.Drawing.Point(660, 81)
        Me.ulDiasContrato.Name = "ulDiasContrato"
        Me.ulDiasContrato.Size = New System.Drawing.Size(72, 23)
        Me.ulDiasContrato.TabIndex = 192
        Me.ulDiasContrato.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPorcReduccionJornada
        '
        Me.lblPorcReduccionJornada.Location = New System.Drawing.Point(717, 60)
        Me.lblPorcReduccionJornada.Name = "lblPorcReduccionJornada"
        Me.lblPorcReduccionJornada.Size = New System.Drawing.Size(19, 13)
        Me.lblPorcReduccionJornada.TabIndex = 191
        Me.lblPorcReduccionJornada.Text = "%"
        '
        'ntbReduccionJornada
        '
        Me.ntbReduccionJornada.DisabledBackColor = System.Drawing.Color.White
        Me.ntbReduccionJornada.Location = New System.Drawing.Point(662, 59)
        Me.ntbReduccionJornada.Name = "ntbReduccionJornada"
        Me.ntbReduccionJornada.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.ntbReduccionJornada.Size = New System.Drawing.Size(48, 21)
        Me.ntbReduccionJornada.TabIndex = 77
        '
        'lblReduccionJornada
        '
        Me.lblReduccionJornada.AutoSize = False
        Me.lblReduccionJornada.Location = New System.Drawing.Point(602, 57)
        Me.lblReduccionJornada.Name = "lblReduccionJornada"
        Me.lblReduccionJornada.Size = New System.Drawing.Size(53, 25)
        Me.lblReduccionJornada.TabIndex = 190
        Me.lblReduccionJornada.Text = "Tiempo parcial"
        '
        'ulDescOficioContrato
        '
        Me.ulDescOficioContrato.Location = New System.Drawing.Point(176, 132)
        Me.ulDescOficioContrato.Name = "ulDescOficioContrato"
        Me.ulDescOficioContrato.Size = New System.Drawing.Size(556, 23)
        Me.ulDescOficioContrato.TabIndex = 189
        '
        'AdvIDOficioContrato
        '
        Me.AdvIDOficioContrato.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOficioContrato.EntityName = "Oficio"
        Me.AdvIDOficioContrato.Location = New System.Drawing.Point(107, 132)
        Me.AdvIDOficioContrato.Name = "AdvIDOficioContrato"
        Me.AdvIDOficioContrato.PrimaryDataFields = "IdOficio"
        Me.AdvIDOficioContrato.SecondaryDataFields = "IdOficio"
        Me.AdvIDOficioContrato.Size = New System.Drawing.Size(64, 23)
        Me.AdvIDOficioContrato.TabIndex = 83
        '
        'lblOficioContrato
        '
        Me.lblOficioContrato.Location = New System.Drawing.Point(7, 132)
        Me.lblOficioContrato.Name = "lblOficioContrato"
        Me.lblOficioContrato.Size = New System.Drawing.Size(39, 13)
        Me.lblOficioContrato.TabIndex = 188
        Me.lblOficioContrato.Text = "Oficio"
        '
        'cbxFechaFinContrato
        '
        Me.cbxFechaFinContrato.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFinContrato.Location = New System.Drawing.Point(288, 83)
        Me.cbxFechaFinContrato.Name = "cbxFechaFinContrato"
        Me.cbxFechaFinContrato.Size = New System.Drawing.Size(98, 21)
        Me.cbxFechaFinContrato.TabIndex = 79
        '
        'cbxFechaInicioContrato
        '
        Me.cbxFechaInicioContrato.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicioContrato.Location = New System.Drawing.Point(107, 83)
        Me.cbxFechaInicioContrato.Name = "cbxFechaInicioContrato"
        Me.cbxFechaInicioContrato.Size = New System.Drawing.Size(98, 21)
        Me.cbxFechaInicioContrato.TabIndex = 78
        '
        'lblFechaInicio
        '
        Me.lblFechaInicio.Location = New System.Drawing.Point(7, 85)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaInicio.TabIndex = 186
        Me.lblFechaInicio.Text = "Fecha Inicio"
        '
        'lblFechaFin
        '
        Me.lblFechaFin.Location = New System.Drawing.Point(219, 85)
        Me.lblFechaFin.Name = "lblFechaFin"
        Me.lblFechaFin.Size = New System.Drawing.Size(60, 13)
        Me.lblFechaFin.TabIndex = 187
        Me.lblFechaFin.Text = "Fecha Fin"
        '
        'ulDescContratoInem
        '
        Me.ulDescContratoInem.Location = New System.Drawing.Point(176, 57)
        Me.ulDescContratoInem.Name = "ulDescContratoInem"
        Me.ulDescContratoInem.Size = New System.Drawing.Size(416, 23)
        Me.ulDescContratoInem.TabIndex = 185
        '
        'advIdContratoInem
        '
        Me.advIdContratoInem.DisabledBackColor = System.Drawing.Color.White
        Me.advIdContratoInem.EntityName = "RHContratoInem"
        Me.advIdContratoInem.Location = New System.Drawing.Point(107, 57)
        Me.advIdContratoInem.Name = "advIdContratoInem"
        Me.advIdContratoInem.PrimaryDataFields = "IdContratoInem"
        Me.advIdContratoInem.SecondaryDataFields = "IdContratoInem"
        Me.advIdContratoInem.Size = New System.Drawing.Size(64, 23)
        Me.advIdContratoInem.TabIndex = 76
        '
        'lblIdContratoInem
        '
        Me.lblIdContratoInem.Location = New System.Drawing.Point(7, 59)
        Me.lblIdContratoInem.Name = "lblIdContratoInem"
        Me.lblIdContratoInem.Size = New System.Drawing.Size(90, 13)
        Me.lblIdContratoInem.TabIndex = 184
        Me.lblIdContratoInem.Text = "Contrato INEM"
        '
        'cbxFechaIngresoContrato
        '
        Me.cbxFechaIngresoContrato.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaIngresoContrato.Location = New System.Drawing.Point(465, 83)
        Me.cbxFechaIngresoContrato.Name = "cbxFechaIngresoContrato"
        Me.cbxFechaIngresoContrato.Size = New System.Drawing.Size(98, 21)
        Me.cbxFechaIngresoContrato.TabIndex = 80
        '
        'lblFechaIngreso
        '
        Me.lblFechaIngreso.Location = New System.Drawing.Point(393, 85)
        Me.lblFechaIngreso.Name = "lblFechaIngreso"
        Me.lblFechaIngreso.Size = New System.Drawing.Size(88, 13)
        Me.lblFechaIngreso.TabIndex = 183
        Me.lblFechaIngreso.Text = "Fecha Ingreso"
        '
        'ulDescSeccionContrato
        '
        Me.ulDescSeccionContrato.Location = New System.Drawing.Point(534, 5)
        Me.ulDescSeccionContrato.Name = "ulDescSeccionContrato"
        Me.ulDescSeccionContrato.Size = New System.Drawing.Size(200, 23)
        Me.ulDescSeccionContrato.TabIndex = 175
        '
        'advIDSeccionContrato
        '
        Me.advIDSeccionContrato.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSeccionContrato.EntityName = "RHSeccion"
        Me.advIDSeccionContrato.Location = New System.Drawing.Point(465, 5)
        Me.advIDSeccionContrato.Name = "advIDSeccionContrato"
        Me.advIDSeccionContrato.PrimaryDataFields = "IDSeccion"
        Me.advIDSeccionContrato.SecondaryDataFields = "IDSeccion"
        Me.advIDSeccionContrato.Size = New System.Drawing.Size(64, 23)
        Me.advIDSeccionContrato.TabIndex = 73
        '
        'ulDescEmpresaContrato
        '
        Me.ulDescEmpresaContrato.Location = New System.Drawing.Point(176, 8)
        Me.ulDescEmpresaContrato.Name = "ulDescEmpresaContrato"
        Me.ulDescEmpresaContrato.Size = New System.Drawing.Size(208, 20)
        Me.ulDescEmpresaContrato.TabIndex = 169
        '
        'advIDEmpresaContrato
        '
        Me.advIDEmpresaContrato.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEmpresaContrato.EntityName = "RHEmpresa"
        Me.advIDEmpresaContrato.Location = New System.Drawing.Point(107, 5)
        Me.advIDEmpresaContrato.Name = "advIDEmpresaContrato"
        Me.advIDEmpresaContrato.PrimaryDataFields = "IDEmpresa"
        Me.advIDEmpresaContrato.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresaContrato.Size = New System.Drawing.Size(64, 23)
        Me.advIDEmpresaContrato.TabIndex = 72
        '
        'lblIDEmpresa
        '
        Me.lblIDEmpresa.Location = New System.Drawing.Point(7, 5)
        Me.lblIDEmpresa.Name = "lblIDEmpresa"
        Me.lblIDEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIDEmpresa.TabIndex = 164
        Me.lblIDEmpresa.Text = "Empresa"
        '
        'lblIDSeccion
        '
        Me.lblIDSeccion.Location = New System.Drawing.Point(393, 5)
        Me.lblIDSeccion.Name = "lblIDSeccion"
        Me.lblIDSeccion.Size = New System.Drawing.Size(51, 13)
        Me.lblIDSeccion.TabIndex = 171
        Me.lblIDSeccion.Text = "Sección"
        '
        'ulDescEstado
        '
        Me.ulDescEstado.Location = New System.Drawing.Point(176, 158)
        Me.ulDescEstado.Name = "ulDescEstado"
        Me.ulDescEstado.Size = New System.Drawing.Size(456, 23)
        Me.ulDescEstado.TabIndex = 161
        '
        'chbSubvencionado
        '
        Me.chbSubvencionado.Location = New System.Drawing.Point(643, 232)
        Me.chbSubvencionado.Name = "chbSubvencionado"
        Me.chbSubvencionado.Size = New System.Drawing.Size(87, 23)
        Me.chbSubvencionado.TabIndex = 91
        Me.chbSubvencionado.Text = "Subvención"
        '
        'chkSustitucion
        '
        Me.chkSustitucion.Location = New System.Drawing.Point(643, 208)
        Me.chkSustitucion.Name = "chkSustitucion"
        Me.chkSustitucion.Size = New System.Drawing.Size(87, 23)
        Me.chkSustitucion.TabIndex = 90
        Me.chkSustitucion.Text = "Sustitución"
        '
        'FraBajaContrato
        '
        Me.FraBajaContrato.Controls.Add(Me.cbxIDTipoBaja)
        Me.FraBajaContrato.Controls.Add(Me.lblTipoBaja)
        Me.FraBajaContrato.Controls.Add(Me.txtTextoBaja)
        Me.FraBajaContrato.Controls.Add(Me.lblTextoBaja)
        Me.FraBajaContrato.Controls.Add(Me.cbxCausaBaja)
        Me.FraBajaContrato.Controls.Add(Me.lblCausaBaja)
        Me.FraBajaContrato.Controls.Add(Me.cbxFechaBajaContrato)
        Me.FraBajaContrato.Controls.Add(Me.lblFechaBajaContrato)
        Me.FraBajaContrato.Location = New System.Drawing.Point(8, 181)
        Me.FraBajaContrato.Name = "FraBajaContrato"
        Me.FraBajaContrato.Size = New System.Drawing.Size(624, 93)
        Me.FraBajaContrato.TabIndex = 86
        Me.FraBajaContrato.TabStop = False
        Me.FraBajaContrato.Text = "Baja"
        '
        'cbxIDTipoBaja
        '
        Me.cbxIDTipoBaja.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxIDTipoBaja_DesignTimeLayout.LayoutString = resources.GetString("cbxIDTipoBaja_DesignTimeLayout.LayoutString")
        Me.cbxIDTipoBaja.DesignTimeLayout = cbxIDTipoBaja_DesignTimeLayout
        Me.cbxIDTipoBaja.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDTipoBaja.DisplayMember = "DescTipoBaja"
        Me.cbxIDTipoBaja.EntityName = "RHTipoBaja"
        Me.cbxIDTipoBaja.Location = New System.Drawing.Point(207, 17)
        Me.cbxIDTipoBaja.Name = "cbxIDTipoBaja"
        Me.cbxIDTipoBaja.PrimaryDataFields = "IdTipoBaja"
        Me.cbxIDTipoBaja.SecondaryDataFields = "IdTipoBaja"
        Me.cbxIDTipoBaja.SelectedIndex = -1
        Me.cbxIDTipoBaja.SelectedItem = Nothing
        Me.cbxIDTipoBaja.Size = New System.Drawing.Size(121, 21)
        Me.cbxIDTipoBaja.TabIndex = 88
        '
        'lblTipoBaja
        '
        Me.lblTipoBaja.Location = New System.Drawing.Point(171, 17)
        Me.lblTipoBaja.Name = "lblTipoBaja"
        Me.lblTipoBaja.Size = New System.Drawing.Size(31, 13)
        Me.lblTipoBaja.TabIndex = 94
        Me.lblTipoBaja.Text = "Tipo"
        '
        'txtTextoBaja
        '
        Me.txtTextoBaja.DisabledBackColor = System.Drawing.Color.White
        Me.txtTextoBaja.Location = New System.Drawing.Point(64, 43)
        Me.txtTextoBaja.Multiline = True
        Me.txtTextoBaja.Name = "txtTextoBaja"
        Me.txtTextoBaja.Size = New System.Drawing.Size(552, 43)
        Me.txtTextoBaja.TabIndex = 90
        '
        'lblTextoBaja
        '
        Me.lblTextoBaja.Location = New System.Drawing.Point(10, 40)
        Me.lblTextoBaja.Name = "lblTextoBaja"
        Me.lblTextoBaja.Size = New System.Drawing.Size(38, 13)
        Me.lblTextoBaja.TabIndex = 92
        Me.lblTextoBaja.Text = "Texto"
        '
        'cbxCausaBaja
        '
        Me.cbxCausaBaja.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxCausaBaja_DesignTimeLayout.LayoutString = resources.GetString("cbxCausaBaja_DesignTimeLayout.LayoutString")
        Me.cbxCausaBaja.DesignTimeLayout = cbxCausaBaja_DesignTimeLayout
        Me.cbxCausaBaja.DisabledBackColor = System.Drawing.Color.White
        Me.cbxCausaBaja.DisplayMember = "DescCausaBaja"
        Me.cbxCausaBaja.Location = New System.Drawing.Point(384, 17)
        Me.cbxCausaBaja.Name = "cbxCausaBaja"
        Me.cbxCausaBaja.PrimaryDataFields = "IdCausaBaja"
        Me.cbxCausaBaja.SecondaryDataFields = "IdCausaBaja"
        Me.cbxCausaBaja.SelectedIndex = -1
        Me.cbxCausaBaja.SelectedItem = Nothing
        Me.cbxCausaBaja.Size = New System.Drawing.Size(232, 21)
        Me.cbxCausaBaja.TabIndex = 89
        '
        'lblCausaBaja
        '
        Me.lblCausaBaja.Location = New System.Drawing.Point(338, 17)
        Me.lblCausaBaja.Name = "lblCausaBaja"
        Me.lblCausaBaja.Size = New System.Drawing.Size(43, 13)
        Me.lblCausaBaja.TabIndex = 90
        Me.lblCausaBaja.Text = "Causa"
        '
        'cbxFechaBajaContrato
        '
        Me.cbxFechaBajaContrato.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaBajaContrato.Location = New System.Drawing.Point(64, 17)
        Me.cbxFechaBajaContrato.Name = "cbxFechaBajaContrato"
        Me.cbxFechaBajaContrato.Size = New System.Drawing.Size(98, 21)
        Me.cbxFechaBajaContrato.TabIndex = 87
        '
        'lblFechaBajaContrato
        '
        Me.lblFechaBajaContrato.Location = New System.Drawing.Point(10, 17)
        Me.lblFechaBajaContrato.Name = "lblFechaBajaContrato"
        Me.lblFechaBajaContrato.Size = New System.Drawing.Size(40, 13)
        Me.lblFechaBajaContrato.TabIndex = 88
        Me.lblFechaBajaContrato.Text = "Fecha"
        '
        'txtDuracionContrato
        '
        Me.txtDuracionContrato.DisabledBackColor = System.Drawing.Color.White
        Me.txtDuracionContrato.Location = New System.Drawing.Point(465, 108)
        Me.txtDuracionContrato.Name = "txtDuracionContrato"
        Me.txtDuracionContrato.Size = New System.Drawing.Size(269, 21)
        Me.txtDuracionContrato.TabIndex = 82
        '
        'ulDescContratoSS
        '
        Me.ulDescContratoSS.Location = New System.Drawing.Point(176, 31)
        Me.ulDescContratoSS.Name = "ulDescContratoSS"
        Me.ulDescContratoSS.Size = New System.Drawing.Size(556, 23)
        Me.ulDescContratoSS.TabIndex = 152
        '
        'advIDContratoSS
        '
        Me.advIDContratoSS.DisabledBackColor = System.Drawing.Color.White
        Me.advIDContratoSS.EntityName = "RHContratoSS"
        Me.advIDContratoSS.Location = New System.Drawing.Point(107, 31)
        Me.advIDContratoSS.Name = "advIDContratoSS"
        Me.advIDContratoSS.PrimaryDataFields = "IDContratoSS"
        Me.advIDContratoSS.SecondaryDataFields = "IDContratoSS"
        Me.advIDContratoSS.Size = New System.Drawing.Size(64, 23)
        Me.advIDContratoSS.TabIndex = 74
        '
        'lblIDContratoSS
        '
        Me.lblIDContratoSS.Location = New System.Drawing.Point(7, 31)
        Me.lblIDContratoSS.Name = "lblIDContratoSS"
        Me.lblIDContratoSS.Size = New System.Drawing.Size(89, 13)
        Me.lblIDContratoSS.TabIndex = 151
        Me.lblIDContratoSS.Text = "Contrato S. S."
        '
        'lblRazonContrato
        '
        Me.lblRazonContrato.Location = New System.Drawing.Point(7, 109)
        Me.lblRazonContrato.Name = "lblRazonContrato"
        Me.lblRazonContrato.Size = New System.Drawing.Size(96, 13)
        Me.lblRazonContrato.TabIndex = 154
        Me.lblRazonContrato.Text = "Razón Contrato"
        '
        'lblDuracionContrato
        '
        Me.lblDuracionContrato.Location = New System.Drawing.Point(393, 109)
        Me.lblDuracionContrato.Name = "lblDuracionContrato"
        Me.lblDuracionContrato.Size = New System.Drawing.Size(58, 13)
        Me.lblDuracionContrato.TabIndex = 155
        Me.lblDuracionContrato.Text = "Duración"
        '
        'advIDEstado
        '
        Me.advIDEstado.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEstado.EntityName = "RHEstadoContrato"
        Me.advIDEstado.Location = New System.Drawing.Point(107, 158)
        Me.advIDEstado.Name = "advIDEstado"
        Me.advIDEstado.PrimaryDataFields = "IDEstado"
        Me.advIDEstado.SecondaryDataFields = "IDEstado"
        Me.advIDEstado.Size = New System.Drawing.Size(64, 23)
        Me.advIDEstado.TabIndex = 84
        '
        'lblIDEstado
        '
        Me.lblIDEstado.Location = New System.Drawing.Point(7, 158)
        Me.lblIDEstado.Name = "lblIDEstado"
        Me.lblIDEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblIDEstado.TabIndex = 153
        Me.lblIDEstado.Text = "Estado"
        '
        'txtRazonContrato
        '
        Me.txtRazonContrato.DisabledBackColor = System.Drawing.Color.White
        Me.txtRazonContrato.Location = New System.Drawing.Point(107, 108)
        Me.txtRazonContrato.Name = "txtRazonContrato"
        Me.txtRazonContrato.Size = New System.Drawing.Size(280, 21)
        Me.txtRazonContrato.TabIndex = 81
        '
        'TabPageExcedencias
        '
        Me.TabPageExcedencias.Controls.Add(Me.GridExcedencias)
        Me.TabPageExcedencias.Key = "Excedencias"
        Me.TabPageExcedencias.Location = New System.Drawing.Point(1, 21)
        Me.TabPageExcedencias.Name = "TabPageExcedencias"
        Me.TabPageExcedencias.Size = New System.Drawing.Size(740, 414)
        Me.TabPageExcedencias.TabStop = True
        Me.TabPageExcedencias.Text = "Excedencias"
        Me.TabPageExcedencias.Visible = False
        '
        'GridExcedencias
        '
        Me.GridExcedencias.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridExcedencias.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridExcedencias.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridExcedencias_DesignTimeLayout.LayoutString = resources.GetString("GridExcedencias_DesignTimeLayout.LayoutString")
        Me.GridExcedencias.DesignTimeLayout = GridExcedencias_DesignTimeLayout
        Me.GridExcedencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridExcedencias.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridExcedencias.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridExcedencias.EntityName = "RHOperarioExcedencia"
        Me.GridExcedencias.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridExcedencias.Location = New System.Drawing.Point(0, 0)
        Me.GridExcedencias.Name = "GridExcedencias"
        Me.GridExcedencias.PrimaryDataFields = Nothing
        Me.GridExcedencias.RelationMode = Cyrinex.Expertis.Engine.RelationMode.OneToMany
        Me.GridExcedencias.RequeryManually = True
        Me.GridExcedencias.SecondaryDataFields = Nothing
        Me.GridExcedencias.Size = New System.Drawing.Size(740, 414)
        Me.GridExcedencias.TabIndex = 70
        Me.GridExcedencias.UpdateMode = Janus.Windows.GridEX.UpdateMode.WhenSourceControlLostFocus
        Me.GridExcedencias.ViewName = "vMntoRHOperarioExcedenciasContrato"
        '
        'TabPageContratoAnotaciones
        '
        Me.TabPageContratoAnotaciones.Controls.Add(Me.GridAnotacionesContrato)
        Me.TabPageContratoAnotaciones.Key = "Anotaciones"
        Me.TabPageContratoAnotaciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPageContratoAnotaciones.Name = "TabPageContratoAnotaciones"
        Me.TabPageContratoAnotaciones.Size = New System.Drawing.Size(740, 414)
        Me.TabPageContratoAnotaciones.TabStop = True
        Me.TabPageContratoAnotaciones.Text = "Anotaciones"
        Me.TabPageContratoAnotaciones.Visible = False
        '
        'GridAnotacionesContrato
        '
        GridAnotacionesContrato_DesignTimeLayout.LayoutString = resources.GetString("GridAnotacionesContrato_DesignTimeLayout.LayoutString")
        Me.GridAnotacionesContrato.DesignTimeLayout = GridAnotacionesContrato_DesignTimeLayout
        Me.GridAnotacionesContrato.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAnotacionesContrato.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridAnotacionesContrato.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAnotacionesContrato.EntityName = "RHOperarioContratoAnotaciones"
        Me.GridAnotacionesContrato.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridAnotacionesContrato.Location = New System.Drawing.Point(0, 0)
        Me.GridAnotacionesContrato.Name = "GridAnotacionesContrato"
        Me.GridAnotacionesContrato.PrimaryDataFields = Nothing
        Me.GridAnotacionesContrato.RelationMode = Cyrinex.Expertis.Engine.RelationMode.OneToMany
        Me.GridAnotacionesContrato.RequeryManually = True
        Me.GridAnotacionesContrato.SecondaryDataFields = Nothing
        Me.GridAnotacionesContrato.Size = New System.Drawing.Size(740, 414)
        Me.GridAnotacionesContrato.TabIndex = 0
        Me.GridAnotacionesContrato.ViewName = "vMntoRHOpContratoAnotaciones"
        '
        'TabPageHistorial
        '
        Me.TabPageHistorial.Controls.Add(Me.GridHistorial)
        Me.TabPageHistorial.Key = "Historial"
        Me.TabPageHistorial.Location = New System.Drawing.Point(1, 21)
        Me.TabPageHistorial.Name = "TabPageHistorial"
        Me.TabPageHistorial.Size = New System.Drawing.Size(740, 414)
        Me.TabPageHistorial.TabStop = True
        Me.TabPageHistorial.Text = "Historial"
        Me.TabPageHistorial.Visible = False
        '
        'GridHistorial
        '
        Me.GridHistorial.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdOficio", "Oficio", "IdOficio", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOficio", "DescOficio")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCategoria", "Categoria", "IDCategoria", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCategoria", "DescCategoria")}))})
        GridHistorial_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridHistorial_DesignTimeLayout_Reference_0.Instance"), Object)
        GridHistorial_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridHistorial_DesignTimeLayout_Reference_0})
        GridHistorial_DesignTimeLayout.LayoutString = resources.GetString("GridHistorial_DesignTimeLayout.LayoutString")
        Me.GridHistorial.DesignTimeLayout = GridHistorial_DesignTimeLayout
        Me.GridHistorial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridHistorial.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridHistorial.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridHistorial.EntityName = "RHOperarioHistorial"
        Me.GridHistorial.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridHistorial.ImageList = Me.ImageList1
        Me.GridHistorial.Location = New System.Drawing.Point(0, 0)
        Me.GridHistorial.Name = "GridHistorial"
        Me.GridHistorial.PrimaryDataFields = ""
        Me.GridHistorial.RelationMode = Cyrinex.Expertis.Engine.RelationMode.OneToMany
        Me.GridHistorial.RequeryManually = True
        Me.GridHistorial.SecondaryDataFields = ""
        Me.GridHistorial.Size = New System.Drawing.Size(740, 414)
        Me.GridHistorial.TabIndex = 0
        Me.GridHistorial.ViewName = "vMntoRHOpHistorial"
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 99)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(742, 5)
        Me.Splitter2.TabIndex = 71
        Me.Splitter2.TabStop = False
        '
        'GridContratos
        '
        Me.GridContratos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridContratos_DesignTimeLayout.LayoutString = resources.GetString("GridContratos_DesignTimeLayout.LayoutString")
        Me.GridContratos.DesignTimeLayout = GridContratos_DesignTimeLayout
        Me.GridContratos.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridContratos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridContratos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridContratos.EntityName = ""
        Me.GridContratos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridContratos.Location = New System.Drawing.Point(0, 0)
        Me.GridContratos.Name = "GridContratos"
        Me.GridContratos.PrimaryDataFields = ""
        Me.GridContratos.SecondaryDataFields = ""
        Me.GridContratos.Size = New System.Drawing.Size(742, 99)
        Me.GridContratos.TabIndex = 5
        Me.GridContratos.UpdateMode = Janus.Windows.GridEX.UpdateMode.WhenSourceControlLostFocus
        Me.GridContratos.ViewName = ""
        '
        'TabPageAbsentismo
        '
        Me.TabPageAbsentismo.Controls.Add(Me.TabAbsentismo)
        Me.TabPageAbsentismo.Key = "Absentismo"
        Me.TabPageAbsentismo.Location = New System.Drawing.Point(1, 21)
        Me.TabPageAbsentismo.Name = "TabPageAbsentismo"
        Me.TabPageAbsentismo.Size = New System.Drawing.Size(742, 540)
        Me.TabPageAbsentismo.TabStop = True
        Me.TabPageAbsentismo.Text = "Absentismo"
        '
        'TabAbsentismo
        '
        Me.TabAbsentismo.BackColor = System.Drawing.Color.White
        Me.TabAbsentismo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabAbsentismo.Location = New System.Drawing.Point(0, 0)
        Me.TabAbsentismo.Name = "TabAbsentismo"
        Me.TabAbsentismo.Size = New System.Drawing.Size(742, 540)
        Me.TabAbsentismo.TabIndex = 0
        Me.TabAbsentismo.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageIT, Me.TabPageSanciones})
        Me.TabAbsentismo.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Bottom
        Me.TabAbsentismo.UseThemes = True
        '
        'TabPageIT
        '
        Me.TabPageIT.Controls.Add(Me.GridIT)
        Me.TabPageIT.Key = "IT"
        Me.TabPageIT.Location = New System.Drawing.Point(1, 1)
        Me.TabPageIT.Name = "TabPageIT"
        Me.TabPageIT.Size = New System.Drawing.Size(719, 538)
        Me.TabPageIT.TabStop = True
        Me.TabPageIT.Text = "Incapacidad Transitoria"
        '
        'GridIT
        '
        Me.GridIT.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridIT.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridIT.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
    End Sub
End Class
