<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLanzarPlanifCompra
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CmdSalir = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdLanzar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ChkProgCompraInter = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkProgCompra = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkSolicitud = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkMantenimiento = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkLote = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkStockSeg = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkSencillo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkObras = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkProgVenta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkPedidosVenta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkOrdenesTerm = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkPedidosCompra = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkOrdenesInterm = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkOrdenesCompraInterm = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkPrevVenta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FrmOpcionesIntermedios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkNecCompra = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkNecInter = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FrmOpcionesTerminados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkNecPT = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.AdvPrevision = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblPlazoEntrega = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbPlazoEntrega = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.chkSolicitudesTransferenciaPT = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkSolicitudesTransferenciaCompra = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkSolicitudesTransferenciaInt = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FrmOpcionesIntermedios.SuspendLayout()
        Me.FrmOpcionesTerminados.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(386, 495)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(83, 23)
        Me.CmdSalir.TabIndex = 19
        Me.CmdSalir.Text = "Salir"
        '
        'CmdLanzar
        '
        Me.CmdLanzar.Location = New System.Drawing.Point(298, 495)
        Me.CmdLanzar.Name = "CmdLanzar"
        Me.CmdLanzar.Size = New System.Drawing.Size(83, 23)
        Me.CmdLanzar.TabIndex = 18
        Me.CmdLanzar.Text = "Lanzar"
        '
        'ChkProgCompraInter
        '
        Me.ChkProgCompraInter.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkProgCompraInter.CheckedValue = 1
        Me.ChkProgCompraInter.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkProgCompraInter.Location = New System.Drawing.Point(8, 182)
        Me.ChkProgCompraInter.Name = "ChkProgCompraInter"
        Me.ChkProgCompraInter.Size = New System.Drawing.Size(256, 21)
        Me.ChkProgCompraInter.TabIndex = 14
        Me.ChkProgCompraInter.Text = "Incluir Programas de Compra"
        Me.ChkProgCompraInter.UncheckedValue = 0
        '
        'ChkProgCompra
        '
        Me.ChkProgCompra.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkProgCompra.CheckedValue = 1
        Me.ChkProgCompra.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkProgCompra.Location = New System.Drawing.Point(8, 166)
        Me.ChkProgCompra.Name = "ChkProgCompra"
        Me.ChkProgCompra.Size = New System.Drawing.Size(256, 21)
        Me.ChkProgCompra.TabIndex = 8
        Me.ChkProgCompra.Text = "Incluir Programas de Compra (Comerc.)"
        Me.ChkProgCompra.UncheckedValue = 0
        '
        'ChkSolicitud
        '
        Me.ChkSolicitud.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkSolicitud.CheckedValue = 1
        Me.ChkSolicitud.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkSolicitud.Location = New System.Drawing.Point(8, 158)
        Me.ChkSolicitud.Name = "ChkSolicitud"
        Me.ChkSolicitud.Size = New System.Drawing.Size(256, 21)
        Me.ChkSolicitud.TabIndex = 13
        Me.ChkSolicitud.Text = "Incluir Solicitudes de Compra"
        Me.ChkSolicitud.UncheckedValue = 0
        '
        'ChkMantenimiento
        '
        Me.ChkMantenimiento.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkMantenimiento.CheckedValue = 1
        Me.ChkMantenimiento.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkMantenimiento.Location = New System.Drawing.Point(8, 134)
        Me.ChkMantenimiento.Name = "ChkMantenimiento"
        Me.ChkMantenimiento.Size = New System.Drawing.Size(256, 21)
        Me.ChkMantenimiento.TabIndex = 12
        Me.ChkMantenimiento.Text = "Incluir Mantenimiento"
        Me.ChkMantenimiento.UncheckedValue = 0
        '
        'ChkLote
        '
        Me.ChkLote.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkLote.CheckedValue = 1
        Me.ChkLote.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkLote.Location = New System.Drawing.Point(306, 415)
        Me.ChkLote.Name = "ChkLote"
        Me.ChkLote.Size = New System.Drawing.Size(150, 21)
        Me.ChkLote.TabIndex = 16
        Me.ChkLote.Text = "Lote"
        Me.ChkLote.UncheckedValue = 0
        '
        'ChkStockSeg
        '
        Me.ChkStockSeg.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkStockSeg.CheckedValue = 1
        Me.ChkStockSeg.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkStockSeg.Location = New System.Drawing.Point(306, 391)
        Me.ChkStockSeg.Name = "ChkStockSeg"
        Me.ChkStockSeg.Size = New System.Drawing.Size(150, 21)
        Me.ChkStockSeg.TabIndex = 15
        Me.ChkStockSeg.Text = "Stock de Seguridad"
        Me.ChkStockSeg.UncheckedValue = 0
        '
        'ChkSencillo
        '
        Me.ChkSencillo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkSencillo.CheckedValue = 1
        Me.ChkSencillo.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkSencillo.Location = New System.Drawing.Point(306, 439)
        Me.ChkSencillo.Name = "ChkSencillo"
        Me.ChkSencillo.Size = New System.Drawing.Size(150, 21)
        Me.ChkSencillo.TabIndex = 17
        Me.ChkSencillo.Text = "Sencillo"
        Me.ChkSencillo.UncheckedValue = 0
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(360, 94)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaHasta.TabIndex = 5
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(280, 94)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 22
        Me.LblFechaHasta.Tag = "IdRec=4633;"
        Me.LblFechaHasta.Text = "Fecha Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkObras
        '
        Me.ChkObras.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkObras.CheckedValue = 1
        Me.ChkObras.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkObras.Location = New System.Drawing.Point(8, 110)
        Me.ChkObras.Name = "ChkObras"
        Me.ChkObras.Size = New System.Drawing.Size(256, 21)
        Me.ChkObras.TabIndex = 11
        Me.ChkObras.Text = "Incluir Obras"
        Me.ChkObras.UncheckedValue = 0
        '
        'ChkProgVenta
        '
        Me.ChkProgVenta.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkProgVenta.CheckedValue = 1
        Me.ChkProgVenta.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkProgVenta.Location = New System.Drawing.Point(8, 40)
        Me.ChkProgVenta.Name = "ChkProgVenta"
        Me.ChkProgVenta.Size = New System.Drawing.Size(256, 21)
        Me.ChkProgVenta.TabIndex = 3
        Me.ChkProgVenta.Text = "Incluir Programas de Entrega"
        Me.ChkProgVenta.UncheckedValue = 0
        '
        'ChkPedidosVenta
        '
        Me.ChkPedidosVenta.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPedidosVenta.CheckedValue = 1
        Me.ChkPedidosVenta.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkPedidosVenta.Location = New System.Drawing.Point(8, 94)
        Me.ChkPedidosVenta.Name = "ChkPedidosVenta"
        Me.ChkPedidosVenta.Size = New System.Drawing.Size(256, 21)
        Me.ChkPedidosVenta.TabIndex = 4
        Me.ChkPedidosVenta.Text = "Incluir Pedidos de Venta"
        Me.ChkPedidosVenta.UncheckedValue = 0
        '
        'ChkOrdenesTerm
        '
        Me.ChkOrdenesTerm.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkOrdenesTerm.CheckedValue = 1
        Me.ChkOrdenesTerm.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkOrdenesTerm.Location = New System.Drawing.Point(8, 118)
        Me.ChkOrdenesTerm.Name = "ChkOrdenesTerm"
        Me.ChkOrdenesTerm.Size = New System.Drawing.Size(256, 21)
        Me.ChkOrdenesTerm.TabIndex = 6
        Me.ChkOrdenesTerm.Text = "Incluir Ordenes de Fabricación (PT)"
        Me.ChkOrdenesTerm.UncheckedValue = 0
        '
        'ChkPedidosCompra
        '
        Me.ChkPedidosCompra.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPedidosCompra.CheckedValue = 1
        Me.ChkPedidosCompra.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkPedidosCompra.Location = New System.Drawing.Point(8, 142)
        Me.ChkPedidosCompra.Name = "ChkPedidosCompra"
        Me.ChkPedidosCompra.Size = New System.Drawing.Size(256, 21)
        Me.ChkPedidosCompra.TabIndex = 7
        Me.ChkPedidosCompra.Text = "Incluir Pedidos de Compra (Comerc.)"
        Me.ChkPedidosCompra.UncheckedValue = 0
        '
        'ChkOrdenesInterm
        '
        Me.ChkOrdenesInterm.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkOrdenesInterm.CheckedValue = 1
        Me.ChkOrdenesInterm.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkOrdenesInterm.Location = New System.Drawing.Point(8, 16)
        Me.ChkOrdenesInterm.Name = "ChkOrdenesInterm"
        Me.ChkOrdenesInterm.Size = New System.Drawing.Size(256, 21)
        Me.ChkOrdenesInterm.TabIndex = 9
        Me.ChkOrdenesInterm.Text = "Incluir Ordenes de Fabricación"
        Me.ChkOrdenesInterm.UncheckedValue = 0
        '
        'ChkOrdenesCompraInterm
        '
        Me.ChkOrdenesCompraInterm.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkOrdenesCompraInterm.CheckedValue = 1
        Me.ChkOrdenesCompraInterm.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkOrdenesCompraInterm.Location = New System.Drawing.Point(8, 40)
        Me.ChkOrdenesCompraInterm.Name = "ChkOrdenesCompraInterm"
        Me.ChkOrdenesCompraInterm.Size = New System.Drawing.Size(256, 21)
        Me.ChkOrdenesCompraInterm.TabIndex = 10
        Me.ChkOrdenesCompraInterm.Text = "Incluir Ordenes de Compra"
        Me.ChkOrdenesCompraInterm.UncheckedValue = 0
        '
        'ChkPrevVenta
        '
        Me.ChkPrevVenta.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPrevVenta.CheckedValue = 1
        Me.ChkPrevVenta.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkPrevVenta.Location = New System.Drawing.Point(8, 16)
        Me.ChkPrevVenta.Name = "ChkPrevVenta"
        Me.ChkPrevVenta.Size = New System.Drawing.Size(256, 21)
        Me.ChkPrevVenta.TabIndex = 1
        Me.ChkPrevVenta.Text = "Incluir Previsiones de Venta"
        Me.ChkPrevVenta.UncheckedValue = 0
        '
        'FrmOpcionesIntermedios
        '
        Me.FrmOpcionesIntermedios.Controls.Add(Me.chkSolicitudesTransferenciaCompra)
        Me.FrmOpcionesIntermedios.Controls.Add(Me.chkSolicitudesTransferenciaInt)
        Me.FrmOpcionesIntermedios.Controls.Add(Me.chkNecCompra)
        Me.FrmOpcionesIntermedios.Controls.Add(Me.chkNecInter)
        Me.FrmOpcionesIntermedios.Controls.Add(Me.ChkOrdenesInterm)
        Me.FrmOpcionesIntermedios.Controls.Add(Me.ChkOrdenesCompraInterm)
        Me.FrmOpcionesIntermedios.Controls.Add(Me.ChkObras)
        Me.FrmOpcionesIntermedios.Controls.Add(Me.ChkMantenimiento)
        Me.FrmOpcionesIntermedios.Controls.Add(Me.ChkSolicitud)
        Me.FrmOpcionesIntermedios.Controls.Add(Me.ChkProgCompraInter)
        Me.FrmOpcionesIntermedios.Location = New System.Drawing.Point(8, 261)
        Me.FrmOpcionesIntermedios.Name = "FrmOpcionesIntermedios"
        Me.FrmOpcionesIntermedios.Size = New System.Drawing.Size(272, 258)
        Me.FrmOpcionesIntermedios.TabIndex = 8
        Me.FrmOpcionesIntermedios.TabStop = False
        Me.FrmOpcionesIntermedios.Tag = "IdRec=6847;"
        Me.FrmOpcionesIntermedios.Text = "Opciones para Intermedios"
        '
        'chkNecCompra
        '
        Me.chkNecCompra.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNecCompra.CheckedValue = 1
        Me.chkNecCompra.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkNecCompra.Location = New System.Drawing.Point(8, 88)
        Me.chkNecCompra.Name = "chkNecCompra"
        Me.chkNecCompra.Size = New System.Drawing.Size(256, 21)
        Me.chkNecCompra.TabIndex = 25
        Me.chkNecCompra.Text = "Incluir Necesidades de Almacén  (Comp)"
        Me.chkNecCompra.UncheckedValue = 0
        '
        'chkNecInter
        '
        Me.chkNecInter.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNecInter.CheckedValue = 1
        Me.chkNecInter.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkNecInter.Location = New System.Drawing.Point(8, 65)
        Me.chkNecInter.Name = "chkNecInter"
        Me.chkNecInter.Size = New System.Drawing.Size(256, 21)
        Me.chkNecInter.TabIndex = 24
        Me.chkNecInter.Text = "Incluir Necesidades de Almacén  (Fab)"
        Me.chkNecInter.UncheckedValue = 0
        '
        'FrmOpcionesTerminados
        '
        Me.FrmOpcionesTerminados.Controls.Add(Me.chkSolicitudesTransferenciaPT)
        Me.FrmOpcionesTerminados.Controls.Add(Me.chkNecPT)
        Me.FrmOpcionesTerminados.Controls.Add(Me.AdvPrevision)
        Me.FrmOpcionesTerminados.Controls.Add(Me.ChkPrevVenta)
        Me.FrmOpcionesTerminados.Controls.Add(Me.ChkProgVenta)
        Me.FrmOpcionesTerminados.Controls.Add(Me.ChkPedidosVenta)
        Me.FrmOpcionesTerminados.Controls.Add(Me.ChkOrdenesTerm)
        Me.FrmOpcionesTerminados.Controls.Add(Me.ChkPedidosCompra)
        Me.FrmOpcionesTerminados.Controls.Add(Me.ChkProgCompra)
        Me.FrmOpcionesTerminados.Controls.Add(Me.LblFechaHasta)
        Me.FrmOpcionesTerminados.Controls.Add(Me.ClbFechaHasta)
        Me.FrmOpcionesTerminados.Location = New System.Drawing.Point(8, 32)
        Me.FrmOpcionesTerminados.Name = "FrmOpcionesTerminados"
        Me.FrmOpcionesTerminados.Size = New System.Drawing.Size(461, 220)
        Me.FrmOpcionesTerminados.TabIndex = 1
        Me.FrmOpcionesTerminados.TabStop = False
        Me.FrmOpcionesTerminados.Tag = "IdRec=6848;"
        Me.FrmOpcionesTerminados.Text = "Opciones para Terminados"
        '
        'chkNecPT
        '
        Me.chkNecPT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNecPT.CheckedValue = 1
        Me.chkNecPT.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkNecPT.Location = New System.Drawing.Point(8, 67)
        Me.chkNecPT.Name = "chkNecPT"
        Me.chkNecPT.Size = New System.Drawing.Size(256, 21)
        Me.chkNecPT.TabIndex = 23
        Me.chkNecPT.Text = "Incluir Necesidades de Almacén  (PT)"
        Me.chkNecPT.UncheckedValue = 0
        '
        'AdvPrevision
        '
        Me.AdvPrevision.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPrevision.DisplayField = "IDPrevision"
        Me.AdvPrevision.EntityName = "PrevisionCabecera"
        Me.AdvPrevision.Location = New System.Drawing.Point(280, 16)
        Me.AdvPrevision.Name = "AdvPrevision"
        Me.AdvPrevision.SecondaryDataFields = "IDPrevision"
        Me.AdvPrevision.Size = New System.Drawing.Size(96, 23)
        Me.AdvPrevision.TabIndex = 2
        Me.AdvPrevision.ViewName = "tbPrevisionCabecera"
        '
        'LblPlazoEntrega
        '
        Me.LblPlazoEntrega.Location = New System.Drawing.Point(8, 8)
        Me.LblPlazoEntrega.Name = "LblPlazoEntrega"
        Me.LblPlazoEntrega.Size = New System.Drawing.Size(180, 13)
        Me.LblPlazoEntrega.TabIndex = 24
        Me.LblPlazoEntrega.Tag = "IdRec=6849;"
        Me.LblPlazoEntrega.Text = "Plazo Entrega al Cliente (PEC)"
        Me.LblPlazoEntrega.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbPlazoEntrega
        '
        Me.NtbPlazoEntrega.DecimalDigits = 0
        Me.NtbPlazoEntrega.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPlazoEntrega.Location = New System.Drawing.Point(192, 8)
        Me.NtbPlazoEntrega.Name = "NtbPlazoEntrega"
        Me.NtbPlazoEntrega.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbPlazoEntrega.Size = New System.Drawing.Size(64, 21)
        Me.NtbPlazoEntrega.TabIndex = 0
        '
        'chkSolicitudesTransferenciaPT
        '
        Me.chkSolicitudesTransferenciaPT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSolicitudesTransferenciaPT.CheckedValue = 1
        Me.chkSolicitudesTransferenciaPT.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkSolicitudesTransferenciaPT.Location = New System.Drawing.Point(8, 191)
        Me.chkSolicitudesTransferenciaPT.Name = "chkSolicitudesTransferenciaPT"
        Me.chkSolicitudesTransferenciaPT.Size = New System.Drawing.Size(256, 21)
        Me.chkSolicitudesTransferenciaPT.TabIndex = 24
        Me.chkSolicitudesTransferenciaPT.Text = "Incluir Solicitudes Transferencia P.T."
        Me.chkSolicitudesTransferenciaPT.UncheckedValue = 0
        '
        'chkSolicitudesTransferenciaCompra
        '
        Me.chkSolicitudesTransferenciaCompra.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSolicitudesTransferenciaCompra.CheckedValue = 1
        Me.chkSolicitudesTransferenciaCompra.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkSolicitudesTransferenciaCompra.Location = New System.Drawing.Point(8, 228)
        Me.chkSolicitudesTransferenciaCompra.Name = "chkSolicitudesTransferenciaCompra"
        Me.chkSolicitudesTransferenciaCompra.Size = New System.Drawing.Size(256, 21)
        Me.chkSolicitudesTransferenciaCompra.TabIndex = 27
        Me.chkSolicitudesTransferenciaCompra.Text = "Incluir Solicitudes Transferencia (Comp)"
        Me.chkSolicitudesTransferenciaCompra.UncheckedValue = 0
        '
        'chkSolicitudesTransferenciaInt
        '
        Me.chkSolicitudesTransferenciaInt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSolicitudesTransferenciaInt.CheckedValue = 1
        Me.chkSolicitudesTransferenciaInt.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkSolicitudesTransferenciaInt.Location = New System.Drawing.Point(8, 205)
        Me.chkSolicitudesTransferenciaInt.Name = "chkSolicitudesTransferenciaInt"
        Me.chkSolicitudesTransferenciaInt.Size = New System.Drawing.Size(256, 21)
        Me.chkSolicitudesTransferenciaInt.TabIndex = 26
        Me.chkSolicitudesTransferenciaInt.Text = "Incluir Solicitudes Transferencia (Fab)"
        Me.chkSolicitudesTransferenciaInt.UncheckedValue = 0
        '
        'frmLanzarPlanifCompra
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(477, 524)
        Me.Controls.Add(Me.NtbPlazoEntrega)
        Me.Controls.Add(Me.CmdSalir)
        Me.Controls.Add(Me.CmdLanzar)
        Me.Controls.Add(Me.ChkLote)
        Me.Controls.Add(Me.ChkStockSeg)
        Me.Controls.Add(Me.ChkSencillo)
        Me.Controls.Add(Me.FrmOpcionesIntermedios)
        Me.Controls.Add(Me.FrmOpcionesTerminados)
        Me.Controls.Add(Me.LblPlazoEntrega)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLanzarPlanifCompra"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lanzamiento de la Planificación de Compras"
        Me.FrmOpcionesIntermedios.ResumeLayout(False)
        Me.FrmOpcionesTerminados.ResumeLayout(False)
        Me.FrmOpcionesTerminados.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents CmdSalir As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdLanzar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ChkProgCompraInter As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkProgCompra As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkSolicitud As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkMantenimiento As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkLote As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkStockSeg As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkSencillo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkObras As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkProgVenta As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkPedidosVenta As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkOrdenesTerm As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkPedidosCompra As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkOrdenesInterm As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkOrdenesCompraInterm As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkPrevVenta As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FrmOpcionesIntermedios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmOpcionesTerminados As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblPlazoEntrega As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvPrevision As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents chkNecPT As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkNecCompra As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkNecInter As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkSolicitudesTransferenciaPT As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkSolicitudesTransferenciaCompra As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkSolicitudesTransferenciaInt As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents NtbPlazoEntrega As Cyrinex.Expertis.Engine.UI.NumericTextBox
#End Region
End Class
