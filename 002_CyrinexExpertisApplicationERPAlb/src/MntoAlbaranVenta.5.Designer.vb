Partial Public Class MntoAlbaranVenta
    Inherits Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.TryDataBinding(Me.ULblMoneda, New System.Windows.Forms.Binding("Text", Me.AdvMoneda, "DescMoneda", True))
        Me.ULblMoneda.Location = New System.Drawing.Point(150, 61)
        Me.ULblMoneda.Name = "ULblMoneda"
        Me.ULblMoneda.Size = New System.Drawing.Size(236, 21)
        Me.ULblMoneda.TabIndex = 19
        Me.LblMoneda.Location = New System.Drawing.Point(9, 63)
        Me.LblMoneda.Name = "LblMoneda"
        Me.LblMoneda.Size = New System.Drawing.Size(51, 13)
        Me.LblMoneda.TabIndex = 18
        Me.LblMoneda.Tag = ""
        Me.LblMoneda.Text = "Moneda"
        Me.LblMoneda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AdvFormaPago.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFormaPago", Me.ULblFormaPago)})
        Me.TryDataBinding(Me.AdvFormaPago, New System.Windows.Forms.Binding("Text", Me, "IDFormaPago", True))
        Me.AdvFormaPago.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFormaPago.EntityName = "FormaPago"
        Me.AdvFormaPago.Location = New System.Drawing.Point(76, 87)
        Me.AdvFormaPago.Name = "AdvFormaPago"
        Me.AdvFormaPago.PrimaryDataFields = "IDFormaPago"
        Me.AdvFormaPago.SecondaryDataFields = "IDFormaPago"
        Me.AdvFormaPago.Size = New System.Drawing.Size(66, 23)
        Me.AdvFormaPago.TabIndex = 14
        Me.AdvFormaPago.ViewName = "tbMaestroFormaPago"
        Me.TryDataBinding(Me.ULblFormaPago, New System.Windows.Forms.Binding("Text", Me.AdvFormaPago, "DescFormaPago", True))
        Me.ULblFormaPago.Location = New System.Drawing.Point(150, 89)
        Me.ULblFormaPago.Name = "ULblFormaPago"
        Me.ULblFormaPago.Size = New System.Drawing.Size(236, 21)
        Me.ULblFormaPago.TabIndex = 17
        Me.LblCondicionPago.Location = New System.Drawing.Point(9, 119)
        Me.LblCondicionPago.Name = "LblCondicionPago"
        Me.LblCondicionPago.Size = New System.Drawing.Size(52, 13)
        Me.LblCondicionPago.TabIndex = 0
        Me.LblCondicionPago.Tag = ""
        Me.LblCondicionPago.Text = "C. Pago"
        Me.LblCondicionPago.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblFormaPago.Location = New System.Drawing.Point(9, 91)
        Me.LblFormaPago.Name = "LblFormaPago"
        Me.LblFormaPago.Size = New System.Drawing.Size(47, 13)
        Me.LblFormaPago.TabIndex = 16
        Me.LblFormaPago.Tag = ""
        Me.LblFormaPago.Text = "F. Pago"
        Me.LblFormaPago.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TryDataBinding(Me.ULblCondicionPago, New System.Windows.Forms.Binding("Text", Me.AdvCondicionPago, "DescCondicionPago", True))
        Me.ULblCondicionPago.Location = New System.Drawing.Point(150, 117)
        Me.ULblCondicionPago.Name = "ULblCondicionPago"
        Me.ULblCondicionPago.Size = New System.Drawing.Size(236, 21)
        Me.ULblCondicionPago.TabIndex = 1
        Me.AdvCondicionPago.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCondicionPago", Me.ULblCondicionPago), New Cyrinex.Expertis.Engine.UI.ASSelectedField("DtoProntoPago", Me.NtbDtoProntoPago), New Cyrinex.Expertis.Engine.UI.ASSelectedField("RecFinan", Me.NtbRecFinan)})
        Me.TryDataBinding(Me.AdvCondicionPago, New System.Windows.Forms.Binding("Text", Me, "IDCondicionPago", True))
        Me.AdvCondicionPago.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCondicionPago.EntityName = "CondicionPago"
        Me.AdvCondicionPago.Location = New System.Drawing.Point(76, 115)
        Me.AdvCondicionPago.Name = "AdvCondicionPago"
        Me.AdvCondicionPago.PrimaryDataFields = "IDCondicionPago"
        Me.AdvCondicionPago.SecondaryDataFields = "IDCondicionPago"
        Me.AdvCondicionPago.Size = New System.Drawing.Size(66, 23)
        Me.AdvCondicionPago.TabIndex = 15
        Me.AdvCondicionPago.ViewName = "tbMaestroCondicionPago"
        Me.NtbDtoProntoPago.BorderStyle = Janus.Windows.GridEX.BorderStyle.Default
        Me.TryDataBinding(Me.NtbDtoProntoPago, New System.Windows.Forms.Binding("Value", Me, "DtoProntoPago", True))
        Me.NtbDtoProntoPago.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDtoProntoPago.Enabled = False
        Me.NtbDtoProntoPago.Location = New System.Drawing.Point(103, 89)
        Me.NtbDtoProntoPago.Name = "NtbDtoProntoPago"
        Me.NtbDtoProntoPago.Size = New System.Drawing.Size(64, 19)
        Me.NtbDtoProntoPago.TabIndex = 47
        Me.NtbRecFinan.BorderStyle = Janus.Windows.GridEX.BorderStyle.Default
        Me.TryDataBinding(Me.NtbRecFinan, New System.Windows.Forms.Binding("Value", Me, "RecFinan", True))
        Me.NtbRecFinan.DisabledBackColor = System.Drawing.Color.White
        Me.NtbRecFinan.Enabled = False
        Me.NtbRecFinan.Location = New System.Drawing.Point(103, 144)
        Me.NtbRecFinan.Name = "NtbRecFinan"
        Me.NtbRecFinan.Size = New System.Drawing.Size(64, 19)
        Me.NtbRecFinan.TabIndex = 48
        Me.FrmResEcon.Controls.Add(Me.UiGroupBox1)
        Me.FrmResEcon.Controls.Add(Me.LineDescuentos)
        Me.FrmResEcon.Controls.Add(Me.LblImpTotal)
        Me.FrmResEcon.Controls.Add(Me.LblPorcenRecFinan)
        Me.FrmResEcon.Controls.Add(Me.LblPorcenDtoAlb)
        Me.FrmResEcon.Controls.Add(Me.LblPorcenProntoPago)
        Me.FrmResEcon.Controls.Add(Me.LblDtoAlb)
        Me.FrmResEcon.Controls.Add(Me.NtbDtoAlbaran)
        Me.FrmResEcon.Controls.Add(Me.LblImpRecFinan)
        Me.FrmResEcon.Controls.Add(Me.NtbImpRecFinan)
        Me.FrmResEcon.Controls.Add(Me.LblRecFinan)
        Me.FrmResEcon.Controls.Add(Me.NtbRecFinan)
        Me.FrmResEcon.Controls.Add(Me.LblIVA)
        Me.FrmResEcon.Controls.Add(Me.NtbIVA)
        Me.FrmResEcon.Controls.Add(Me.LblRE)
        Me.FrmResEcon.Controls.Add(Me.NtbRE)
        Me.FrmResEcon.Controls.Add(Me.NtbImporteAlbaran)
        Me.FrmResEcon.Controls.Add(Me.LblImpLineasSeg)
        Me.FrmResEcon.Controls.Add(Me.NtbImpTotalLineasRes)
        Me.FrmResEcon.Controls.Add(Me.LblBaseImponible)
        Me.FrmResEcon.Controls.Add(Me.NtbBaseImponible)
        Me.FrmResEcon.Controls.Add(Me.LblProntoPago)
        Me.FrmResEcon.Controls.Add(Me.NtbDtoProntoPago)
        Me.FrmResEcon.Dock = System.Windows.Forms.DockStyle.Right
        Me.FrmResEcon.Location = New System.Drawing.Point(394, 0)
        Me.FrmResEcon.Name = "FrmResEcon"
        Me.FrmResEcon.Size = New System.Drawing.Size(484, 488)
        Me.FrmResEcon.TabIndex = 97
        Me.FrmResEcon.TabStop = False
        Me.FrmResEcon.Text = "Resumen económico"
        Me.UiGroupBox1.Location = New System.Drawing.Point(231, 168)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(240, 3)
        Me.UiGroupBox1.TabIndex = 136
        Me.LineDescuentos.Location = New System.Drawing.Point(231, 64)
        Me.LineDescuentos.Name = "LineDescuentos"
        Me.LineDescuentos.Size = New System.Drawing.Size(240, 3)
        Me.LineDescuentos.TabIndex = 135
        Me.LblImpTotal.Location = New System.Drawing.Point(231, 176)
        Me.LblImpTotal.Name = "LblImpTotal"
        Me.LblImpTotal.Size = New System.Drawing.Size(84, 13)
        Me.LblImpTotal.TabIndex = 133
        Me.LblImpTotal.Tag = ""
        Me.LblImpTotal.Text = "Importe Total"
        Me.LblImpTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblPorcenRecFinan.Location = New System.Drawing.Point(175, 144)
        Me.LblPorcenRecFinan.Name = "LblPorcenRecFinan"
        Me.LblPorcenRecFinan.Size = New System.Drawing.Size(19, 13)
        Me.LblPorcenRecFinan.TabIndex = 130
        Me.LblPorcenRecFinan.Text = "%"
        Me.LblPorcenRecFinan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblPorcenDtoAlb.Location = New System.Drawing.Point(175, 65)
        Me.LblPorcenDtoAlb.Name = "LblPorcenDtoAlb"
        Me.LblPorcenDtoAlb.Size = New System.Drawing.Size(19, 13)
        Me.LblPorcenDtoAlb.TabIndex = 131
        Me.LblPorcenDtoAlb.Text = "%"
        Me.LblPorcenDtoAlb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblPorcenProntoPago.Location = New System.Drawing.Point(175, 89)
        Me.LblPorcenProntoPago.Name = "LblPorcenProntoPago"
        Me.LblPorcenProntoPago.Size = New System.Drawing.Size(19, 13)
        Me.LblPorcenProntoPago.TabIndex = 132
        Me.LblPorcenProntoPago.Text = "%"
        Me.LblPorcenProntoPago.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblDtoAlb.Location = New System.Drawing.Point(15, 65)
        Me.LblDtoAlb.Name = "LblDtoAlb"
        Me.LblDtoAlb.Size = New System.Drawing.Size(79, 13)
        Me.LblDtoAlb.TabIndex = 119
        Me.LblDtoAlb.Tag = ""
        Me.LblDtoAlb.Text = "Dto. Albarán"
        Me.LblDtoAlb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NtbDtoAlbaran.BorderStyle = Janus.Windows.GridEX.BorderStyle.Default
        Me.TryDataBinding(Me.NtbDtoAlbaran, New System.Windows.Forms.Binding("Value", Me, "DtoAlbaran", True))
        Me.NtbDtoAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDtoAlbaran.Location = New System.Drawing.Point(103, 65)
        Me.NtbDtoAlbaran.Name = "NtbDtoAlbaran"
        Me.NtbDtoAlbaran.Size = New System.Drawing.Size(64, 19)
        Me.NtbDtoAlbaran.TabIndex = 46
        Me.LblImpRecFinan.Location = New System.Drawing.Point(231, 144)
        Me.LblImpRecFinan.Name = "LblImpRecFinan"
        Me.LblImpRecFinan.Size = New System.Drawing.Size(101, 13)
        Me.LblImpRecFinan.TabIndex = 122
        Me.LblImpRecFinan.Tag = ""
        Me.LblImpRecFinan.Text = "Imp. Rec. Finan."
        Me.LblImpRecFinan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NtbImpRecFinan.BorderStyle = Janus.Windows.GridEX.BorderStyle.Default
        Me.TryDataBinding(Me.NtbImpRecFinan, New System.Windows.Forms.Binding("Value", Me, "ImpRecFinan", True))
        Me.NtbImpRecFinan.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImpRecFinan.Enabled = False
        Me.NtbImpRecFinan.Location = New System.Drawing.Point(351, 144)
        Me.NtbImpRecFinan.Name = "NtbImpRecFinan"
        Me.NtbImpRecFinan.Size = New System.Drawing.Size(100, 19)
        Me.NtbImpRecFinan.TabIndex = 66
        Me.LblRecFinan.Location = New System.Drawing.Point(15, 144)
        Me.LblRecFinan.Name = "LblRecFinan"
        Me.LblRecFinan.Size = New System.Drawing.Size(70, 13)
        Me.LblRecFinan.TabIndex = 123
        Me.LblRecFinan.Tag = ""
        Me.LblRecFinan.Text = "Rec. Finan."
        Me.LblRecFinan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblIVA.Location = New System.Drawing.Point(231, 96)
        Me.LblIVA.Name = "LblIVA"
        Me.LblIVA.Size = New System.Drawing.Size(38, 13)
        Me.LblIVA.TabIndex = 124
        Me.LblIVA.Tag = ""
        Me.LblIVA.Text = "I.V.A."
        Me.LblIVA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NtbIVA.BorderStyle = Janus.Windows.GridEX.BorderStyle.Default
        Me.TryDataBinding(Me.NtbIVA, New System.Windows.Forms.Binding("Value", Me, "ImpIva", True))
        Me.NtbIVA.DisabledBackColor = System.Drawing.Color.White
        Me.NtbIVA.Enabled = False
        Me.NtbIVA.Location = New System.Drawing.Point(351, 96)
        Me.NtbIVA.Name = "NtbIVA"
        Me.NtbIVA.Size = New System.Drawing.Size(100, 19)
        Me.NtbIVA.TabIndex = 85
        Me.LblRE.Location = New System.Drawing.Point(231, 120)
        Me.LblRE.Name = "LblRE"
        Me.LblRE.Size = New System.Drawing.Size(30, 13)
        Me.LblRE.TabIndex = 125
        Me.LblRE.Tag = ""
        Me.LblRE.Text = "R.E."
        Me.LblRE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NtbRE.BorderStyle = Janus.Windows.GridEX.BorderStyle.Default
        Me.TryDataBinding(Me.NtbRE, New System.Windows.Forms.Binding("Value", Me, "ImpRE", True))
        Me.NtbRE.DisabledBackColor = System.Drawing.Color.White
        Me.NtbRE.Enabled = False
        Me.NtbRE.Location = New System.Drawing.Point(351, 120)
        Me.NtbRE.Name = "NtbRE"
        Me.NtbRE.Size = New System.Drawing.Size(100, 19)
        Me.NtbRE.TabIndex = 86
        Me.NtbImporteAlbaran.BorderStyle = Janus.Windows.GridEX.BorderStyle.Default
        Me.TryDataBinding(Me.NtbImporteAlbaran, New System.Windows.Forms.Binding("Value", Me, "ImpTotal", True))
        Me.NtbImporteAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImporteAlbaran.Enabled = False
        Me.NtbImporteAlbaran.Location = New System.Drawing.Point(351, 176)
        Me.NtbImporteAlbaran.Name = "NtbImporteAlbaran"
        Me.NtbImporteAlbaran.Size = New System.Drawing.Size(116, 19)
        Me.NtbImporteAlbaran.TabIndex = 87
        Me.LblImpLineasSeg.Location = New System.Drawing.Point(231, 41)
        Me.LblImpLineasSeg.Name = "LblImpLineasSeg"
        Me.LblImpLineasSeg.Size = New System.Drawing.Size(93, 13)
        Me.LblImpLineasSeg.TabIndex = 127
        Me.LblImpLineasSeg.Tag = ""
        Me.LblImpLineasSeg.Text = "Importe Líneas"
        Me.LblImpLineasSeg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NtbImpTotalLineasRes.BorderStyle = Janus.Windows.GridEX.BorderStyle.Default
        Me.TryDataBinding(Me.NtbImpTotalLineasRes, New System.Windows.Forms.Binding("Value", Me, "ImpAlbaran", True))
        Me.NtbImpTotalLineasRes.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImpTotalLineasRes.Enabled = False
        Me.NtbImpTotalLineasRes.Location = New System.Drawing.Point(351, 41)
        Me.NtbImpTotalLineasRes.Name = "NtbImpTotalLineasRes"
        Me.NtbImpTotalLineasRes.Size = New System.Drawing.Size(116, 19)
        Me.NtbImpTotalLineasRes.TabIndex = 88
        Me.LblBaseImponible.Location = New System.Drawing.Point(231, 72)
        Me.LblBaseImponible.Name = "LblBaseImponible"
        Me.LblBaseImponible.Size = New System.Drawing.Size(96, 13)
        Me.LblBaseImponible.TabIndex = 128
        Me.LblBaseImponible.Tag = ""
        Me.LblBaseImponible.Text = "Base Imponible"
        Me.LblBaseImponible.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NtbBaseImponible.BorderStyle = Janus.Windows.GridEX.BorderStyle.Default
        Me.TryDataBinding(Me.NtbBaseImponible, New System.Windows.Forms.Binding("Value", Me, "BaseImponible", True))
        Me.NtbBaseImponible.DisabledBackColor = System.Drawing.Color.White
        Me.NtbBaseImponible.Enabled = False
        Me.NtbBaseImponible.Location = New System.Drawing.Point(351, 72)
        Me.NtbBaseImponible.Name = "NtbBaseImponible"
        Me.NtbBaseImponible.Size = New System.Drawing.Size(116, 19)
        Me.NtbBaseImponible.TabIndex = 89
        Me.LblProntoPago.Location = New System.Drawing.Point(15, 89)
        Me.LblProntoPago.Name = "LblProntoPago"
        Me.LblProntoPago.Size = New System.Drawing.Size(76, 13)
        Me.LblProntoPago.TabIndex = 129
        Me.LblProntoPago.Tag = ""
        Me.LblProntoPago.Text = "Pronto Pago"
        Me.LblProntoPago.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TabPageEnvios.Controls.Add(Me.Frame1)
        Me.TabPageEnvios.Controls.Add(Me.FraDirCliente)
        Me.TabPageEnvios.Controls.Add(Me.pnlEnviosTop)
        Me.TabPageEnvios.Key = "Envios"
        Me.TabPageEnvios.Location = New System.Drawing.Point(1, 21)
        Me.TabPageEnvios.Name = "TabPageEnvios"
        Me.TabPageEnvios.Size = New System.Drawing.Size(878, 488)
        Me.TabPageEnvios.TabStop = True
        Me.TabPageEnvios.Text = "Envíos"
        Me.Frame1.Controls.Add(Me.ulDirClienteFra)
        Me.Frame1.Controls.Add(Me.ulFaxEnvioFra)
        Me.Frame1.Controls.Add(Me.ulTelefonoEnvioFra)
        Me.Frame1.Controls.Add(Me.ulProvinciaFra)
        Me.Frame1.Controls.Add(Me.ulPoblacionFra)
        Me.Frame1.Controls.Add(Me.ulCPClienteFra)
        Me.Frame1.Controls.Add(Me.ulRazonSocialClienteFra)
        Me.Frame1.Controls.Add(Me.ulCIFClienteFra)
        Me.Frame1.Controls.Add(Me.AdvDirecFra)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame1.Location = New System.Drawing.Point(0, 385)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(878, 96)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Dirección de envío de la Factura"
        Me.TryDataBinding(Me.ulDirClienteFra, New System.Windows.Forms.Binding("Text", Me.AdvDirecFra, "Direccion", True))
        Me.ulDirClienteFra.Location = New System.Drawing.Point(8, 42)
        Me.ulDirClienteFra.Name = "ulDirClienteFra"
        Me.ulDirClienteFra.Size = New System.Drawing.Size(726, 21)
        Me.ulDirClienteFra.TabIndex = 63
        Me.TryDataBinding(Me.ulFaxEnvioFra, New System.Windows.Forms.Binding("Text", Me.AdvDirecFra, "Fax", True))
        Me.ulFaxEnvioFra.Location = New System.Drawing.Point(740, 68)
        Me.ulFaxEnvioFra.Name = "ulFaxEnvioFra"
        Me.ulFaxEnvioFra.Size = New System.Drawing.Size(127, 21)
        Me.ulFaxEnvioFra.TabIndex = 68
        Me.TryDataBinding(Me.ulTelefonoEnvioFra, New System.Windows.Forms.Binding("Text", Me.AdvDirecFra, "Telefono", True))
        Me.ulTelefonoEnvioFra.Location = New System.Drawing.Point(740, 42)
        Me.ulTelefonoEnvioFra.Name = "ulTelefonoEnvioFra"
        Me.ulTelefonoEnvioFra.Size = New System.Drawing.Size(126, 21)
        Me.ulTelefonoEnvioFra.TabIndex = 67
        Me.TryDataBinding(Me.ulProvinciaFra, New System.Windows.Forms.Binding("Text", Me.AdvDirecFra, "Provincia", True))
        Me.ulProvinciaFra.Location = New System.Drawing.Point(502, 68)
        Me.ulProvinciaFra.Name = "ulProvinciaFra"
        Me.ulProvinciaFra.Size = New System.Drawing.Size(232, 21)
        Me.ulProvinciaFra.TabIndex = 66
        Me.TryDataBinding(Me.ulPoblacionFra, New System.Windows.Forms.Binding("Text", Me.AdvDirecFra, "Poblacion", True))
        Me.ulPoblacionFra.Location = New System.Drawing.Point(95, 68)
        Me.ulPoblacionFra.Name = "ulPoblacionFra"
        Me.ulPoblacionFra.Size = New System.Drawing.Size(401, 21)
        Me.ulPoblacionFra.TabIndex = 65
        Me.TryDataBinding(Me.ulCPClienteFra, New System.Windows.Forms.Binding("Text", Me.AdvDirecFra, "CodPostal", True))
        Me.ulCPClienteFra.Location = New System.Drawing.Point(8, 68)
        Me.ulCPClienteFra.Name = "ulCPClienteFra"
        Me.ulCPClienteFra.Size = New System.Drawing.Size(80, 21)
        Me.ulCPClienteFra.TabIndex = 64
        Me.TryDataBinding(Me.ulRazonSocialClienteFra, New System.Windows.Forms.Binding("Text", Me.AdvDirecFra, "RazonSocial", True))
        Me.ulRazonSocialClienteFra.Location = New System.Drawing.Point(152, 16)
        Me.ulRazonSocialClienteFra.Name = "ulRazonSocialClienteFra"
        Me.ulRazonSocialClienteFra.Size = New System.Drawing.Size(714, 21)
        Me.ulRazonSocialClienteFra.TabIndex = 62
        Me.TryDataBinding(Me.ulCIFClienteFra, New System.Windows.Forms.Binding("Text", Me.AdvDirecFra, "CifCliente", True))
        Me.ulCIFClienteFra.Location = New System.Drawing.Point(8, 16)
        Me.ulCIFClienteFra.Name = "ulCIFClienteFra"
        Me.ulCIFClienteFra.Size = New System.Drawing.Size(136, 21)
        Me.ulCIFClienteFra.TabIndex = 61
        Me.TryDataBinding(Me.AdvDirecFra, New System.Windows.Forms.Binding("Value", Me, "IDDireccionFra", True))
        Me.AdvDirecFra.DisabledBackColor = System.Drawing.Color.White
        Me.AdvDirecFra.EntityName = "ClienteDireccion"
        Me.AdvDirecFra.Location = New System.Drawing.Point(403, 97)
        Me.AdvDirecFra.Name = "AdvDirecFra"
        Me.AdvDirecFra.PrimaryDataFields = "IDDireccionFra"
        Me.AdvDirecFra.SecondaryDataFields = "IDDireccion"
        Me.AdvDirecFra.Size = New System.Drawing.Size(72, 23)
        Me.AdvDirecFra.TabIndex = 163
        Me.FraDirCliente.Controls.Add(Me.ulFaxEnvio)
        Me.FraDirCliente.Controls.Add(Me.ulTelefonoEnvio)
        Me.FraDirCliente.Controls.Add(Me.ulProvincia)
        Me.FraDirCliente.Controls.Add(Me.ulPoblacion)
        Me.FraDirCliente.Controls.Add(Me.ulCPCliente)
        Me.FraDirCliente.Controls.Add(Me.ulDirCliente)
        Me.FraDirCliente.Controls.Add(Me.ulRazonSocialCliente)
        Me.FraDirCliente.Controls.Add(Me.ulCIFCliente)
        Me.FraDirCliente.Controls.Add(Me.advIDDireccionEnvio)
        Me.FraDirCliente.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDirCliente.Location = New System.Drawing.Point(0, 289)
        Me.FraDirCliente.Name = "FraDirCliente"
        Me.FraDirCliente.Size = New System.Drawing.Size(878, 96)
        Me.FraDirCliente.TabIndex = 3
        Me.FraDirCliente.TabStop = False
        Me.FraDirCliente.Text = "Dirección de envío del Albarán"
        Me.TryDataBinding(Me.ulFaxEnvio, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "Fax", True))
        Me.ulFaxEnvio.Location = New System.Drawing.Point(740, 68)
        Me.ulFaxEnvio.Name = "ulFaxEnvio"
        Me.ulFaxEnvio.Size = New System.Drawing.Size(127, 21)
        Me.ulFaxEnvio.TabIndex = 68
        Me.TryDataBinding(Me.ulTelefonoEnvio, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "Telefono", True))
        Me.ulTelefonoEnvio.Location = New System.Drawing.Point(740, 42)
        Me.ulTelefonoEnvio.Name = "ulTelefonoEnvio"
        Me.ulTelefonoEnvio.Size = New System.Drawing.Size(126, 21)
        Me.ulTelefonoEnvio.TabIndex = 67
        Me.TryDataBinding(Me.ulProvincia, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "Provincia", True))
        Me.ulProvincia.Location = New System.Drawing.Point(502, 68)
        Me.ulProvincia.Name = "ulProvincia"
        Me.ulProvincia.Size = New System.Drawing.Size(232, 21)
        Me.ulProvincia.TabIndex = 66
        Me.TryDataBinding(Me.ulPoblacion, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "Poblacion", True))
        Me.ulPoblacion.Location = New System.Drawing.Point(95, 68)
        Me.ulPoblacion.Name = "ulPoblacion"
        Me.ulPoblacion.Size = New System.Drawing.Size(401, 21)
        Me.ulPoblacion.TabIndex = 65
        Me.TryDataBinding(Me.ulCPCliente, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "CodPostal", True))
        Me.ulCPCliente.Location = New System.Drawing.Point(8, 68)
        Me.ulCPCliente.Name = "ulCPCliente"
        Me.ulCPCliente.Size = New System.Drawing.Size(80, 21)
        Me.ulCPCliente.TabIndex = 64
        Me.TryDataBinding(Me.ulDirCliente, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "Direccion", True))
        Me.ulDirCliente.Location = New System.Drawing.Point(8, 42)
        Me.ulDirCliente.Name = "ulDirCliente"
        Me.ulDirCliente.Size = New System.Drawing.Size(726, 21)
        Me.ulDirCliente.TabIndex = 63
        Me.TryDataBinding(Me.ulRazonSocialCliente, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "RazonSocial", True))
        Me.ulRazonSocialCliente.Location = New System.Drawing.Point(152, 16)
        Me.ulRazonSocialCliente.Name = "ulRazonSocialCliente"
        Me.ulRazonSocialCliente.Size = New System.Drawing.Size(714, 21)
        Me.ulRazonSocialCliente.TabIndex = 62
        Me.TryDataBinding(Me.ulCIFCliente, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "CifCliente", True))
        Me.ulCIFCliente.Location = New System.Drawing.Point(8, 16)
        Me.ulCIFCliente.Name = "ulCIFCliente"
        Me.ulCIFCliente.Size = New System.Drawing.Size(136, 21)
        Me.ulCIFCliente.TabIndex = 61
        Me.TryDataBinding(Me.advIDDireccionEnvio, New System.Windows.Forms.Binding("Text", Me, "IDDireccion", True))
        Me.advIDDireccionEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.advIDDireccionEnvio.EntityName = "ClienteDireccion"
        Me.advIDDireccionEnvio.Location = New System.Drawing.Point(326, 101)
        Me.advIDDireccionEnvio.Name = "advIDDireccionEnvio"
        Me.advIDDireccionEnvio.PrimaryDataFields = "IDDireccion"
        Me.advIDDireccionEnvio.SecondaryDataFields = "IDDireccion"
        Me.advIDDireccionEnvio.Size = New System.Drawing.Size(121, 23)
        Me.advIDDireccionEnvio.TabIndex = 115
        Me.pnlEnviosTop.Controls.Add(Me.FraDocumentos)
        Me.pnlEnviosTop.Controls.Add(Me.FraEDI)
        Me.pnlEnviosTop.Controls.Add(Me.FraPesos)
        Me.pnlEnviosTop.Controls.Add(Me.FraCondEnvio)
        Me.pnlEnviosTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEnviosTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlEnviosTop.Name = "pnlEnviosTop"
        Me.pnlEnviosTop.Size = New System.Drawing.Size(878, 289)
        Me.pnlEnviosTop.TabIndex = 0
        Me.FraDocumentos.Controls.Add(Me.ChkCertificadoCalidad)
        Me.FraDocumentos.Controls.Add(Me.ChkAlbaranValorado)
        Me.FraDocumentos.Controls.Add(Me.LblCopias)
        Me.FraDocumentos.Controls.Add(Me.TxtCopias)
        Me.FraDocumentos.Enabled = False
        Me.FraDocumentos.Location = New System.Drawing.Point(3, 245)
        Me.FraDocumentos.Name = "FraDocumentos"
        Me.FraDocumentos.Size = New System.Drawing.Size(872, 38)
        Me.FraDocumentos.TabIndex = 5
        Me.FraDocumentos.TabStop = False
        Me.FraDocumentos.Tag = ""
        Me.FraDocumentos.Text = "Documentos"
        Me.TryDataBinding(Me.ChkCertificadoCalidad, New System.Windows.Forms.Binding("BindableValue", Me, "CertificadoCalidad", True))
        Me.ChkCertificadoCalidad.Enabled = False
        Me.ChkCertificadoCalidad.Location = New System.Drawing.Point(400, 12)
        Me.ChkCertificadoCalidad.Name = "ChkCertificadoCalidad"
        Me.ChkCertificadoCalidad.Size = New System.Drawing.Size(128, 20)
        Me.ChkCertificadoCalidad.TabIndex = 32
        Me.ChkCertificadoCalidad.Text = "Certificado Calidad"
        Me.TryDataBinding(Me.ChkAlbaranValorado, New System.Windows.Forms.Binding("BindableValue", Me, "AlbaranValorado", True))
        Me.ChkAlbaranValorado.Enabled = False
        Me.ChkAlbaranValorado.Location = New System.Drawing.Point(232, 12)
        Me.ChkAlbaranValorado.Name = "ChkAlbaranValorado"
        Me.ChkAlbaranValorado.Size = New System.Drawing.Size(127, 20)
        Me.ChkAlbaranValorado.TabIndex = 30
        Me.ChkAlbaranValorado.Text = "Albarán Valorado"
        Me.LblCopias.Location = New System.Drawing.Point(9, 16)
        Me.LblCopias.Name = "LblCopias"
        Me.LblCopias.Size = New System.Drawing.Size(112, 13)
        Me.LblCopias.TabIndex = 27
        Me.LblCopias.Tag = ""
        Me.LblCopias.Text = "Nº Copias Albarán"
        Me.TryDataBinding(Me.TxtCopias, New System.Windows.Forms.Binding("Text", Me, "NumeroCopiasAlbaranes", True))
        Me.TxtCopias.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCopias.Location = New System.Drawing.Point(127, 13)
        Me.TxtCopias.Name = "TxtCopias"
        Me.TxtCopias.Size = New System.Drawing.Size(61, 21)
        Me.TxtCopias.TabIndex = 19
        Me.FraEDI.Controls.Add(Me.LblPuntoDescarga)
        Me.FraEDI.Controls.Add(Me.LblMuelle)
        Me.FraEDI.Controls.Add(Me.ChkGeneradoFichero)
        Me.FraEDI.Controls.Add(Me.TxtPuntoDescarga)
        Me.FraEDI.Controls.Add(Me.TxtMuelle)
        Me.FraEDI.Location = New System.Drawing.Point(0, 200)
        Me.FraEDI.Name = "FraEDI"
        Me.FraEDI.Size = New System.Drawing.Size(874, 39)
        Me.FraEDI.TabIndex = 3
        Me.FraEDI.TabStop = False
        Me.FraEDI.Tag = ""
        Me.FraEDI.Text = "EDI"
        Me.LblPuntoDescarga.Location = New System.Drawing.Point(297, 17)
        Me.LblPuntoDescarga.Name = "LblPuntoDescarga"
        Me.LblPuntoDescarga.Size = New System.Drawing.Size(97, 13)
        Me.LblPuntoDescarga.TabIndex = 32
        Me.LblPuntoDescarga.Text = "Punto Descarga"
        Me.LblMuelle.Location = New System.Drawing.Point(5, 18)
        Me.LblMuelle.Name = "LblMuelle"
        Me.LblMuelle.Size = New System.Drawing.Size(43, 13)
        Me.LblMuelle.TabIndex = 31
        Me.LblMuelle.Text = "Muelle"
        Me.TryDataBinding(Me.ChkGeneradoFichero, New System.Windows.Forms.Binding("BindableValue", Me, "GeneradoFichero", True))
        Me.ChkGeneradoFichero.Location = New System.Drawing.Point(661, 12)
        Me.ChkGeneradoFichero.Name = "ChkGeneradoFichero"
        Me.ChkGeneradoFichero.Size = New System.Drawing.Size(136, 21)
        Me.ChkGeneradoFichero.TabIndex = 50
        Me.ChkGeneradoFichero.Text = "Generado Fichero"
        Me.TryDataBinding(Me.TxtPuntoDescarga, New System.Windows.Forms.Binding("Text", Me, "PuntoDescarga", True))
        Me.TxtPuntoDescarga.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPuntoDescarga.Location = New System.Drawing.Point(400, 13)
        Me.TxtPuntoDescarga.Name = "TxtPuntoDescarga"
        Me.TxtPuntoDescarga.Size = New System.Drawing.Size(237, 21)
        Me.TxtPuntoDescarga.TabIndex = 18
        Me.TryDataBinding(Me.TxtMuelle, New System.Windows.Forms.Binding("Text", Me, "Muelle", True))
        Me.TxtMuelle.DisabledBackColor = System.Drawing.Color.White
        Me.TxtMuelle.Location = New System.Drawing.Point(54, 14)
        Me.TxtMuelle.Name = "TxtMuelle"
        Me.TxtMuelle.Size = New System.Drawing.Size(237, 21)
        Me.TxtMuelle.TabIndex = 17
        Me.FraPesos.Controls.Add(Me.TxtNContenedores)
        Me.FraPesos.Controls.Add(Me.LblNumContenedores)
        Me.FraPesos.Controls.Add(Me.LblPesoNetoManual)
        Me.FraPesos.Controls.Add(Me.NtbPesoNetoManual)
        Me.FraPesos.Controls.Add(Me.TxtNumBultos)
        Me.FraPesos.Controls.Add(Me.LblNumBultos)
        Me.FraPesos.Controls.Add(Me.LblPesoManual)
        Me.FraPesos.Controls.Add(Me.NtbPesoBrutoManual)
        Me.FraPesos.Controls.Add(Me.LblPesoNeto)
        Me.FraPesos.Controls.Add(Me.NtbPesoNeto)
        Me.FraPesos.Controls.Add(Me.LblPesoBruto)
        Me.FraPesos.Controls.Add(Me.NtbPesoBruto)
        Me.FraPesos.Location = New System.Drawing.Point(677, 0)
        Me.FraPesos.Name = "FraPesos"
        Me.FraPesos.Size = New System.Drawing.Size(197, 194)
        Me.FraPesos.TabIndex = 2
        Me.FraPesos.TabStop = False
        Me.FraPesos.Tag = ""
        Me.FraPesos.Text = "Pesos y Embalajes"
        Me.TryDataBinding(Me.TxtNContenedores, New System.Windows.Forms.Binding("Text", Me, "NContenedores", True))
        Me.TxtNContenedores.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNContenedores.Location = New System.Drawing.Point(110, 140)
        Me.TxtNContenedores.Name = "TxtNContenedores"
        Me.TxtNContenedores.Size = New System.Drawing.Size(81, 21)
        Me.TxtNContenedores.TabIndex = 16
        Me.TxtNContenedores.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    End Sub

End Class
