Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DNEGlobal
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class MntoFichaVenta
    Inherits SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFichaVenta))
        Dim GridVtos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridCadencia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
        'Se puede modificar utilizando el Diseñador de Windows Forms.  
        'No lo modifique con el editor de código.
        Me.txtPrecioTrasteroA.DisabledBackColor = System.Drawing.Color.White
        Me.txtPrecioTrasteroA.Location = New System.Drawing.Point(199, 340)
        Me.txtPrecioTrasteroA.Name = "txtPrecioTrasteroA"
        Me.txtPrecioTrasteroA.Size = New System.Drawing.Size(93, 21)
        Me.txtPrecioTrasteroA.TabIndex = 48
        Me.lblPrecioGarajeA.AutoSize = False
        Me.lblPrecioGarajeA.Location = New System.Drawing.Point(102, 320)
        Me.lblPrecioGarajeA.Name = "lblPrecioGarajeA"
        Me.lblPrecioGarajeA.Size = New System.Drawing.Size(93, 17)
        Me.lblPrecioGarajeA.TabIndex = 186
        Me.lblPrecioGarajeA.Text = "Precio Garaje"
        Me.lblPrecioGarajeA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.txtPrecioGarajeA, New System.Windows.Forms.Binding("Value", Me, "PrecioGarajeA", True))
        Me.txtPrecioGarajeA.DisabledBackColor = System.Drawing.Color.White
        Me.txtPrecioGarajeA.Location = New System.Drawing.Point(102, 340)
        Me.txtPrecioGarajeA.Name = "txtPrecioGarajeA"
        Me.txtPrecioGarajeA.Size = New System.Drawing.Size(93, 21)
        Me.txtPrecioGarajeA.TabIndex = 47
        Me.lblPrecioViviendaA.AutoSize = False
        Me.lblPrecioViviendaA.Location = New System.Drawing.Point(5, 320)
        Me.lblPrecioViviendaA.Name = "lblPrecioViviendaA"
        Me.lblPrecioViviendaA.Size = New System.Drawing.Size(93, 17)
        Me.lblPrecioViviendaA.TabIndex = 187
        Me.lblPrecioViviendaA.Text = "Precio Vivienda"
        Me.lblPrecioViviendaA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.txtPrecioViviendaA, New System.Windows.Forms.Binding("Value", Me, "PrecioViviendaA", True))
        Me.txtPrecioViviendaA.DisabledBackColor = System.Drawing.Color.White
        Me.txtPrecioViviendaA.Location = New System.Drawing.Point(5, 340)
        Me.txtPrecioViviendaA.Name = "txtPrecioViviendaA"
        Me.txtPrecioViviendaA.Size = New System.Drawing.Size(93, 21)
        Me.txtPrecioViviendaA.TabIndex = 46
        Me.lblImpTotalEntregadoACuentaA.AutoSize = False
        Me.lblImpTotalEntregadoACuentaA.Location = New System.Drawing.Point(587, 320)
        Me.lblImpTotalEntregadoACuentaA.Name = "lblImpTotalEntregadoACuentaA"
        Me.lblImpTotalEntregadoACuentaA.Size = New System.Drawing.Size(93, 17)
        Me.lblImpTotalEntregadoACuentaA.TabIndex = 188
        Me.lblImpTotalEntregadoACuentaA.Text = "Imp. a Cuenta"
        Me.lblImpTotalEntregadoACuentaA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtImpTotalEntregadoACuentaA.DisabledBackColor = System.Drawing.Color.White
        Me.txtImpTotalEntregadoACuentaA.Enabled = False
        Me.txtImpTotalEntregadoACuentaA.Location = New System.Drawing.Point(587, 340)
        Me.txtImpTotalEntregadoACuentaA.Name = "txtImpTotalEntregadoACuentaA"
        Me.txtImpTotalEntregadoACuentaA.Size = New System.Drawing.Size(93, 21)
        Me.txtImpTotalEntregadoACuentaA.TabIndex = 52
        Me.txtImpTotalEntregadoACuentaA.TabStop = False
        Me.lblNumeroContrato.Location = New System.Drawing.Point(7, 43)
        Me.lblNumeroContrato.Name = "lblNumeroContrato"
        Me.lblNumeroContrato.Size = New System.Drawing.Size(91, 13)
        Me.lblNumeroContrato.TabIndex = 190
        Me.lblNumeroContrato.Text = "Num. Contrato"
        Me.TryDataBinding(Me.txtNumeroContrato, New System.Windows.Forms.Binding("Text", Me, "NumeroContrato", True))
        Me.txtNumeroContrato.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroContrato.Location = New System.Drawing.Point(109, 39)
        Me.txtNumeroContrato.Name = "txtNumeroContrato"
        Me.txtNumeroContrato.Size = New System.Drawing.Size(200, 21)
        Me.txtNumeroContrato.TabIndex = 10
        Me.lblMetrosZonasComunes.Location = New System.Drawing.Point(7, 195)
        Me.lblMetrosZonasComunes.Name = "lblMetrosZonasComunes"
        Me.lblMetrosZonasComunes.Size = New System.Drawing.Size(142, 13)
        Me.lblMetrosZonasComunes.TabIndex = 191
        Me.lblMetrosZonasComunes.Text = "Metros Zonas Comunes"
        Me.TryDataBinding(Me.txtMetrosZonasComunes, New System.Windows.Forms.Binding("Value", Me, "MetrosZonasComunes", True))
        Me.txtMetrosZonasComunes.DisabledBackColor = System.Drawing.Color.White
        Me.txtMetrosZonasComunes.Location = New System.Drawing.Point(177, 191)
        Me.txtMetrosZonasComunes.Name = "txtMetrosZonasComunes"
        Me.txtMetrosZonasComunes.Size = New System.Drawing.Size(99, 21)
        Me.txtMetrosZonasComunes.TabIndex = 33
        Me.lblCuotaPartGaraje.Location = New System.Drawing.Point(7, 219)
        Me.lblCuotaPartGaraje.Name = "lblCuotaPartGaraje"
        Me.lblCuotaPartGaraje.Size = New System.Drawing.Size(115, 13)
        Me.lblCuotaPartGaraje.TabIndex = 192
        Me.lblCuotaPartGaraje.Text = "Cuota Part. Garaje"
        Me.TryDataBinding(Me.txtCuotaPartGaraje, New System.Windows.Forms.Binding("Value", Me, "CuotaPartGarage", True))
        Me.txtCuotaPartGaraje.DisabledBackColor = System.Drawing.Color.White
        Me.txtCuotaPartGaraje.Location = New System.Drawing.Point(177, 215)
        Me.txtCuotaPartGaraje.Name = "txtCuotaPartGaraje"
        Me.txtCuotaPartGaraje.Size = New System.Drawing.Size(99, 21)
        Me.txtCuotaPartGaraje.TabIndex = 34
        Me.lblCuotaPartTrasteroSotano.Location = New System.Drawing.Point(7, 243)
        Me.lblCuotaPartTrasteroSotano.Name = "lblCuotaPartTrasteroSotano"
        Me.lblCuotaPartTrasteroSotano.Size = New System.Drawing.Size(168, 13)
        Me.lblCuotaPartTrasteroSotano.TabIndex = 193
        Me.lblCuotaPartTrasteroSotano.Text = "Cuota Part. Trastero Sotano"
        Me.TryDataBinding(Me.txtCuotaPartTrasteroSotano, New System.Windows.Forms.Binding("Value", Me, "CuotaPartTrasteroSotano", True))
        Me.txtCuotaPartTrasteroSotano.DisabledBackColor = System.Drawing.Color.White
        Me.txtCuotaPartTrasteroSotano.Location = New System.Drawing.Point(177, 239)
        Me.txtCuotaPartTrasteroSotano.Name = "txtCuotaPartTrasteroSotano"
        Me.txtCuotaPartTrasteroSotano.Size = New System.Drawing.Size(99, 21)
        Me.txtCuotaPartTrasteroSotano.TabIndex = 35
        Me.lblCuotaHipotecaria.Location = New System.Drawing.Point(287, 195)
        Me.lblCuotaHipotecaria.Name = "lblCuotaHipotecaria"
        Me.lblCuotaHipotecaria.Size = New System.Drawing.Size(94, 13)
        Me.lblCuotaHipotecaria.TabIndex = 194
        Me.lblCuotaHipotecaria.Text = "Cuota Hipoteca"
        Me.TryDataBinding(Me.txtCuotaHipotecaria, New System.Windows.Forms.Binding("Value", Me, "CuotaHipotecaria", True))
        Me.txtCuotaHipotecaria.DisabledBackColor = System.Drawing.Color.White
        Me.txtCuotaHipotecaria.Location = New System.Drawing.Point(404, 191)
        Me.txtCuotaHipotecaria.Name = "txtCuotaHipotecaria"
        Me.txtCuotaHipotecaria.Size = New System.Drawing.Size(99, 21)
        Me.txtCuotaHipotecaria.TabIndex = 36
        Me.lblRespHipotecaria.Location = New System.Drawing.Point(287, 219)
        Me.lblRespHipotecaria.Name = "lblRespHipotecaria"
        Me.lblRespHipotecaria.Size = New System.Drawing.Size(107, 13)
        Me.lblRespHipotecaria.TabIndex = 195
        Me.lblRespHipotecaria.Text = "Resp. Hipotecaria"
        Me.TryDataBinding(Me.txtRespHipotecaria, New System.Windows.Forms.Binding("Value", Me, "RespHipotecaria", True))
        Me.txtRespHipotecaria.DisabledBackColor = System.Drawing.Color.White
        Me.txtRespHipotecaria.Location = New System.Drawing.Point(404, 215)
        Me.txtRespHipotecaria.Name = "txtRespHipotecaria"
        Me.txtRespHipotecaria.Size = New System.Drawing.Size(99, 21)
        Me.txtRespHipotecaria.TabIndex = 37
        Me.lblCuotaParticipacion.Location = New System.Drawing.Point(287, 243)
        Me.lblCuotaParticipacion.Name = "lblCuotaParticipacion"
        Me.lblCuotaParticipacion.Size = New System.Drawing.Size(117, 13)
        Me.lblCuotaParticipacion.TabIndex = 196
        Me.lblCuotaParticipacion.Text = "Cuota Participación"
        Me.TryDataBinding(Me.txtCuotaParticipacion, New System.Windows.Forms.Binding("Text", Me, "CuotaParticipacion", True))
        Me.txtCuotaParticipacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtCuotaParticipacion.Location = New System.Drawing.Point(404, 239)
        Me.txtCuotaParticipacion.Name = "txtCuotaParticipacion"
        Me.txtCuotaParticipacion.Size = New System.Drawing.Size(99, 21)
        Me.txtCuotaParticipacion.TabIndex = 38
        Me.lblLibro.Location = New System.Drawing.Point(513, 195)
        Me.lblLibro.Name = "lblLibro"
        Me.lblLibro.Size = New System.Drawing.Size(35, 13)
        Me.lblLibro.TabIndex = 197
        Me.lblLibro.Text = "Libro"
        Me.TryDataBinding(Me.txtLibro, New System.Windows.Forms.Binding("Text", Me, "Libro", True))
        Me.txtLibro.DisabledBackColor = System.Drawing.Color.White
        Me.txtLibro.Location = New System.Drawing.Point(583, 191)
        Me.txtLibro.Name = "txtLibro"
        Me.txtLibro.Size = New System.Drawing.Size(99, 21)
        Me.txtLibro.TabIndex = 39
        Me.lblFolio.Location = New System.Drawing.Point(513, 219)
        Me.lblFolio.Name = "lblFolio"
        Me.lblFolio.Size = New System.Drawing.Size(33, 13)
        Me.lblFolio.TabIndex = 198
        Me.lblFolio.Text = "Folio"
        Me.TryDataBinding(Me.txtFolio, New System.Windows.Forms.Binding("Text", Me, "Folio", True))
        Me.txtFolio.DisabledBackColor = System.Drawing.Color.White
        Me.txtFolio.Location = New System.Drawing.Point(583, 215)
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(99, 21)
        Me.txtFolio.TabIndex = 40
        Me.lblFinca.Location = New System.Drawing.Point(513, 243)
        Me.lblFinca.Name = "lblFinca"
        Me.lblFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblFinca.TabIndex = 199
        Me.lblFinca.Text = "Finca"
        Me.TryDataBinding(Me.txtFinca, New System.Windows.Forms.Binding("Text", Me, "Finca", True))
        Me.txtFinca.DisabledBackColor = System.Drawing.Color.White
        Me.txtFinca.Location = New System.Drawing.Point(583, 239)
        Me.txtFinca.Name = "txtFinca"
        Me.txtFinca.Size = New System.Drawing.Size(99, 21)
        Me.txtFinca.TabIndex = 41
        Me.lblInscripcion.Location = New System.Drawing.Point(513, 267)
        Me.lblInscripcion.Name = "lblInscripcion"
        Me.lblInscripcion.Size = New System.Drawing.Size(69, 13)
        Me.lblInscripcion.TabIndex = 200
        Me.lblInscripcion.Text = "Inscripción"
        Me.TryDataBinding(Me.txtInscripcion, New System.Windows.Forms.Binding("Text", Me, "Inscripcion", True))
        Me.txtInscripcion.DisabledBackColor = System.Drawing.Color.White
        Me.txtInscripcion.Location = New System.Drawing.Point(583, 263)
        Me.txtInscripcion.Name = "txtInscripcion"
        Me.txtInscripcion.Size = New System.Drawing.Size(99, 21)
        Me.txtInscripcion.TabIndex = 42
        Me.lblIDTipoIVA.Location = New System.Drawing.Point(378, 294)
        Me.lblIDTipoIVA.Name = "lblIDTipoIVA"
        Me.lblIDTipoIVA.Size = New System.Drawing.Size(68, 13)
        Me.lblIDTipoIVA.TabIndex = 201
        Me.lblIDTipoIVA.Text = "Tipo I.V.A."
        Me.TryDataBinding(Me.ulDescTipoIVA, New System.Windows.Forms.Binding("Text", Me.AdvIDTipoIVA, "DescTipoIva", True))
        Me.ulDescTipoIVA.Location = New System.Drawing.Point(517, 289)
        Me.ulDescTipoIVA.Name = "ulDescTipoIVA"
        Me.ulDescTipoIVA.Size = New System.Drawing.Size(164, 23)
        Me.ulDescTipoIVA.TabIndex = 202
        Me.TryDataBinding(Me.AdvIDTipoIVA, New System.Windows.Forms.Binding("Text", Me, "IDTipoIVA", True))
        Me.AdvIDTipoIVA.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoIVA.EntityName = "TipoIva"
        Me.AdvIDTipoIVA.Location = New System.Drawing.Point(446, 289)
        Me.AdvIDTipoIVA.Name = "AdvIDTipoIVA"
        Me.AdvIDTipoIVA.PrimaryDataFields = "IDTipoIVA"
        Me.AdvIDTipoIVA.SecondaryDataFields = "IDTipoIva"
        Me.AdvIDTipoIVA.Size = New System.Drawing.Size(67, 23)
        Me.AdvIDTipoIVA.TabIndex = 45
        Me.AdvIDTipoIVA.ViewName = "tbMaestroTipoIva"
        Me.lblImpVentaA.AutoSize = False
        Me.lblImpVentaA.Location = New System.Drawing.Point(296, 320)
        Me.lblImpVentaA.Name = "lblImpVentaA"
        Me.lblImpVentaA.Size = New System.Drawing.Size(93, 17)
        Me.lblImpVentaA.TabIndex = 203
        Me.lblImpVentaA.Text = "Importe Venta"
        Me.lblImpVentaA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.txtImpVentaA, New System.Windows.Forms.Binding("Value", Me, "ImpVentaA", True))
        Me.txtImpVentaA.DisabledBackColor = System.Drawing.Color.White
        Me.txtImpVentaA.Enabled = False
        Me.txtImpVentaA.Location = New System.Drawing.Point(296, 340)
        Me.txtImpVentaA.Name = "txtImpVentaA"
        Me.txtImpVentaA.Size = New System.Drawing.Size(93, 21)
        Me.txtImpVentaA.TabIndex = 49
        Me.txtImpVentaA.TabStop = False
        Me.lblImpIvaA.AutoSize = False
        Me.lblImpIvaA.Location = New System.Drawing.Point(393, 320)
        Me.lblImpIvaA.Name = "lblImpIvaA"
        Me.lblImpIvaA.Size = New System.Drawing.Size(93, 17)
        Me.lblImpIvaA.TabIndex = 204
        Me.lblImpIvaA.Text = "Importe Iva"
        Me.lblImpIvaA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.txtImpIvaA, New System.Windows.Forms.Binding("Value", Me, "ImpIvaA", True))
        Me.txtImpIvaA.DisabledBackColor = System.Drawing.Color.White
        Me.txtImpIvaA.Enabled = False
        Me.txtImpIvaA.Location = New System.Drawing.Point(393, 340)
        Me.txtImpIvaA.Name = "txtImpIvaA"
        Me.txtImpIvaA.Size = New System.Drawing.Size(93, 21)
        Me.txtImpIvaA.TabIndex = 50
        Me.txtImpIvaA.TabStop = False
        Me.lblImpTotalA.AutoSize = False
        Me.lblImpTotalA.Location = New System.Drawing.Point(490, 320)
        Me.lblImpTotalA.Name = "lblImpTotalA"
        Me.lblImpTotalA.Size = New System.Drawing.Size(93, 17)
        Me.lblImpTotalA.TabIndex = 205
        Me.lblImpTotalA.Text = "Importe Total"
        Me.lblImpTotalA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.txtImpTotalA, New System.Windows.Forms.Binding("Value", Me, "ImpTotalA", True))
        Me.txtImpTotalA.DisabledBackColor = System.Drawing.Color.White
        Me.txtImpTotalA.Enabled = False
        Me.txtImpTotalA.Location = New System.Drawing.Point(490, 340)
        Me.txtImpTotalA.Name = "txtImpTotalA"
        Me.txtImpTotalA.Size = New System.Drawing.Size(93, 21)
        Me.txtImpTotalA.TabIndex = 51
        Me.txtImpTotalA.TabStop = False
        Me.lblGaraje.Location = New System.Drawing.Point(215, 91)
        Me.lblGaraje.Name = "lblGaraje"
        Me.lblGaraje.Size = New System.Drawing.Size(46, 13)
        Me.lblGaraje.TabIndex = 206
        Me.lblGaraje.Text = "Garaje"
        Me.TryDataBinding(Me.txtNumeroGaraje, New System.Windows.Forms.Binding("Text", Me, "NumeroGarage", True))
        Me.txtNumeroGaraje.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroGaraje.Location = New System.Drawing.Point(262, 87)
        Me.txtNumeroGaraje.Name = "txtNumeroGaraje"
        Me.txtNumeroGaraje.Size = New System.Drawing.Size(47, 21)
        Me.txtNumeroGaraje.TabIndex = 16
        Me.lblTrastero.Location = New System.Drawing.Point(7, 91)
        Me.lblTrastero.Name = "lblTrastero"
        Me.lblTrastero.Size = New System.Drawing.Size(55, 13)
        Me.lblTrastero.TabIndex = 207
        Me.lblTrastero.Text = "Trastero"
        Me.TryDataBinding(Me.txtNumeroTrastero, New System.Windows.Forms.Binding("Text", Me, "NumeroTrastero", True))
        Me.txtNumeroTrastero.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroTrastero.Location = New System.Drawing.Point(59, 87)
        Me.txtNumeroTrastero.Name = "txtNumeroTrastero"
        Me.txtNumeroTrastero.Size = New System.Drawing.Size(47, 21)
        Me.txtNumeroTrastero.TabIndex = 14
        Me.lblTrasteroCubierta.AutoSize = False
        Me.lblTrasteroCubierta.Location = New System.Drawing.Point(111, 87)
        Me.lblTrasteroCubierta.Name = "lblTrasteroCubierta"
        Me.lblTrasteroCubierta.Size = New System.Drawing.Size(53, 25)
        Me.lblTrasteroCubierta.TabIndex = 208
        Me.lblTrasteroCubierta.Text = "Trastero Cubierta"
        Me.TryDataBinding(Me.txtNumeroTrasteroCubierta, New System.Windows.Forms.Binding("Text", Me, "NumeroTrasteroCubierta", True))
        Me.txtNumeroTrasteroCubierta.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroTrasteroCubierta.Location = New System.Drawing.Point(165, 87)
        Me.txtNumeroTrasteroCubierta.Name = "txtNumeroTrasteroCubierta"
        Me.txtNumeroTrasteroCubierta.Size = New System.Drawing.Size(47, 21)
        Me.txtNumeroTrasteroCubierta.TabIndex = 15
        Me.lblEdificio.Location = New System.Drawing.Point(7, 67)
        Me.lblEdificio.Name = "lblEdificio"
        Me.lblEdificio.Size = New System.Drawing.Size(47, 13)
        Me.lblEdificio.TabIndex = 209
        Me.lblEdificio.Text = "Edificio"
        Me.TryDataBinding(Me.txtEdificio, New System.Windows.Forms.Binding("Text", Me, "Edificio", True))
        Me.txtEdificio.DisabledBackColor = System.Drawing.Color.White
        Me.txtEdificio.Location = New System.Drawing.Point(59, 63)
        Me.txtEdificio.Name = "txtEdificio"
        Me.txtEdificio.Size = New System.Drawing.Size(47, 21)
        Me.txtEdificio.TabIndex = 11
        Me.lblPiso.Location = New System.Drawing.Point(111, 67)
        Me.lblPiso.Name = "lblPiso"
        Me.lblPiso.Size = New System.Drawing.Size(30, 13)
        Me.lblPiso.TabIndex = 210
        Me.lblPiso.Text = "Piso"
        Me.TryDataBinding(Me.txtPiso, New System.Windows.Forms.Binding("Text", Me, "Piso", True))
        Me.txtPiso.DisabledBackColor = System.Drawing.Color.White
        Me.txtPiso.Location = New System.Drawing.Point(165, 63)
        Me.txtPiso.Name = "txtPiso"
        Me.txtPiso.Size = New System.Drawing.Size(47, 21)
        Me.txtPiso.TabIndex = 12
        Me.lblLetra.Location = New System.Drawing.Point(215, 67)
        Me.lblLetra.Name = "lblLetra"
        Me.lblLetra.Size = New System.Drawing.Size(36, 13)
        Me.lblLetra.TabIndex = 211
        Me.lblLetra.Text = "Letra"
        Me.TryDataBinding(Me.txtLetra, New System.Windows.Forms.Binding("Text", Me, "Letra", True))
        Me.txtLetra.DisabledBackColor = System.Drawing.Color.White
        Me.txtLetra.Location = New System.Drawing.Point(262, 63)
        Me.txtLetra.Name = "txtLetra"
        Me.txtLetra.Size = New System.Drawing.Size(47, 21)
        Me.txtLetra.TabIndex = 13
        Me.lblIdFormaPago.Location = New System.Drawing.Point(7, 268)
        Me.lblIdFormaPago.Name = "lblIdFormaPago"
        Me.lblIdFormaPago.Size = New System.Drawing.Size(75, 13)
        Me.lblIdFormaPago.TabIndex = 215
        Me.lblIdFormaPago.Text = "Forma Pago"
        Me.TryDataBinding(Me.ulDescFormaPago, New System.Windows.Forms.Binding("Text", Me.AdvIDFormaPago, "DescFormaPago", True))
        Me.ulDescFormaPago.Location = New System.Drawing.Point(148, 263)
        Me.ulDescFormaPago.Name = "ulDescFormaPago"
        Me.ulDescFormaPago.Size = New System.Drawing.Size(225, 23)
        Me.ulDescFormaPago.TabIndex = 216
        Me.TryDataBinding(Me.AdvIDFormaPago, New System.Windows.Forms.Binding("Text", Me, "IDFormaPago", True))
        Me.AdvIDFormaPago.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDFormaPago.EntityName = "FormaPago"
        Me.AdvIDFormaPago.Location = New System.Drawing.Point(81, 263)
        Me.AdvIDFormaPago.Name = "AdvIDFormaPago"
        Me.AdvIDFormaPago.PrimaryDataFields = "IDFormaPago"
        Me.AdvIDFormaPago.SecondaryDataFields = "IDFormaPago"
        Me.AdvIDFormaPago.Size = New System.Drawing.Size(63, 23)
        Me.AdvIDFormaPago.TabIndex = 43
        Me.AdvIDFormaPago.ViewName = "tbMaestroFormaPago"
        Me.lblIdClienteBanco.Location = New System.Drawing.Point(7, 294)
        Me.lblIdClienteBanco.Name = "lblIdClienteBanco"
        Me.lblIdClienteBanco.Size = New System.Drawing.Size(42, 13)
        Me.lblIdClienteBanco.TabIndex = 217
        Me.lblIdClienteBanco.Text = "Banco"
        Me.TryDataBinding(Me.AdvIDClienteBanco, New System.Windows.Forms.Binding("Text", Me, "IDClienteBanco", True))
        Me.AdvIDClienteBanco.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDClienteBanco.EntityName = "ClienteBanco"
        Me.AdvIDClienteBanco.Location = New System.Drawing.Point(81, 289)
        Me.AdvIDClienteBanco.Name = "AdvIDClienteBanco"
        Me.AdvIDClienteBanco.PrimaryDataFields = "IDClienteBanco"
        Me.AdvIDClienteBanco.SecondaryDataFields = "IDClienteBanco"
        Me.AdvIDClienteBanco.Size = New System.Drawing.Size(63, 23)
        Me.AdvIDClienteBanco.TabIndex = 44
        Me.AdvIDClienteBanco.ViewName = "tbClienteBanco"
        Me.TabPageVencimientos.Controls.Add(Me.Splitter1)
        Me.TabPageVencimientos.Controls.Add(Me.PnlCadenci)
        Me.TabPageVencimientos.Controls.Add(Me.GridCadencia)
        Me.TabPageVencimientos.Key = "Vencimientos"
        Me.TabPageVencimientos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageVencimientos.Name = "TabPageVencimientos"
        Me.TabPageVencimientos.Size = New System.Drawing.Size(686, 369)
        Me.TabPageVencimientos.TabStop = True
        Me.TabPageVencimientos.Text = "Vencimientos"
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 158)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(686, 4)
        Me.Splitter1.TabIndex = 54
        Me.Splitter1.TabStop = False
        Me.PnlCadenci.Controls.Add(Me.GridVtos)
        Me.PnlCadenci.Controls.Add(Me.pnlVencimientos)
        Me.PnlCadenci.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlCadenci.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PnlCadenci.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.PnlCadenci.Location = New System.Drawing.Point(0, 158)
        Me.PnlCadenci.Name = "PnlCadenci"
        Me.PnlCadenci.Size = New System.Drawing.Size(686, 211)
        Me.PnlCadenci.TabIndex = 61
        Me.GridVtos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFormaPago", "FormaPago", "IDFormaPago", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFormaPago", "IDFormaPago")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDArticulo", "IDArticulo")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoIva", "TipoIva", "IDTipoIva", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDTipoIva", "IDTipoIva")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDClienteBanco", "ClienteBanco", "IDClienteBanco", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDClienteBanco", "IDClienteBanco")}), "vObraPromoMntoFichaVentaGetDatosCliente"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCliente", "Cliente", "IDCliente"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NFactura", "FacturaVentaCabecera", "NFactura", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFactura", "IDFactura"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("NFactura", "NFactura")}))})
        Me.GridVtos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridVtos_DesignTimeLayout.LayoutString = resources.GetString("GridVtos_DesignTimeLayout.LayoutString")
        Me.GridVtos.DesignTimeLayout = GridVtos_DesignTimeLayout
        Me.GridVtos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVtos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridVtos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridVtos.EntityName = "ObraPromoLocalVencimiento"
        Me.GridVtos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridVtos.FrozenColumns = 5
        Me.GridVtos.Location = New System.Drawing.Point(0, 24)
        Me.GridVtos.Name = "GridVtos"
        Me.GridVtos.PrimaryDataFields = "IDLocal"
        Me.GridVtos.SecondaryDataFields = "IDLocal"
        Me.GridVtos.Size = New System.Drawing.Size(686, 187)
        Me.GridVtos.TabIndex = 62
        Me.GridVtos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridVtos.ViewName = "vObraPromoMntoFichaVentaVtos"
        Me.pnlVencimientos.Controls.Add(Me.lblVencimientos)
        Me.pnlVencimientos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVencimientos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlVencimientos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlVencimientos.Location = New System.Drawing.Point(0, 0)
        Me.pnlVencimientos.Name = "pnlVencimientos"
        Me.pnlVencimientos.Size = New System.Drawing.Size(686, 24)
        Me.pnlVencimientos.TabIndex = 54
        Me.lblVencimientos.Location = New System.Drawing.Point(3, 5)
        Me.lblVencimientos.Name = "lblVencimientos"
        Me.lblVencimientos.Size = New System.Drawing.Size(83, 13)
        Me.lblVencimientos.TabIndex = 0
        Me.lblVencimientos.Text = "Vencimientos"
        Me.GridCadencia.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFormaPago", "FormaPago", "IDFormaPago"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPromoClaseVencimiento", "ObraPromoClaseVencimiento", "IDPromoClaseVencimiento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescClaseVencimiento", "DescClaseVencimiento"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("TipoVencimiento", "TipoVencimiento")}))})
        GridCadencia_DesignTimeLayout.LayoutString = resources.GetString("GridCadencia_DesignTimeLayout.LayoutString")
        Me.GridCadencia.DesignTimeLayout = GridCadencia_DesignTimeLayout
        Me.GridCadencia.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridCadencia.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCadencia.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCadencia.EntityName = "ObraPromoVencimiento"
        Me.GridCadencia.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridCadencia.Location = New System.Drawing.Point(0, 0)
        Me.GridCadencia.Name = "GridCadencia"
        Me.GridCadencia.PrimaryDataFields = "IDLocal"
        Me.GridCadencia.SecondaryDataFields = "IDLocal"
        Me.GridCadencia.Size = New System.Drawing.Size(686, 158)
        Me.GridCadencia.TabIndex = 60
        Me.GridCadencia.ViewName = "vObraPromoFrmGenerarVtos"
        Me.TabPageContratos.Controls.Add(Me.FraDescripciones)
        Me.TabPageContratos.Controls.Add(Me.pnlObservaciones)
        Me.TabPageContratos.Controls.Add(Me.pnlUrl)
        Me.TabPageContratos.Key = "Contratos"
        Me.TabPageContratos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageContratos.Name = "TabPageContratos"
        Me.TabPageContratos.Size = New System.Drawing.Size(686, 369)
        Me.TabPageContratos.TabStop = True
        Me.TabPageContratos.Text = "Contratos y descripciones"
        Me.FraDescripciones.Controls.Add(Me.pnlDescContrato)
        Me.FraDescripciones.Controls.Add(Me.pnlDescTop)
        Me.FraDescripciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraDescripciones.Location = New System.Drawing.Point(0, 56)
        Me.FraDescripciones.Name = "FraDescripciones"
        Me.FraDescripciones.Size = New System.Drawing.Size(686, 208)
        Me.FraDescripciones.TabIndex = 77
        Me.FraDescripciones.TabStop = False
        Me.FraDescripciones.Text = "Descripciones"
        Me.pnlDescContrato.Controls.Add(Me.txtDescContrato)
        Me.pnlDescContrato.Controls.Add(Me.pnlLblDescContrato)
        Me.pnlDescContrato.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDescContrato.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDescContrato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.pnlDescContrato.Location = New System.Drawing.Point(3, 119)
        Me.pnlDescContrato.Name = "pnlDescContrato"
        Me.pnlDescContrato.Size = New System.Drawing.Size(680, 86)
        Me.pnlDescContrato.TabIndex = 84
        Me.TryDataBinding(Me.txtDescContrato, New System.Windows.Forms.Binding("Text", Me, "DescripcionContrato", True))
        Me.txtDescContrato.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescContrato.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescContrato.Location = New System.Drawing.Point(130, 0)
        Me.txtDescContrato.Multiline = True
        Me.txtDescContrato.Name = "txtDescContrato"
        Me.txtDescContrato.Size = New System.Drawing.Size(550, 86)
        Me.txtDescContrato.TabIndex = 85
        Me.pnlLblDescContrato.Controls.Add(Me.lblDescContrato)
        Me.pnlLblDescContrato.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLblDescContrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLblDescContrato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlLblDescContrato.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblDescContrato.Name = "pnlLblDescContrato"
        Me.pnlLblDescContrato.Size = New System.Drawing.Size(130, 86)
        Me.pnlLblDescContrato.TabIndex = 83
        Me.lblDescContrato.Location = New System.Drawing.Point(4, 2)
        Me.lblDescContrato.Name = "lblDescContrato"
        Me.lblDescContrato.Size = New System.Drawing.Size(93, 13)
        Me.lblDescContrato.TabIndex = 74
        Me.lblDescContrato.Text = "Desc. Contrato"
        Me.pnlDescTop.Controls.Add(Me.lblDescripcion1)
        Me.pnlDescTop.Controls.Add(Me.txtDescripcion1)
        Me.pnlDescTop.Controls.Add(Me.lblDescripcion2)
        Me.pnlDescTop.Controls.Add(Me.txtDescripcion2)
        Me.pnlDescTop.Controls.Add(Me.lblDescripcion3)
        Me.pnlDescTop.Controls.Add(Me.txtDescripcion3)
        Me.pnlDescTop.Controls.Add(Me.lblDescripcion4)
        Me.pnlDescTop.Controls.Add(Me.txtDescripcion4)
        Me.pnlDescTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDescTop.Location = New System.Drawing.Point(3, 17)
        Me.pnlDescTop.Name = "pnlDescTop"
        Me.pnlDescTop.Size = New System.Drawing.Size(680, 102)
        Me.pnlDescTop.TabIndex = 78
        Me.lblDescripcion1.Location = New System.Drawing.Point(4, 9)
        Me.lblDescripcion1.Name = "lblDescripcion1"
        Me.lblDescripcion1.Size = New System.Drawing.Size(110, 13)
        Me.lblDescripcion1.TabIndex = 66
        Me.lblDescripcion1.Text = "Descripción Venta"
    End Sub

#End Region

End Class
