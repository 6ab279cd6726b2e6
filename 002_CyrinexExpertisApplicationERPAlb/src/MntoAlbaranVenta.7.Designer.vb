Partial Public Class MntoAlbaranVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoAlbaranVenta))
        Dim layout_CmbResponsable As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.AdvObra.TabIndex = 174
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(6, 16)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblCliente.TabIndex = 172
        Me.LblCliente.Tag = ""
        Me.LblCliente.Text = "Cliente"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDireccion
        '
        Me.LblDireccion.Location = New System.Drawing.Point(6, 66)
        Me.LblDireccion.Name = "LblDireccion"
        Me.LblDireccion.Size = New System.Drawing.Size(60, 13)
        Me.LblDireccion.TabIndex = 170
        Me.LblDireccion.Tag = "IdRec=4410;"
        Me.LblDireccion.Text = "Dirección"
        Me.LblDireccion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FraTipoAlbaran
        '
        Me.FraTipoAlbaran.Controls.Add(Me.PnlRiesgo)
        Me.FraTipoAlbaran.Controls.Add(Me.AdvTipoAlbaran)
        Me.FraTipoAlbaran.Controls.Add(Me.LblTipoAlbaran)
        Me.FraTipoAlbaran.Controls.Add(Me.TxtEstadoCab)
        Me.FraTipoAlbaran.Controls.Add(Me.ChkEDI)
        Me.FraTipoAlbaran.Controls.Add(Me.LblEstadoCab)
        Me.FraTipoAlbaran.Controls.Add(Me.CmbResponsable)
        Me.FraTipoAlbaran.Controls.Add(Me.LblResponsable)
        Me.FraTipoAlbaran.Dock = System.Windows.Forms.DockStyle.Right
        Me.FraTipoAlbaran.Location = New System.Drawing.Point(710, 0)
        Me.FraTipoAlbaran.Name = "FraTipoAlbaran"
        Me.FraTipoAlbaran.Size = New System.Drawing.Size(170, 167)
        Me.FraTipoAlbaran.TabIndex = 2
        Me.FraTipoAlbaran.TabStop = False
        '
        'PnlRiesgo
        '
        Me.PnlRiesgo.BackColor = System.Drawing.Color.Transparent
        Me.PnlRiesgo.ErrorImage = CType(resources.GetObject("PnlRiesgo.ErrorImage"), System.Drawing.Image)
        Me.PnlRiesgo.Image = CType(resources.GetObject("PnlRiesgo.Image"), System.Drawing.Image)
        Me.PnlRiesgo.Location = New System.Drawing.Point(133, 136)
        Me.PnlRiesgo.Name = "PnlRiesgo"
        Me.PnlRiesgo.Size = New System.Drawing.Size(28, 28)
        Me.PnlRiesgo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PnlRiesgo.TabIndex = 164
        Me.PnlRiesgo.TabStop = False
        Me.ToolTipMensajes.SetToolTip(Me.PnlRiesgo, "Este Cliente ha superado el Riesgo")
        '
        'AdvTipoAlbaran
        '
        Me.TryDataBinding(Me.AdvTipoAlbaran, New System.Windows.Forms.Binding("Value", Me, "IDTipoAlbaran", True))
        Me.AdvTipoAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoAlbaran.DisplayField = "DescTipoAlbaran"
        Me.AdvTipoAlbaran.EntityName = "TipoAlbaran"
        Me.AdvTipoAlbaran.Location = New System.Drawing.Point(9, 31)
        Me.AdvTipoAlbaran.Name = "AdvTipoAlbaran"
        Me.AdvTipoAlbaran.PrimaryDataFields = "IDTipoAlbaran"
        Me.AdvTipoAlbaran.SecondaryDataFields = "IDTipoAlbaran"
        Me.AdvTipoAlbaran.Size = New System.Drawing.Size(154, 23)
        Me.AdvTipoAlbaran.TabIndex = 4
        Me.AdvTipoAlbaran.ViewName = "tbMaestroTipoAlbaran"
        '
        'LblTipoAlbaran
        '
        Me.LblTipoAlbaran.Location = New System.Drawing.Point(9, 15)
        Me.LblTipoAlbaran.Name = "LblTipoAlbaran"
        Me.LblTipoAlbaran.Size = New System.Drawing.Size(79, 13)
        Me.LblTipoAlbaran.TabIndex = 105
        Me.LblTipoAlbaran.Tag = "IdRec=9377;"
        Me.LblTipoAlbaran.Text = "Tipo Albarán"
        Me.LblTipoAlbaran.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtEstadoCab
        '
        Me.TxtEstadoCab.DisabledBackColor = System.Drawing.Color.White
        Me.TxtEstadoCab.Enabled = False
        Me.TxtEstadoCab.Location = New System.Drawing.Point(9, 113)
        Me.TxtEstadoCab.Name = "TxtEstadoCab"
        Me.TxtEstadoCab.Size = New System.Drawing.Size(154, 21)
        Me.TxtEstadoCab.TabIndex = 17
        '
        'ChkEDI
        '
        Me.TryDataBinding(Me.ChkEDI, New System.Windows.Forms.Binding("BindableValue", Me, "EDI", True))
        Me.ChkEDI.Location = New System.Drawing.Point(9, 138)
        Me.ChkEDI.Name = "ChkEDI"
        Me.ChkEDI.Size = New System.Drawing.Size(56, 21)
        Me.ChkEDI.TabIndex = 163
        Me.ChkEDI.Text = "EDI"
        '
        'LblEstadoCab
        '
        Me.LblEstadoCab.Location = New System.Drawing.Point(9, 97)
        Me.LblEstadoCab.Name = "LblEstadoCab"
        Me.LblEstadoCab.Size = New System.Drawing.Size(45, 13)
        Me.LblEstadoCab.TabIndex = 91
        Me.LblEstadoCab.Tag = "IdRec=4405;"
        Me.LblEstadoCab.Text = "Estado"
        Me.LblEstadoCab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbResponsable
        '
        Me.TryDataBinding(Me.CmbResponsable, New System.Windows.Forms.Binding("Value", Me, "ResponsableExpedicion", True))
        layout_CmbResponsable.LayoutString = resources.GetString("CmbResponsable_DesignTimeLayout.LayoutString")
        Me.CmbResponsable.DesignTimeLayout = layout_CmbResponsable
        Me.CmbResponsable.DisabledBackColor = System.Drawing.Color.White
        Me.CmbResponsable.DisplayMember = "IDOperario"
        Me.CmbResponsable.EntityName = "Operario"
        Me.CmbResponsable.Location = New System.Drawing.Point(9, 73)
        Me.CmbResponsable.Name = "CmbResponsable"
        Me.CmbResponsable.PrimaryDataFields = "ResponsableExpedicion"
        Me.CmbResponsable.SecondaryDataFields = "IDOperario"
        Me.CmbResponsable.SelectedIndex = -1
        Me.CmbResponsable.SelectedItem = Nothing
        Me.CmbResponsable.Size = New System.Drawing.Size(154, 21)
        Me.CmbResponsable.TabIndex = 7
        Me.CmbResponsable.ValueMember = "IDOperario"
        Me.CmbResponsable.ViewName = "tbMaestroOperario"
        '
        'LblResponsable
        '
        Me.LblResponsable.Location = New System.Drawing.Point(9, 57)
        Me.LblResponsable.Name = "LblResponsable"
        Me.LblResponsable.Size = New System.Drawing.Size(79, 13)
        Me.LblResponsable.TabIndex = 129
        Me.LblResponsable.Text = "Responsable"
        Me.LblResponsable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FraAlbaran
        '
        Me.FraAlbaran.Controls.Add(Me.LblIDAlbaran)
        Me.FraAlbaran.Controls.Add(Me.CntNAlbaran)
        Me.FraAlbaran.Controls.Add(Me.LblFechaAlbaran)
        Me.FraAlbaran.Controls.Add(Me.ClbFechaAlbaran)
        Me.FraAlbaran.Controls.Add(Me.LblPedido)
        Me.FraAlbaran.Controls.Add(Me.TxtPedido)
        Me.FraAlbaran.Dock = System.Windows.Forms.DockStyle.Left
        Me.FraAlbaran.Location = New System.Drawing.Point(0, 0)
        Me.FraAlbaran.Name = "FraAlbaran"
        Me.FraAlbaran.Size = New System.Drawing.Size(123, 167)
        Me.FraAlbaran.TabIndex = 0
        Me.FraAlbaran.TabStop = False
        '
        'LblIDAlbaran
        '
        Me.LblIDAlbaran.Location = New System.Drawing.Point(8, 20)
        Me.LblIDAlbaran.Name = "LblIDAlbaran"
        Me.LblIDAlbaran.Size = New System.Drawing.Size(51, 13)
        Me.LblIDAlbaran.TabIndex = 94
        Me.LblIDAlbaran.Tag = "IdRec=4424;"
        Me.LblIDAlbaran.Text = "Albarán"
        Me.LblIDAlbaran.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CntNAlbaran
        '
        Me.TryDataBinding(Me.CntNAlbaran, New System.Windows.Forms.Binding("Text", Me, "NAlbaran", True))
        Me.CntNAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.CntNAlbaran.Location = New System.Drawing.Point(8, 38)
        Me.CntNAlbaran.Name = "CntNAlbaran"
        Me.CntNAlbaran.ReadOnly = True
        Me.CntNAlbaran.Size = New System.Drawing.Size(104, 23)
        Me.CntNAlbaran.TabIndex = 0
        '
        'LblFechaAlbaran
        '
        Me.LblFechaAlbaran.Location = New System.Drawing.Point(8, 68)
        Me.LblFechaAlbaran.Name = "LblFechaAlbaran"
        Me.LblFechaAlbaran.Size = New System.Drawing.Size(88, 13)
        Me.LblFechaAlbaran.TabIndex = 95
        Me.LblFechaAlbaran.Tag = "IdRec=4423;"
        Me.LblFechaAlbaran.Text = "Fecha Albarán"
        Me.LblFechaAlbaran.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaAlbaran
        '
        Me.TryDataBinding(Me.ClbFechaAlbaran, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAlbaran", True))
        Me.ClbFechaAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaAlbaran.Location = New System.Drawing.Point(8, 86)
        Me.ClbFechaAlbaran.Name = "ClbFechaAlbaran"
        Me.ClbFechaAlbaran.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaAlbaran.TabIndex = 1
        '
        'LblPedido
        '
        Me.LblPedido.Location = New System.Drawing.Point(8, 119)
        Me.LblPedido.Name = "LblPedido"
        Me.LblPedido.Size = New System.Drawing.Size(89, 13)
        Me.LblPedido.TabIndex = 96
        Me.LblPedido.Tag = "IdRec=4434;"
        Me.LblPedido.Text = "Pedido Cliente"
        Me.LblPedido.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPedido
        '
        Me.TryDataBinding(Me.TxtPedido, New System.Windows.Forms.Binding("Text", Me, "PedidoCliente", True))
        Me.TxtPedido.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPedido.Location = New System.Drawing.Point(8, 135)
        Me.TxtPedido.Name = "TxtPedido"
        Me.TxtPedido.Size = New System.Drawing.Size(104, 21)
        Me.TxtPedido.TabIndex = 2
        '
        'MntoAlbaranVenta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(888, 750)
        Me.EntityName = "AlbaranVentaCabecera"
        Me.FindTextField = "NAlbaran"
        Me.LastUsedDescFields = "NAlbaran"
        Me.Name = "MntoAlbaranVenta"
        Me.NavigationFields = "FechaAlbaran;NAlbaran"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.CntNAlbaran, Me.AdvTipoAlbaran})
        Me.ViewName = "frmMntoAlbaranVenta"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TabAlbaranes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAlbaranes.ResumeLayout(False)
        Me.TabPagePicLineas.ResumeLayout(False)
        Me.TabPagePicLineas.PerformLayout()
        CType(Me.GridLineaAlbaran, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTotales.ResumeLayout(False)
        Me.PnlTotales.PerformLayout()
        Me.TabPagePicDatosEconomicos.ResumeLayout(False)
        Me.PnlCondEconomicas.ResumeLayout(False)
        Me.FrmValorAlb.ResumeLayout(False)
        Me.FrmValorAlb.PerformLayout()
        Me.FrmCondicEcon.ResumeLayout(False)
        Me.FrmCondicEcon.PerformLayout()
        Me.FrmResEcon.ResumeLayout(False)
        Me.FrmResEcon.PerformLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LineDescuentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageEnvios.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FraDirCliente.ResumeLayout(False)
        Me.FraDirCliente.PerformLayout()
        Me.pnlEnviosTop.ResumeLayout(False)
        Me.FraDocumentos.ResumeLayout(False)
        Me.FraDocumentos.PerformLayout()
        Me.FraEDI.ResumeLayout(False)
        Me.FraEDI.PerformLayout()
        Me.FraPesos.ResumeLayout(False)
        Me.FraPesos.PerformLayout()
        Me.FraCondEnvio.ResumeLayout(False)
        Me.FraCondEnvio.PerformLayout()
        CType(Me.cmbDetalles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAnotaciones.ResumeLayout(False)
        Me.TabPageAnotaciones.PerformLayout()
        Me.TabPagePicSeguimiento.ResumeLayout(False)
        Me.PnlFactGeneradas.ResumeLayout(False)
        Me.FrmFactGeneradas.ResumeLayout(False)
        Me.PnlEnvios.ResumeLayout(False)
        Me.FraDistribuidor.ResumeLayout(False)
        Me.FraDistribuidor.PerformLayout()
        Me.FraAbonoDistrib.ResumeLayout(False)
        Me.FraAbonoDistrib.PerformLayout()
        Me.pnlSeguimiento.ResumeLayout(False)
        Me.FrmDatosAnexoDAA.ResumeLayout(False)
        Me.FrmDatosAnexoDAA.PerformLayout()
        Me.FrmNotaTransporte.ResumeLayout(False)
        Me.FrmNotaTransporte.PerformLayout()
        CType(Me.FwiEmpresaNotaTransporte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmDAA.ResumeLayout(False)
        Me.FrmDAA.PerformLayout()
        CType(Me.FwiEmpresaDAA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmAlbComp.ResumeLayout(False)
        Me.FrmAlbComp.PerformLayout()
        Me.FrmCentros.ResumeLayout(False)
        Me.FrmCentros.PerformLayout()
        CType(Me.CmbCentroGestion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbCentroCoste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicVarios.ResumeLayout(False)
        Me.PnlVarios.ResumeLayout(False)
        Me.FraGastos.ResumeLayout(False)
        Me.FraGastos.PerformLayout()
        Me.fraTPV.ResumeLayout(False)
        Me.fraTPV.PerformLayout()
        Me.PnlCabecera.ResumeLayout(False)
        Me.FraCliente.ResumeLayout(False)
        Me.FraCliente.PerformLayout()
        Me.FraTipoAlbaran.ResumeLayout(False)
        Me.FraTipoAlbaran.PerformLayout()
        CType(Me.PnlRiesgo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbResponsable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraAlbaran.ResumeLayout(False)
        Me.FraAlbaran.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
