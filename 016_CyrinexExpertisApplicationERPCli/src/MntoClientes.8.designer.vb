Partial Public Class MntoClientes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim MntoClientes_Fill_Panel As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoClientes))
        Me.fwiIDCliente.Size = New System.Drawing.Size(138, 23)
        Me.fwiIDCliente.TabIndex = 0
        Me.TryDataBinding(Me.fwiDescCliente, New System.Windows.Forms.Binding("Text", Me, "DescCliente", True))
        Me.fwiDescCliente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescCliente.Location = New System.Drawing.Point(229, 4)
        Me.fwiDescCliente.MaxLength = 300
        Me.fwiDescCliente.Name = "fwiDescCliente"
        Me.fwiDescCliente.Size = New System.Drawing.Size(307, 21)
        Me.fwiDescCliente.TabIndex = 1
        Me.lblfwiRazonSocial.Location = New System.Drawing.Point(7, 32)
        Me.lblfwiRazonSocial.Name = "lblfwiRazonSocial"
        Me.lblfwiRazonSocial.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiRazonSocial.TabIndex = 20
        Me.lblfwiRazonSocial.Tag = "IdRec=4426;"
        Me.lblfwiRazonSocial.Text = "Razón Social"
        Me.TryDataBinding(Me.fwiRazonSocial, New System.Windows.Forms.Binding("Text", Me, "RazonSocial", True))
        Me.fwiRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.fwiRazonSocial.Location = New System.Drawing.Point(88, 28)
        Me.fwiRazonSocial.MaxLength = 300
        Me.fwiRazonSocial.Name = "fwiRazonSocial"
        Me.fwiRazonSocial.Size = New System.Drawing.Size(448, 21)
        Me.fwiRazonSocial.TabIndex = 3
        Me.lblfwiFax.Location = New System.Drawing.Point(181, 128)
        Me.lblfwiFax.Name = "lblfwiFax"
        Me.lblfwiFax.Size = New System.Drawing.Size(27, 13)
        Me.lblfwiFax.TabIndex = 21
        Me.lblfwiFax.Tag = "IdRec=4415;"
        Me.lblfwiFax.Text = "Fax"
        Me.TryDataBinding(Me.fwiFax, New System.Windows.Forms.Binding("Text", Me, "Fax", True))
        Me.fwiFax.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFax.Location = New System.Drawing.Point(218, 124)
        Me.fwiFax.MaxLength = 25
        Me.fwiFax.Name = "fwiFax"
        Me.fwiFax.Size = New System.Drawing.Size(93, 21)
        Me.fwiFax.TabIndex = 15
        Me.lblfwiTelefono.Location = New System.Drawing.Point(7, 128)
        Me.lblfwiTelefono.Name = "lblfwiTelefono"
        Me.lblfwiTelefono.Size = New System.Drawing.Size(56, 13)
        Me.lblfwiTelefono.TabIndex = 22
        Me.lblfwiTelefono.Tag = "IdRec=4411;"
        Me.lblfwiTelefono.Text = "Teléfono"
        Me.TryDataBinding(Me.fwiTelefono, New System.Windows.Forms.Binding("Text", Me, "Telefono", True))
        Me.fwiTelefono.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTelefono.Location = New System.Drawing.Point(88, 124)
        Me.fwiTelefono.MaxLength = 25
        Me.fwiTelefono.Name = "fwiTelefono"
        Me.fwiTelefono.Size = New System.Drawing.Size(89, 21)
        Me.fwiTelefono.TabIndex = 14
        Me.TryDataBinding(Me.fwiCif, New System.Windows.Forms.Binding("Text", Me, "CifCliente", True))
        Me.fwiCif.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCif.Location = New System.Drawing.Point(312, 52)
        Me.fwiCif.MaxLength = 25
        Me.fwiCif.Name = "fwiCif"
        Me.fwiCif.Size = New System.Drawing.Size(87, 21)
        Me.fwiCif.TabIndex = 6
        Me.lblfwiMercado.Location = New System.Drawing.Point(7, 178)
        Me.lblfwiMercado.Name = "lblfwiMercado"
        Me.lblfwiMercado.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiMercado.TabIndex = 24
        Me.lblfwiMercado.Tag = "IdRec=4671;"
        Me.lblfwiMercado.Text = "Mercado"
        Me.TryDataBinding(Me.lblcfwiMercado, New System.Windows.Forms.Binding("Text", Me.fwiMercado, "DescMercado", True))
        Me.lblcfwiMercado.Location = New System.Drawing.Point(150, 172)
        Me.lblcfwiMercado.Name = "lblcfwiMercado"
        Me.lblcfwiMercado.Size = New System.Drawing.Size(159, 23)
        Me.lblcfwiMercado.TabIndex = 25
        Me.lblfwiCodigoPostal.Location = New System.Drawing.Point(541, 56)
        Me.lblfwiCodigoPostal.Name = "lblfwiCodigoPostal"
        Me.lblfwiCodigoPostal.Size = New System.Drawing.Size(31, 13)
        Me.lblfwiCodigoPostal.TabIndex = 26
        Me.lblfwiCodigoPostal.Tag = "IdRec=4414;"
        Me.lblfwiCodigoPostal.Text = "C.P."
        Me.lblfwiIdPais.Location = New System.Drawing.Point(405, 55)
        Me.lblfwiIdPais.Name = "lblfwiIdPais"
        Me.lblfwiIdPais.Size = New System.Drawing.Size(30, 13)
        Me.lblfwiIdPais.TabIndex = 27
        Me.lblfwiIdPais.Tag = ""
        Me.lblfwiIdPais.Text = "País"
        Me.lblfwiZona.Location = New System.Drawing.Point(7, 202)
        Me.lblfwiZona.Name = "lblfwiZona"
        Me.lblfwiZona.Size = New System.Drawing.Size(36, 13)
        Me.lblfwiZona.TabIndex = 29
        Me.lblfwiZona.Tag = "IdRec=4707;"
        Me.lblfwiZona.Text = "Zona"
        Me.TryDataBinding(Me.lblcfwiZona, New System.Windows.Forms.Binding("Text", Me.fwiZona, "DescZona", True))
        Me.lblcfwiZona.Location = New System.Drawing.Point(150, 197)
        Me.lblcfwiZona.Name = "lblcfwiZona"
        Me.lblcfwiZona.Size = New System.Drawing.Size(159, 23)
        Me.lblcfwiZona.TabIndex = 30
        Me.lblFwiEmail.Location = New System.Drawing.Point(320, 128)
        Me.lblFwiEmail.Name = "lblFwiEmail"
        Me.lblFwiEmail.Size = New System.Drawing.Size(43, 13)
        Me.lblFwiEmail.TabIndex = 31
        Me.lblFwiEmail.Tag = "IdRec=4416;"
        Me.lblFwiEmail.Text = "E-mail"
        Me.TryDataBinding(Me.FwiEmail, New System.Windows.Forms.Binding("Text", Me, "Email", True))
        Me.FwiEmail.DisabledBackColor = System.Drawing.Color.White
        Me.FwiEmail.Location = New System.Drawing.Point(401, 124)
        Me.FwiEmail.MaxLength = 100
        Me.FwiEmail.Name = "FwiEmail"
        Me.FwiEmail.Size = New System.Drawing.Size(135, 21)
        Me.FwiEmail.TabIndex = 18
        Me.lblFwiWeb.Location = New System.Drawing.Point(541, 80)
        Me.lblFwiWeb.Name = "lblFwiWeb"
        Me.lblFwiWeb.Size = New System.Drawing.Size(32, 13)
        Me.lblFwiWeb.TabIndex = 33
        Me.lblFwiWeb.Tag = "IdRec=7425;"
        Me.lblFwiWeb.Text = "Web"
        Me.TryDataBinding(Me.FwiWeb, New System.Windows.Forms.Binding("Text", Me, "Web", True))
        Me.FwiWeb.DisabledBackColor = System.Drawing.Color.White
        Me.FwiWeb.Location = New System.Drawing.Point(590, 76)
        Me.FwiWeb.MaxLength = 100
        Me.FwiWeb.Name = "FwiWeb"
        Me.FwiWeb.Size = New System.Drawing.Size(106, 21)
        Me.FwiWeb.TabIndex = 10
        Me.lblFwiIDEmpresa.Location = New System.Drawing.Point(320, 153)
        Me.lblFwiIDEmpresa.Name = "lblFwiIDEmpresa"
        Me.lblFwiIDEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblFwiIDEmpresa.TabIndex = 34
        Me.lblFwiIDEmpresa.Tag = "IdRec=55249;"
        Me.lblFwiIDEmpresa.Text = "Empresa"
        Me.TryDataBinding(Me.FwiIDEmpresa, New System.Windows.Forms.Binding("Text", Me, "IDEmpresa", True))
        Me.FwiIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDEmpresa.Enabled = False
        Me.FwiIDEmpresa.Location = New System.Drawing.Point(401, 148)
        Me.FwiIDEmpresa.MaxLength = 25
        Me.FwiIDEmpresa.Name = "FwiIDEmpresa"
        Me.FwiIDEmpresa.Size = New System.Drawing.Size(91, 21)
        Me.FwiIDEmpresa.TabIndex = 22
        Me.lblIDTipoCliente.Location = New System.Drawing.Point(541, 7)
        Me.lblIDTipoCliente.Name = "lblIDTipoCliente"
        Me.lblIDTipoCliente.Size = New System.Drawing.Size(31, 13)
        Me.lblIDTipoCliente.TabIndex = 133
        Me.lblIDTipoCliente.Text = "Tipo"
        Me.lblfwiCif.Location = New System.Drawing.Point(234, 54)
        Me.lblfwiCif.Name = "lblfwiCif"
        Me.lblfwiCif.Size = New System.Drawing.Size(72, 13)
        Me.lblfwiCif.TabIndex = 23
        Me.lblfwiCif.Tag = "IdRec=4425;"
        Me.lblfwiCif.Text = "Documento"
        Me.lblfwiRefProveedor.Location = New System.Drawing.Point(320, 176)
        Me.lblfwiRefProveedor.Name = "lblfwiRefProveedor"
        Me.lblfwiRefProveedor.Size = New System.Drawing.Size(93, 13)
        Me.lblfwiRefProveedor.TabIndex = 16
        Me.lblfwiRefProveedor.Tag = "IdRec=4708;"
        Me.lblfwiRefProveedor.Text = "Ref. Proveedor"
        Me.Graphic.Icon = CType(MntoClientes_Fill_Panel.GetObject("Graphic.Icon"), System.Drawing.Icon)
        Me.Graphic.Key = "Graphic"
        Me.Graphic.Name = "Graphic"
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        Me.Graphic1.Key = "Graphic"
        Me.Graphic1.Name = "Graphic1"
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(712, 630)
        Me.EntityName = "Cliente"
        Me.Name = "MntoClientes"
        Me.NavigationFields = "IDCliente"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.fwiIDCliente})
        Me.ViewName = "frmMntoClientes"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TabClientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabClientes.ResumeLayout(False)
        Me.TabPagePicDatosEconomicos.ResumeLayout(False)
        Me.PanelDatosEconomicos.ResumeLayout(False)
        Me.PnlFactAseg.ResumeLayout(False)
        Me.pblDatosEccosAsegCContables.ResumeLayout(False)
        Me.FrmCContables.ResumeLayout(False)
        Me.FrmCContables.PerformLayout()
        Me.FrmAseguradora.ResumeLayout(False)
        Me.FrmAseguradora.PerformLayout()
        CType(Me.cboMotivoNoAsegurado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDAseguradora, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAgrupaciones.ResumeLayout(False)
        Me.frmAgrupaciones.PerformLayout()
        CType(Me.cboAgrupOT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiAgrupFactura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiAgrupAlbaran, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiAgrupPedido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlAgrup.ResumeLayout(False)
        Me.PnlAgrup.PerformLayout()
        CType(Me.cboAgrupOTObra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiAgrupFacturaObra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwIAgrupAlbaranObra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCondicionesPago.ResumeLayout(False)
        Me.FrmCondicionesPago.PerformLayout()
        CType(Me.FwiBancoPropio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiCondicionDePago, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiDiasDePago, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiFormaDePago, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiIDTipoMoneda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiIDTipoIVA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage2.ResumeLayout(False)
        Me.pnlFacturacion.ResumeLayout(False)
        Me.fraGestorCobro.ResumeLayout(False)
        Me.fraGestorCobro.PerformLayout()
        Me.FrmFactElec.ResumeLayout(False)
        Me.FrmFactElec.PerformLayout()
        CType(Me.CmbPermisoFactElec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmFacturacion.ResumeLayout(False)
        Me.FrmFacturacion.PerformLayout()
        CType(Me.cbxSerieCargos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiIDTipoAsiento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxSerieAbonos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiTipoFacturacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwiPeriodoFacturacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicCContables.ResumeLayout(False)
        Me.TabPagePicCContables.PerformLayout()
        Me.TabPagePicBancos.ResumeLayout(False)
        CType(Me.jngBancos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicEnvios.ResumeLayout(False)
        Me.FrmCalidad.ResumeLayout(False)
        Me.FrmCalidad.PerformLayout()
        Me.FrmAlbaran.ResumeLayout(False)
        Me.FrmAlbaran.PerformLayout()
        Me.fraEtiquetas.ResumeLayout(False)
        Me.fraEtiquetas.PerformLayout()
        CType(Me.FwiContEtiquetas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraEnviosGeneral.ResumeLayout(False)
        Me.fraEnviosGeneral.PerformLayout()
        CType(Me.fwiCondEnvio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiFormaEnvio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicArticulos.ResumeLayout(False)
        CType(Me.jngArtLinea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jngArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicDirecciones.ResumeLayout(False)
        CType(Me.jngDirecciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicRepresentantes.ResumeLayout(False)
        CType(Me.jngRepresentantes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagepicRepresentantesArticulos.ResumeLayout(False)
        CType(Me.jngRepresentantesArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicCabeceraGrupo.ResumeLayout(False)
        Me.TabPagePicCabeceraGrupo.PerformLayout()
        CType(Me.FwiEmpresa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicTarifas.ResumeLayout(False)
        CType(Me.jngTarifas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTarifasTop.ResumeLayout(False)
        Me.pnlTarifasTop.PerformLayout()
        Me.TabPagePicFamilias.ResumeLayout(False)
        CType(Me.jngFamilia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPagePicPromociones.ResumeLayout(False)
        CType(Me.jngPromociones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicVacaciones.ResumeLayout(False)
        CType(Me.jngVacaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlMsgVacaciones.ResumeLayout(False)
        Me.PnlMsgVacaciones.PerformLayout()
        Me.TabPagePicGeneral.ResumeLayout(False)
        Me.TabPagePicGeneral.PerformLayout()
        Me.FrameBloqueo.ResumeLayout(False)
        Me.FrameBloqueo.PerformLayout()
        Me.UiTabPage1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.jngObservaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageVentasRealizadas.ResumeLayout(False)
        CType(Me.GridVentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageContratantes.ResumeLayout(False)
        CType(Me.GridCompradores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAlquileres.ResumeLayout(False)
        Me.TabPageAlquileres.PerformLayout()
        CType(Me.CmbTipoImpSeguros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameCondicionesPortesAlq.ResumeLayout(False)
        Me.FrameCondicionesPortesAlq.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabPageEDI.ResumeLayout(False)
        Me.fraEDI.ResumeLayout(False)
        Me.fraEDI.PerformLayout()
        CType(Me.fwiVerificarEDI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwiPrioridad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoDocIdent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        CType(Me.fwiIdioma, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
