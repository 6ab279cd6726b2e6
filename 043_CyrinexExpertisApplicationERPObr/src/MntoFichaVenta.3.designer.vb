Partial Public Class MntoFichaVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFichaVenta))
        '
        'txtDescripcion1
        '
        Me.txtDescripcion1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.txtDescripcion1, New System.Windows.Forms.Binding("Text", Me, "Descripcion1", True))
        Me.txtDescripcion1.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescripcion1.Location = New System.Drawing.Point(129, 5)
        Me.txtDescripcion1.Name = "txtDescripcion1"
        Me.txtDescripcion1.Size = New System.Drawing.Size(550, 21)
        Me.txtDescripcion1.TabIndex = 79
        '
        'lblDescripcion2
        '
        Me.lblDescripcion2.Location = New System.Drawing.Point(4, 33)
        Me.lblDescripcion2.Name = "lblDescripcion2"
        Me.lblDescripcion2.Size = New System.Drawing.Size(112, 13)
        Me.lblDescripcion2.TabIndex = 69
        Me.lblDescripcion2.Text = "Descripción Planta"
        '
        'txtDescripcion2
        '
        Me.txtDescripcion2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.txtDescripcion2, New System.Windows.Forms.Binding("Text", Me, "Descripcion2", True))
        Me.txtDescripcion2.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescripcion2.Location = New System.Drawing.Point(129, 29)
        Me.txtDescripcion2.Name = "txtDescripcion2"
        Me.txtDescripcion2.Size = New System.Drawing.Size(550, 21)
        Me.txtDescripcion2.TabIndex = 80
        '
        'lblDescripcion3
        '
        Me.lblDescripcion3.Location = New System.Drawing.Point(4, 57)
        Me.lblDescripcion3.Name = "lblDescripcion3"
        Me.lblDescripcion3.Size = New System.Drawing.Size(114, 13)
        Me.lblDescripcion3.TabIndex = 71
        Me.lblDescripcion3.Text = "Desc. Fra. Anticipo"
        '
        'txtDescripcion3
        '
        Me.txtDescripcion3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.txtDescripcion3, New System.Windows.Forms.Binding("Text", Me, "Descripcion3", True))
        Me.txtDescripcion3.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescripcion3.Location = New System.Drawing.Point(129, 53)
        Me.txtDescripcion3.Name = "txtDescripcion3"
        Me.txtDescripcion3.Size = New System.Drawing.Size(550, 21)
        Me.txtDescripcion3.TabIndex = 81
        '
        'lblDescripcion4
        '
        Me.lblDescripcion4.Location = New System.Drawing.Point(4, 81)
        Me.lblDescripcion4.Name = "lblDescripcion4"
        Me.lblDescripcion4.Size = New System.Drawing.Size(95, 13)
        Me.lblDescripcion4.TabIndex = 73
        Me.lblDescripcion4.Text = "Desc. Fra. Final"
        '
        'txtDescripcion4
        '
        Me.txtDescripcion4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.txtDescripcion4, New System.Windows.Forms.Binding("Text", Me, "Descripcion4", True))
        Me.txtDescripcion4.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescripcion4.Location = New System.Drawing.Point(129, 77)
        Me.txtDescripcion4.Name = "txtDescripcion4"
        Me.txtDescripcion4.Size = New System.Drawing.Size(550, 21)
        Me.txtDescripcion4.TabIndex = 82
        '
        'pnlObservaciones
        '
        Me.pnlObservaciones.Controls.Add(Me.lblTexto)
        Me.pnlObservaciones.Controls.Add(Me.txtTexto)
        Me.pnlObservaciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlObservaciones.Location = New System.Drawing.Point(0, 264)
        Me.pnlObservaciones.Name = "pnlObservaciones"
        Me.pnlObservaciones.Size = New System.Drawing.Size(686, 105)
        Me.pnlObservaciones.TabIndex = 86
        '
        'lblTexto
        '
        Me.lblTexto.Location = New System.Drawing.Point(7, 2)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(91, 13)
        Me.lblTexto.TabIndex = 127
        Me.lblTexto.Text = "Observaciones"
        '
        'txtTexto
        '
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.txtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTexto.Location = New System.Drawing.Point(7, 20)
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(675, 81)
        Me.txtTexto.TabIndex = 87
        '
        'pnlUrl
        '
        Me.pnlUrl.Controls.Add(Me.cmdContratoTipo)
        Me.pnlUrl.Controls.Add(Me.lblDocContratoLocal)
        Me.pnlUrl.Controls.Add(Me.txtDocContratoLocal)
        Me.pnlUrl.Controls.Add(Me.cmdContratoVentaWord)
        Me.pnlUrl.Controls.Add(Me.cmdContratoTipoWord)
        Me.pnlUrl.Controls.Add(Me.cmdContratoVenta)
        Me.pnlUrl.Controls.Add(Me.lblURLContratoTipo)
        Me.pnlUrl.Controls.Add(Me.txtURLContratoTipo)
        Me.pnlUrl.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUrl.Location = New System.Drawing.Point(0, 0)
        Me.pnlUrl.Name = "pnlUrl"
        Me.pnlUrl.Size = New System.Drawing.Size(686, 56)
        Me.pnlUrl.TabIndex = 70
        '
        'cmdContratoTipo
        '
        Me.cmdContratoTipo.ImageIndex = 0
        Me.cmdContratoTipo.ImageList = Me.ImageList1
        Me.cmdContratoTipo.Location = New System.Drawing.Point(636, 6)
        Me.cmdContratoTipo.Name = "cmdContratoTipo"
        Me.cmdContratoTipo.Size = New System.Drawing.Size(21, 21)
        Me.cmdContratoTipo.TabIndex = 72
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(3, "clock_run.ico")
        Me.ImageList1.Images.SetKeyName(4, "xTareas.ico")
        '
        'lblDocContratoLocal
        '
        Me.lblDocContratoLocal.Location = New System.Drawing.Point(7, 34)
        Me.lblDocContratoLocal.Name = "lblDocContratoLocal"
        Me.lblDocContratoLocal.Size = New System.Drawing.Size(94, 13)
        Me.lblDocContratoLocal.TabIndex = 131
        Me.lblDocContratoLocal.Text = "Contrato Venta"
        '
        'txtDocContratoLocal
        '
        Me.TryDataBinding(Me.txtDocContratoLocal, New System.Windows.Forms.Binding("Text", Me, "DocContratoLocal", True))
        Me.txtDocContratoLocal.DisabledBackColor = System.Drawing.Color.White
        Me.txtDocContratoLocal.Location = New System.Drawing.Point(115, 30)
        Me.txtDocContratoLocal.Name = "txtDocContratoLocal"
        Me.txtDocContratoLocal.Size = New System.Drawing.Size(517, 21)
        Me.txtDocContratoLocal.TabIndex = 74
        '
        'cmdContratoVentaWord
        '
        Me.cmdContratoVentaWord.ImageIndex = 1
        Me.cmdContratoVentaWord.ImageList = Me.ImageList1
        Me.cmdContratoVentaWord.Location = New System.Drawing.Point(660, 30)
        Me.cmdContratoVentaWord.Name = "cmdContratoVentaWord"
        Me.cmdContratoVentaWord.Size = New System.Drawing.Size(21, 21)
        Me.cmdContratoVentaWord.TabIndex = 76
        '
        'cmdContratoTipoWord
        '
        Me.cmdContratoTipoWord.ImageIndex = 1
        Me.cmdContratoTipoWord.ImageList = Me.ImageList1
        Me.cmdContratoTipoWord.Location = New System.Drawing.Point(660, 6)
        Me.cmdContratoTipoWord.Name = "cmdContratoTipoWord"
        Me.cmdContratoTipoWord.Size = New System.Drawing.Size(21, 21)
        Me.cmdContratoTipoWord.TabIndex = 73
        '
        'cmdContratoVenta
        '
        Me.cmdContratoVenta.ImageIndex = 0
        Me.cmdContratoVenta.ImageList = Me.ImageList1
        Me.cmdContratoVenta.Location = New System.Drawing.Point(636, 30)
        Me.cmdContratoVenta.Name = "cmdContratoVenta"
        Me.cmdContratoVenta.Size = New System.Drawing.Size(21, 21)
        Me.cmdContratoVenta.TabIndex = 75
        '
        'lblURLContratoTipo
        '
        Me.lblURLContratoTipo.Location = New System.Drawing.Point(7, 10)
        Me.lblURLContratoTipo.Name = "lblURLContratoTipo"
        Me.lblURLContratoTipo.Size = New System.Drawing.Size(111, 13)
        Me.lblURLContratoTipo.TabIndex = 132
        Me.lblURLContratoTipo.Text = "URL Contrato Tipo"
        '
        'txtURLContratoTipo
        '
        Me.TryDataBinding(Me.txtURLContratoTipo, New System.Windows.Forms.Binding("Text", Me, "URLContratoTipo", True))
        Me.txtURLContratoTipo.DisabledBackColor = System.Drawing.Color.White
        Me.txtURLContratoTipo.Location = New System.Drawing.Point(115, 6)
        Me.txtURLContratoTipo.Name = "txtURLContratoTipo"
        Me.txtURLContratoTipo.Size = New System.Drawing.Size(517, 21)
        Me.txtURLContratoTipo.TabIndex = 71
        '
        'TabPageVinculos
        '
        Me.TabPageVinculos.Controls.Add(Me.FraGarajes)
        Me.TabPageVinculos.Controls.Add(Me.FraTrasteros)
        Me.TabPageVinculos.Key = "Vinculos"
        Me.TabPageVinculos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageVinculos.Name = "TabPageVinculos"
        Me.TabPageVinculos.Size = New System.Drawing.Size(686, 369)
        Me.TabPageVinculos.TabStop = True
        Me.TabPageVinculos.Text = "Trasteros/Garajes vinculados"
        '
        'FraGarajes
        '
        Me.FraGarajes.Controls.Add(Me.lblLetraGaraje)
        Me.FraGarajes.Controls.Add(Me.txtLetraGaraje1)
        Me.FraGarajes.Controls.Add(Me.txtLetraGaraje2)
        Me.FraGarajes.Controls.Add(Me.AdvIDGaraje2)
        Me.FraGarajes.Controls.Add(Me.AdvIDGaraje1)
        Me.FraGarajes.Controls.Add(Me.lblPisoGaraje)
        Me.FraGarajes.Controls.Add(Me.lblImpVtaGaraje)
        Me.FraGarajes.Controls.Add(Me.lblSupGaraje)
        Me.FraGarajes.Controls.Add(Me.lblSupUtilGaraje)
        Me.FraGarajes.Controls.Add(Me.lblEdificioGaraje)
        Me.FraGarajes.Controls.Add(Me.lblIdGaraje1)
        Me.FraGarajes.Controls.Add(Me.ulDescGaraje1)
        Me.FraGarajes.Controls.Add(Me.lblIdGaraje2)
        Me.FraGarajes.Controls.Add(Me.ulDescGaraje2)
        Me.FraGarajes.Controls.Add(Me.txtPisoGaraje1)
        Me.FraGarajes.Controls.Add(Me.txtPisoGaraje2)
        Me.FraGarajes.Controls.Add(Me.txtImpVtaGaraje1)
        Me.FraGarajes.Controls.Add(Me.txtImpVtaGaraje2)
        Me.FraGarajes.Controls.Add(Me.txtSupGaraje1)
        Me.FraGarajes.Controls.Add(Me.txtSupGarage2)
        Me.FraGarajes.Controls.Add(Me.txtSupUtilGarage1)
        Me.FraGarajes.Controls.Add(Me.txtSupUtilGarage2)
        Me.FraGarajes.Controls.Add(Me.txtEdificioGaraje2)
        Me.FraGarajes.Controls.Add(Me.txtEdificioGaraje1)
        Me.FraGarajes.Location = New System.Drawing.Point(0, 182)
        Me.FraGarajes.Name = "FraGarajes"
        Me.FraGarajes.Size = New System.Drawing.Size(684, 114)
        Me.FraGarajes.TabIndex = 93
        Me.FraGarajes.TabStop = False
        Me.FraGarajes.Text = "Vinculación de Garajes"
        '
        'lblLetraGaraje
        '
        Me.lblLetraGaraje.AutoSize = False
        Me.lblLetraGaraje.Location = New System.Drawing.Point(406, 21)
        Me.lblLetraGaraje.Name = "lblLetraGaraje"
        Me.lblLetraGaraje.Size = New System.Drawing.Size(41, 17)
        Me.lblLetraGaraje.TabIndex = 118
        Me.lblLetraGaraje.Text = "Letra"
        Me.lblLetraGaraje.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtLetraGaraje1
        '
        Me.TryDataBinding(Me.txtLetraGaraje1, New System.Windows.Forms.Binding("Text", Me.AdvIDGaraje1, "Letra", True))
        Me.txtLetraGaraje1.DisabledBackColor = System.Drawing.Color.White
        Me.txtLetraGaraje1.Enabled = False
        Me.txtLetraGaraje1.Location = New System.Drawing.Point(406, 43)
        Me.txtLetraGaraje1.Name = "txtLetraGaraje1"
        Me.txtLetraGaraje1.Size = New System.Drawing.Size(41, 21)
        Me.txtLetraGaraje1.TabIndex = 117
        Me.txtLetraGaraje1.TabStop = False
        Me.txtLetraGaraje1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        '
        'txtLetraGaraje2
        '
        Me.TryDataBinding(Me.txtLetraGaraje2, New System.Windows.Forms.Binding("Text", Me.AdvIDGaraje2, "Letra", True))
        Me.txtLetraGaraje2.DisabledBackColor = System.Drawing.Color.White
        Me.txtLetraGaraje2.Enabled = False
        Me.txtLetraGaraje2.Location = New System.Drawing.Point(406, 68)
        Me.txtLetraGaraje2.Name = "txtLetraGaraje2"
        Me.txtLetraGaraje2.Size = New System.Drawing.Size(41, 21)
        Me.txtLetraGaraje2.TabIndex = 116
        Me.txtLetraGaraje2.TabStop = False
        Me.txtLetraGaraje2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        '
        'AdvIDGaraje2
        '
        Me.TryDataBinding(Me.AdvIDGaraje2, New System.Windows.Forms.Binding("Text", Me, "IDGaraje2", True))
        Me.AdvIDGaraje2.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDGaraje2.EntityName = "ObraPromoLocal"
        Me.AdvIDGaraje2.Location = New System.Drawing.Point(73, 68)
        Me.AdvIDGaraje2.Name = "AdvIDGaraje2"
        Me.AdvIDGaraje2.PrimaryDataFields = "IDGaraje2"
        Me.AdvIDGaraje2.SecondaryDataFields = "IDLocal"
        Me.AdvIDGaraje2.Size = New System.Drawing.Size(59, 23)
        Me.AdvIDGaraje2.TabIndex = 95
        '
        'AdvIDGaraje1
        '
        Me.TryDataBinding(Me.AdvIDGaraje1, New System.Windows.Forms.Binding("Text", Me, "IDGaraje1", True))
        Me.AdvIDGaraje1.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDGaraje1.EntityName = "ObraPromoLocal"
        Me.AdvIDGaraje1.Location = New System.Drawing.Point(73, 41)
        Me.AdvIDGaraje1.Name = "AdvIDGaraje1"
        Me.AdvIDGaraje1.PrimaryDataFields = "IDGaraje1"
        Me.AdvIDGaraje1.SecondaryDataFields = "IDLocal"
        Me.AdvIDGaraje1.Size = New System.Drawing.Size(59, 23)
        Me.AdvIDGaraje1.TabIndex = 94
        '
        'lblPisoGaraje
        '
        Me.lblPisoGaraje.AutoSize = False
        Me.lblPisoGaraje.Location = New System.Drawing.Point(360, 21)
        Me.lblPisoGaraje.Name = "lblPisoGaraje"
        Me.lblPisoGaraje.Size = New System.Drawing.Size(41, 17)
        Me.lblPisoGaraje.TabIndex = 111
        Me.lblPisoGaraje.Text = "Piso"
        Me.lblPisoGaraje.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblImpVtaGaraje
        '
        Me.lblImpVtaGaraje.AutoSize = False
        Me.lblImpVtaGaraje.Location = New System.Drawing.Point(452, 21)
        Me.lblImpVtaGaraje.Name = "lblImpVtaGaraje"
        Me.lblImpVtaGaraje.Size = New System.Drawing.Size(89, 17)
        Me.lblImpVtaGaraje.TabIndex = 112
        Me.lblImpVtaGaraje.Text = "Imp. Venta"
        Me.lblImpVtaGaraje.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSupGaraje
        '
        Me.lblSupGaraje.AutoSize = False
        Me.lblSupGaraje.Location = New System.Drawing.Point(546, 21)
        Me.lblSupGaraje.Name = "lblSupGaraje"
        Me.lblSupGaraje.Size = New System.Drawing.Size(63, 17)
        Me.lblSupGaraje.TabIndex = 113
        Me.lblSupGaraje.Text = "Superficie"
        Me.lblSupGaraje.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSupUtilGaraje
        '
        Me.lblSupUtilGaraje.AutoSize = False
        Me.lblSupUtilGaraje.Location = New System.Drawing.Point(614, 18)
        Me.lblSupUtilGaraje.Name = "lblSupUtilGaraje"
        Me.lblSupUtilGaraje.Size = New System.Drawing.Size(63, 21)
        Me.lblSupUtilGaraje.TabIndex = 114
        Me.lblSupUtilGaraje.Text = "Sup. Util"
        Me.lblSupUtilGaraje.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEdificioGaraje
        '
        Me.lblEdificioGaraje.AutoSize = False
        Me.lblEdificioGaraje.Location = New System.Drawing.Point(292, 21)
        Me.lblEdificioGaraje.Name = "lblEdificioGaraje"
        Me.lblEdificioGaraje.Size = New System.Drawing.Size(56, 17)
        Me.lblEdificioGaraje.TabIndex = 115
        Me.lblEdificioGaraje.Text = "Edificio"
        Me.lblEdificioGaraje.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblIdGaraje1
        '
        Me.lblIdGaraje1.Location = New System.Drawing.Point(5, 46)
        Me.lblIdGaraje1.Name = "lblIdGaraje1"
        Me.lblIdGaraje1.Size = New System.Drawing.Size(57, 13)
        Me.lblIdGaraje1.TabIndex = 0
        Me.lblIdGaraje1.Text = "Garaje 1"
        '
        'ulDescGaraje1
        '
        Me.TryDataBinding(Me.ulDescGaraje1, New System.Windows.Forms.Binding("Text", Me.AdvIDGaraje1, "DescLocal", True))
        Me.ulDescGaraje1.Location = New System.Drawing.Point(137, 41)
        Me.ulDescGaraje1.Name = "ulDescGaraje1"
        Me.ulDescGaraje1.Size = New System.Drawing.Size(150, 23)
        Me.ulDescGaraje1.TabIndex = 1
        '
        'lblIdGaraje2
        '
        Me.lblIdGaraje2.Location = New System.Drawing.Point(5, 73)
        Me.lblIdGaraje2.Name = "lblIdGaraje2"
        Me.lblIdGaraje2.Size = New System.Drawing.Size(57, 13)
        Me.lblIdGaraje2.TabIndex = 85
        Me.lblIdGaraje2.Text = "Garaje 2"
        '
        'ulDescGaraje2
        '
        Me.TryDataBinding(Me.ulDescGaraje2, New System.Windows.Forms.Binding("Text", Me.AdvIDGaraje2, "DescLocal", True))
        Me.ulDescGaraje2.Location = New System.Drawing.Point(137, 68)
        Me.ulDescGaraje2.Name = "ulDescGaraje2"
        Me.ulDescGaraje2.Size = New System.Drawing.Size(150, 23)
        Me.ulDescGaraje2.TabIndex = 86
        '
        'txtPisoGaraje1
        '
        Me.TryDataBinding(Me.txtPisoGaraje1, New System.Windows.Forms.Binding("Text", Me.AdvIDGaraje1, "Piso", True))
        Me.txtPisoGaraje1.DisabledBackColor = System.Drawing.Color.White
        Me.txtPisoGaraje1.Enabled = False
        Me.txtPisoGaraje1.Location = New System.Drawing.Point(360, 43)
        Me.txtPisoGaraje1.Name = "txtPisoGaraje1"
        Me.txtPisoGaraje1.Size = New System.Drawing.Size(41, 21)
        Me.txtPisoGaraje1.TabIndex = 110
        Me.txtPisoGaraje1.TabStop = False
        Me.txtPisoGaraje1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        '
        'txtPisoGaraje2
        '
        Me.TryDataBinding(Me.txtPisoGaraje2, New System.Windows.Forms.Binding("Text", Me.AdvIDGaraje2, "Piso", True))
        Me.txtPisoGaraje2.DisabledBackColor = System.Drawing.Color.White
        Me.txtPisoGaraje2.Enabled = False
        Me.txtPisoGaraje2.Location = New System.Drawing.Point(360, 68)
        Me.txtPisoGaraje2.Name = "txtPisoGaraje2"
        Me.txtPisoGaraje2.Size = New System.Drawing.Size(41, 21)
        Me.txtPisoGaraje2.TabIndex = 109
        Me.txtPisoGaraje2.TabStop = False
        Me.txtPisoGaraje2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        '
        'txtImpVtaGaraje1
        '
        Me.TryDataBinding(Me.txtImpVtaGaraje1, New System.Windows.Forms.Binding("Value", Me.AdvIDGaraje1, "ImpVentaA", True))
        Me.txtImpVtaGaraje1.DisabledBackColor = System.Drawing.Color.White
        Me.txtImpVtaGaraje1.Enabled = False
        Me.txtImpVtaGaraje1.Location = New System.Drawing.Point(452, 43)
        Me.txtImpVtaGaraje1.Name = "txtImpVtaGaraje1"
        Me.txtImpVtaGaraje1.Size = New System.Drawing.Size(89, 21)
        Me.txtImpVtaGaraje1.TabIndex = 106
        Me.txtImpVtaGaraje1.TabStop = False
        '
        'txtImpVtaGaraje2
        '
        Me.TryDataBinding(Me.txtImpVtaGaraje2, New System.Windows.Forms.Binding("Value", Me.AdvIDGaraje2, "ImpVentaA", True))
        Me.txtImpVtaGaraje2.DisabledBackColor = System.Drawing.Color.White
        Me.txtImpVtaGaraje2.Enabled = False
        Me.txtImpVtaGaraje2.Location = New System.Drawing.Point(452, 68)
        Me.txtImpVtaGaraje2.Name = "txtImpVtaGaraje2"
        Me.txtImpVtaGaraje2.Size = New System.Drawing.Size(89, 21)
        Me.txtImpVtaGaraje2.TabIndex = 105
        Me.txtImpVtaGaraje2.TabStop = False
        '
        'txtSupGaraje1
        '
        Me.TryDataBinding(Me.txtSupGaraje1, New System.Windows.Forms.Binding("Value", Me.AdvIDGaraje1, "SuperficieTrastero", True))
        Me.txtSupGaraje1.DisabledBackColor = System.Drawing.Color.White
        Me.txtSupGaraje1.Enabled = False
        Me.txtSupGaraje1.Location = New System.Drawing.Point(546, 43)
        Me.txtSupGaraje1.Name = "txtSupGaraje1"
        Me.txtSupGaraje1.Size = New System.Drawing.Size(63, 21)
        Me.txtSupGaraje1.TabIndex = 104
        Me.txtSupGaraje1.TabStop = False
        '
        'txtSupGarage2
        '
        Me.TryDataBinding(Me.txtSupGarage2, New System.Windows.Forms.Binding("Value", Me.AdvIDGaraje2, "SuperficieTrastero", True))
        Me.txtSupGarage2.DisabledBackColor = System.Drawing.Color.White
        Me.txtSupGarage2.Enabled = False
        Me.txtSupGarage2.Location = New System.Drawing.Point(546, 68)
        Me.txtSupGarage2.Name = "txtSupGarage2"
        Me.txtSupGarage2.Size = New System.Drawing.Size(63, 21)
        Me.txtSupGarage2.TabIndex = 103
        Me.txtSupGarage2.TabStop = False
        '
        'txtSupUtilGarage1
        '
        Me.TryDataBinding(Me.txtSupUtilGarage1, New System.Windows.Forms.Binding("Value", Me.AdvIDGaraje1, "SuperficieTrasteroUtil", True))
        Me.txtSupUtilGarage1.DisabledBackColor = System.Drawing.Color.White
        Me.txtSupUtilGarage1.Enabled = False
        Me.txtSupUtilGarage1.Location = New System.Drawing.Point(614, 43)
        Me.txtSupUtilGarage1.Name = "txtSupUtilGarage1"
        Me.txtSupUtilGarage1.Size = New System.Drawing.Size(63, 21)
        Me.txtSupUtilGarage1.TabIndex = 102
        Me.txtSupUtilGarage1.TabStop = False
        '
        'txtSupUtilGarage2
        '
        Me.TryDataBinding(Me.txtSupUtilGarage2, New System.Windows.Forms.Binding("Value", Me.AdvIDGaraje2, "SuperficieTrasteroUtil", True))
        Me.txtSupUtilGarage2.DisabledBackColor = System.Drawing.Color.White
        Me.txtSupUtilGarage2.Enabled = False
        Me.txtSupUtilGarage2.Location = New System.Drawing.Point(614, 68)
        Me.txtSupUtilGarage2.Name = "txtSupUtilGarage2"
        Me.txtSupUtilGarage2.Size = New System.Drawing.Size(63, 21)
        Me.txtSupUtilGarage2.TabIndex = 101
        Me.txtSupUtilGarage2.TabStop = False
        '
        'txtEdificioGaraje2
        '
        Me.TryDataBinding(Me.txtEdificioGaraje2, New System.Windows.Forms.Binding("Text", Me.AdvIDGaraje2, "Edificio", True))
        Me.txtEdificioGaraje2.DisabledBackColor = System.Drawing.Color.White
        Me.txtEdificioGaraje2.Enabled = False
        Me.txtEdificioGaraje2.Location = New System.Drawing.Point(292, 68)
        Me.txtEdificioGaraje2.Name = "txtEdificioGaraje2"
        Me.txtEdificioGaraje2.Size = New System.Drawing.Size(62, 21)
        Me.txtEdificioGaraje2.TabIndex = 100
        Me.txtEdificioGaraje2.TabStop = False
        '
        'txtEdificioGaraje1
        '
        Me.TryDataBinding(Me.txtEdificioGaraje1, New System.Windows.Forms.Binding("Text", Me.AdvIDGaraje1, "Edificio", True))
        Me.txtEdificioGaraje1.DisabledBackColor = System.Drawing.Color.White
        Me.txtEdificioGaraje1.Enabled = False
        Me.txtEdificioGaraje1.Location = New System.Drawing.Point(292, 43)
        Me.txtEdificioGaraje1.Name = "txtEdificioGaraje1"
        Me.txtEdificioGaraje1.Size = New System.Drawing.Size(62, 21)
        Me.txtEdificioGaraje1.TabIndex = 99
        Me.txtEdificioGaraje1.TabStop = False
        '
        'FraTrasteros
        '
        Me.FraTrasteros.Controls.Add(Me.lblLetraTrastero)
        Me.FraTrasteros.Controls.Add(Me.txtLetraTrastero1)
        Me.FraTrasteros.Controls.Add(Me.txtLetraTrastero2)
        Me.FraTrasteros.Controls.Add(Me.AdvIDTrastero2)
        Me.FraTrasteros.Controls.Add(Me.AdvIDTrastero1)
        Me.FraTrasteros.Controls.Add(Me.lblIdTrastero2)
        Me.FraTrasteros.Controls.Add(Me.ulDescTrastero2)
        Me.FraTrasteros.Controls.Add(Me.lblPisoTrastero)
        Me.FraTrasteros.Controls.Add(Me.txtPisoTrastero1)
        Me.FraTrasteros.Controls.Add(Me.txtPisoTrastero2)
        Me.FraTrasteros.Controls.Add(Me.lblImpVtaTrastero)
        Me.FraTrasteros.Controls.Add(Me.txtImpVtaTrastero1)
        Me.FraTrasteros.Controls.Add(Me.txtImpVtaTrastero2)
        Me.FraTrasteros.Controls.Add(Me.lblSupTrastero)
        Me.FraTrasteros.Controls.Add(Me.txtSupTrastero1)
        Me.FraTrasteros.Controls.Add(Me.txtSupTrastero2)
        Me.FraTrasteros.Controls.Add(Me.lblSupUtilTrastero)
        Me.FraTrasteros.Controls.Add(Me.txtSupUtilTrastero1)
        Me.FraTrasteros.Controls.Add(Me.txtSupUtilTrastero2)
        Me.FraTrasteros.Controls.Add(Me.txtEdificioTrastero2)
        Me.FraTrasteros.Controls.Add(Me.lblEdificioTrastero)
        Me.FraTrasteros.Controls.Add(Me.txtEdificioTrastero1)
        Me.FraTrasteros.Controls.Add(Me.lblIdTrastero1)
        Me.FraTrasteros.Controls.Add(Me.ulDescTrastero1)
        Me.FraTrasteros.Location = New System.Drawing.Point(0, 60)
        Me.FraTrasteros.Name = "FraTrasteros"
        Me.FraTrasteros.Size = New System.Drawing.Size(684, 104)
        Me.FraTrasteros.TabIndex = 90
        Me.FraTrasteros.TabStop = False
        Me.FraTrasteros.Text = "Vinculación de Trasteros"
        '
        'lblLetraTrastero
        '
        Me.lblLetraTrastero.AutoSize = False
        Me.lblLetraTrastero.Location = New System.Drawing.Point(406, 21)
        Me.lblLetraTrastero.Name = "lblLetraTrastero"
        Me.lblLetraTrastero.Size = New System.Drawing.Size(41, 17)
        Me.lblLetraTrastero.TabIndex = 105
        Me.lblLetraTrastero.Text = "Letra"
        Me.lblLetraTrastero.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtLetraTrastero1
        '
        Me.TryDataBinding(Me.txtLetraTrastero1, New System.Windows.Forms.Binding("Text", Me.AdvIDTrastero1, "Letra", True))
        Me.txtLetraTrastero1.DisabledBackColor = System.Drawing.Color.White
        Me.txtLetraTrastero1.Enabled = False
        Me.txtLetraTrastero1.Location = New System.Drawing.Point(406, 43)
        Me.txtLetraTrastero1.Name = "txtLetraTrastero1"
        Me.txtLetraTrastero1.Size = New System.Drawing.Size(41, 21)
        Me.txtLetraTrastero1.TabIndex = 107
        Me.txtLetraTrastero1.TabStop = False
        Me.txtLetraTrastero1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        '
        'txtLetraTrastero2
        '
        Me.TryDataBinding(Me.txtLetraTrastero2, New System.Windows.Forms.Binding("Text", Me.AdvIDTrastero2, "Letra", True))
        Me.txtLetraTrastero2.DisabledBackColor = System.Drawing.Color.White
        Me.txtLetraTrastero2.Enabled = False
        Me.txtLetraTrastero2.Location = New System.Drawing.Point(406, 68)
        Me.txtLetraTrastero2.Name = "txtLetraTrastero2"
        Me.txtLetraTrastero2.Size = New System.Drawing.Size(41, 21)
        Me.txtLetraTrastero2.TabIndex = 106
        Me.txtLetraTrastero2.TabStop = False
        Me.txtLetraTrastero2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        '
        'AdvIDTrastero2
        '
        Me.TryDataBinding(Me.AdvIDTrastero2, New System.Windows.Forms.Binding("Text", Me, "IDTrastero2", True))
        Me.AdvIDTrastero2.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTrastero2.EntityName = "ObraPromoLocal"
        Me.AdvIDTrastero2.Location = New System.Drawing.Point(73, 68)
        Me.AdvIDTrastero2.Name = "AdvIDTrastero2"
        Me.AdvIDTrastero2.PrimaryDataFields = "IDTrastero2"
        Me.AdvIDTrastero2.SecondaryDataFields = "IDLocal"
        Me.AdvIDTrastero2.Size = New System.Drawing.Size(59, 23)
        Me.AdvIDTrastero2.TabIndex = 92
        '
        'AdvIDTrastero1
        '
        Me.TryDataBinding(Me.AdvIDTrastero1, New System.Windows.Forms.Binding("Text", Me, "IDTrastero1", True))
        Me.AdvIDTrastero1.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTrastero1.EntityName = "ObraPromoLocal"
        Me.AdvIDTrastero1.Location = New System.Drawing.Point(73, 41)
        Me.AdvIDTrastero1.Name = "AdvIDTrastero1"
        Me.AdvIDTrastero1.PrimaryDataFields = "IDTrastero1"
        Me.AdvIDTrastero1.SecondaryDataFields = "IDLocal"
        Me.AdvIDTrastero1.Size = New System.Drawing.Size(59, 23)
        Me.AdvIDTrastero1.TabIndex = 91
        '
        'lblIdTrastero2
        '
        Me.lblIdTrastero2.Location = New System.Drawing.Point(5, 73)
        Me.lblIdTrastero2.Name = "lblIdTrastero2"
        Me.lblIdTrastero2.Size = New System.Drawing.Size(66, 13)
        Me.lblIdTrastero2.TabIndex = 0
        Me.lblIdTrastero2.Text = "Trastero 2"
        '
        'ulDescTrastero2
        '
        Me.TryDataBinding(Me.ulDescTrastero2, New System.Windows.Forms.Binding("Text", Me.AdvIDTrastero2, "DescLocal", True))
        Me.ulDescTrastero2.Location = New System.Drawing.Point(137, 68)
        Me.ulDescTrastero2.Name = "ulDescTrastero2"
        Me.ulDescTrastero2.Size = New System.Drawing.Size(150, 23)
        Me.ulDescTrastero2.TabIndex = 1
        '
        'lblPisoTrastero
        '
        Me.lblPisoTrastero.AutoSize = False
        Me.lblPisoTrastero.Location = New System.Drawing.Point(360, 21)
        Me.lblPisoTrastero.Name = "lblPisoTrastero"
        Me.lblPisoTrastero.Size = New System.Drawing.Size(41, 17)
        Me.lblPisoTrastero.TabIndex = 84
        Me.lblPisoTrastero.Text = "Piso"
        Me.lblPisoTrastero.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtPisoTrastero1
        '
        Me.TryDataBinding(Me.txtPisoTrastero1, New System.Windows.Forms.Binding("Text", Me.AdvIDTrastero1, "Piso", True))
        Me.txtPisoTrastero1.DisabledBackColor = System.Drawing.Color.White
        Me.txtPisoTrastero1.Enabled = False
        Me.txtPisoTrastero1.Location = New System.Drawing.Point(360, 43)
        Me.txtPisoTrastero1.Name = "txtPisoTrastero1"
        Me.txtPisoTrastero1.Size = New System.Drawing.Size(41, 21)
        Me.txtPisoTrastero1.TabIndex = 97
        Me.txtPisoTrastero1.TabStop = False
        Me.txtPisoTrastero1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        '
        'txtPisoTrastero2
        '
        Me.TryDataBinding(Me.txtPisoTrastero2, New System.Windows.Forms.Binding("Text", Me.AdvIDTrastero2, "Piso", True))
        Me.txtPisoTrastero2.DisabledBackColor = System.Drawing.Color.White
        Me.txtPisoTrastero2.Enabled = False
        Me.txtPisoTrastero2.Location = New System.Drawing.Point(360, 68)
        Me.txtPisoTrastero2.Name = "txtPisoTrastero2"
        Me.txtPisoTrastero2.Size = New System.Drawing.Size(41, 21)
        Me.txtPisoTrastero2.TabIndex = 96
        Me.txtPisoTrastero2.TabStop = False
        Me.txtPisoTrastero2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        '
        'lblImpVtaTrastero
        '
        Me.lblImpVtaTrastero.AutoSize = False
        Me.lblImpVtaTrastero.Location = New System.Drawing.Point(452, 21)
        Me.lblImpVtaTrastero.Name = "lblImpVtaTrastero"
        Me.lblImpVtaTrastero.Size = New System.Drawing.Size(89, 17)
        Me.lblImpVtaTrastero.TabIndex = 99
        Me.lblImpVtaTrastero.Text = "Imp. Venta"
        Me.lblImpVtaTrastero.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtImpVtaTrastero1
        '
        Me.TryDataBinding(Me.txtImpVtaTrastero1, New System.Windows.Forms.Binding("Value", Me.AdvIDTrastero1, "ImpVentaA", True))
        Me.txtImpVtaTrastero1.DisabledBackColor = System.Drawing.Color.White
        Me.txtImpVtaTrastero1.Enabled = False
        Me.txtImpVtaTrastero1.Location = New System.Drawing.Point(452, 43)
        Me.txtImpVtaTrastero1.Name = "txtImpVtaTrastero1"
        Me.txtImpVtaTrastero1.Size = New System.Drawing.Size(89, 21)
        Me.txtImpVtaTrastero1.TabIndex = 93
        Me.txtImpVtaTrastero1.TabStop = False
        '
        'txtImpVtaTrastero2
        '
        Me.TryDataBinding(Me.txtImpVtaTrastero2, New System.Windows.Forms.Binding("Value", Me.AdvIDTrastero2, "ImpVentaA", True))
        Me.txtImpVtaTrastero2.DisabledBackColor = System.Drawing.Color.White
        Me.txtImpVtaTrastero2.Enabled = False
        Me.txtImpVtaTrastero2.Location = New System.Drawing.Point(452, 68)
        Me.txtImpVtaTrastero2.Name = "txtImpVtaTrastero2"
        Me.txtImpVtaTrastero2.Size = New System.Drawing.Size(89, 21)
        Me.txtImpVtaTrastero2.TabIndex = 92
        Me.txtImpVtaTrastero2.TabStop = False
        '
        'lblSupTrastero
        '
        Me.lblSupTrastero.AutoSize = False
        Me.lblSupTrastero.Location = New System.Drawing.Point(546, 21)
        Me.lblSupTrastero.Name = "lblSupTrastero"
        Me.lblSupTrastero.Size = New System.Drawing.Size(63, 17)
        Me.lblSupTrastero.TabIndex = 100
        Me.lblSupTrastero.Text = "Superficie"
        Me.lblSupTrastero.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSupTrastero1
        '
        Me.TryDataBinding(Me.txtSupTrastero1, New System.Windows.Forms.Binding("Value", Me.AdvIDTrastero1, "SuperficieTrastero", True))
        Me.txtSupTrastero1.DisabledBackColor = System.Drawing.Color.White
        Me.txtSupTrastero1.Enabled = False
        Me.txtSupTrastero1.Location = New System.Drawing.Point(546, 43)
        Me.txtSupTrastero1.Name = "txtSupTrastero1"
        Me.txtSupTrastero1.Size = New System.Drawing.Size(63, 21)
        Me.txtSupTrastero1.TabIndex = 91
        Me.txtSupTrastero1.TabStop = False
        '
        'txtSupTrastero2
        '
        Me.TryDataBinding(Me.txtSupTrastero2, New System.Windows.Forms.Binding("Value", Me.AdvIDTrastero2, "SuperficieTrastero", True))
        Me.txtSupTrastero2.DisabledBackColor = System.Drawing.Color.White
        Me.txtSupTrastero2.Enabled = False
        Me.txtSupTrastero2.Location = New System.Drawing.Point(546, 68)
        Me.txtSupTrastero2.Name = "txtSupTrastero2"
        Me.txtSupTrastero2.Size = New System.Drawing.Size(63, 21)
        Me.txtSupTrastero2.TabIndex = 90
        Me.txtSupTrastero2.TabStop = False
        '
        'lblSupUtilTrastero
        '
        Me.lblSupUtilTrastero.AutoSize = False
        Me.lblSupUtilTrastero.Location = New System.Drawing.Point(614, 18)
        Me.lblSupUtilTrastero.Name = "lblSupUtilTrastero"
        Me.lblSupUtilTrastero.Size = New System.Drawing.Size(63, 21)
        Me.lblSupUtilTrastero.TabIndex = 101
        Me.lblSupUtilTrastero.Text = "Sup. Util"
        Me.lblSupUtilTrastero.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSupUtilTrastero1
        '
        Me.TryDataBinding(Me.txtSupUtilTrastero1, New System.Windows.Forms.Binding("Value", Me.AdvIDTrastero1, "SuperficieTrasteroUtil", True))
        Me.txtSupUtilTrastero1.DisabledBackColor = System.Drawing.Color.White
        Me.txtSupUtilTrastero1.Enabled = False
        Me.txtSupUtilTrastero1.Location = New System.Drawing.Point(614, 43)
        Me.txtSupUtilTrastero1.Name = "txtSupUtilTrastero1"
        Me.txtSupUtilTrastero1.Size = New System.Drawing.Size(63, 21)
        Me.txtSupUtilTrastero1.TabIndex = 89
        Me.txtSupUtilTrastero1.TabStop = False
        '
        'txtSupUtilTrastero2
        '
        Me.TryDataBinding(Me.txtSupUtilTrastero2, New System.Windows.Forms.Binding("Value", Me.AdvIDTrastero2, "SuperficieTrasteroUtil", True))
        Me.txtSupUtilTrastero2.DisabledBackColor = System.Drawing.Color.White
    End Sub

End Class
