Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLanzarPlanifProduccion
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

    Friend WithEvents CmdSalir As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdLanzar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ChkObras As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkMantenimiento As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkLote As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkStockSeg As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkSencillo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkProgVenta As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkPedVenta As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkOrdenesTerm As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkOrdenesInterm As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkPrevVenta As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents AdvPrevision As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmOpcionesIntermedios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmOpcionesTerminados As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblPlazoEntrega As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbPlazoEntrega As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents chkNecPT As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkNecInter As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkSolicitudesTransferenciaInt As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkSolicitudesTransferenciaPT As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkPorcenRechazo As Cyrinex.Expertis.Engine.UI.CheckBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmdSalir = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdLanzar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkPorcenRechazo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkObras = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkMantenimiento = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkLote = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkStockSeg = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkSencillo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkProgVenta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkPedVenta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkOrdenesTerm = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkOrdenesInterm = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkPrevVenta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FrmOpcionesIntermedios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkNecInter = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FrmOpcionesTerminados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkNecPT = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.AdvPrevision = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblPlazoEntrega = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbPlazoEntrega = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.chkSolicitudesTransferenciaPT = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkSolicitudesTransferenciaInt = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FrmOpcionesIntermedios.SuspendLayout()
        Me.FrmOpcionesTerminados.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(365, 318)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(83, 23)
        Me.CmdSalir.TabIndex = 15
        Me.CmdSalir.Text = "Salir"
        '
        'CmdLanzar
        '
        Me.CmdLanzar.Location = New System.Drawing.Point(267, 318)
        Me.CmdLanzar.Name = "CmdLanzar"
        Me.CmdLanzar.Size = New System.Drawing.Size(83, 23)
        Me.CmdLanzar.TabIndex = 14
        Me.CmdLanzar.Text = "Lanzar"
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(344, 87)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaHasta.TabIndex = 5
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(256, 91)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 12
        Me.LblFechaHasta.Tag = "IdRec=4633;"
        Me.LblFechaHasta.Text = "Fecha Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkPorcenRechazo
        '
        Me.ChkPorcenRechazo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPorcenRechazo.CheckedValue = 1
        Me.ChkPorcenRechazo.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkPorcenRechazo.Location = New System.Drawing.Point(275, 276)
        Me.ChkPorcenRechazo.Name = "ChkPorcenRechazo"
        Me.ChkPorcenRechazo.Size = New System.Drawing.Size(160, 21)
        Me.ChkPorcenRechazo.TabIndex = 13
        Me.ChkPorcenRechazo.Text = "Porcentaje Rechazo"
        Me.ChkPorcenRechazo.UncheckedValue = 0
        '
        'ChkObras
        '
        Me.ChkObras.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkObras.CheckedValue = 1
        Me.ChkObras.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkObras.Location = New System.Drawing.Point(8, 64)
        Me.ChkObras.Name = "ChkObras"
        Me.ChkObras.Size = New System.Drawing.Size(240, 21)
        Me.ChkObras.TabIndex = 8
        Me.ChkObras.Text = "Incluir Obras"
        Me.ChkObras.UncheckedValue = 0
        '
        'ChkMantenimiento
        '
        Me.ChkMantenimiento.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkMantenimiento.CheckedValue = 1
        Me.ChkMantenimiento.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkMantenimiento.Location = New System.Drawing.Point(8, 88)
        Me.ChkMantenimiento.Name = "ChkMantenimiento"
        Me.ChkMantenimiento.Size = New System.Drawing.Size(240, 21)
        Me.ChkMantenimiento.TabIndex = 9
        Me.ChkMantenimiento.Text = "Incluir Mantenimiento"
        Me.ChkMantenimiento.UncheckedValue = 0
        '
        'ChkLote
        '
        Me.ChkLote.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkLote.CheckedValue = 1
        Me.ChkLote.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkLote.Location = New System.Drawing.Point(275, 228)
        Me.ChkLote.Name = "ChkLote"
        Me.ChkLote.Size = New System.Drawing.Size(160, 21)
        Me.ChkLote.TabIndex = 11
        Me.ChkLote.Text = "Lote"
        Me.ChkLote.UncheckedValue = 0
        '
        'ChkStockSeg
        '
        Me.ChkStockSeg.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkStockSeg.CheckedValue = 1
        Me.ChkStockSeg.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkStockSeg.Location = New System.Drawing.Point(275, 204)
        Me.ChkStockSeg.Name = "ChkStockSeg"
        Me.ChkStockSeg.Size = New System.Drawing.Size(160, 21)
        Me.ChkStockSeg.TabIndex = 10
        Me.ChkStockSeg.Text = "Stock de Seguridad"
        Me.ChkStockSeg.UncheckedValue = 0
        '
        'ChkSencillo
        '
        Me.ChkSencillo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkSencillo.CheckedValue = 1
        Me.ChkSencillo.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkSencillo.Location = New System.Drawing.Point(275, 252)
        Me.ChkSencillo.Name = "ChkSencillo"
        Me.ChkSencillo.Size = New System.Drawing.Size(160, 21)
        Me.ChkSencillo.TabIndex = 12
        Me.ChkSencillo.Text = "Sencillo"
        Me.ChkSencillo.UncheckedValue = 0
        '
        'ChkProgVenta
        '
        Me.ChkProgVenta.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkProgVenta.CheckedValue = 1
        Me.ChkProgVenta.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkProgVenta.Location = New System.Drawing.Point(8, 40)
        Me.ChkProgVenta.Name = "ChkProgVenta"
        Me.ChkProgVenta.Size = New System.Drawing.Size(240, 21)
        Me.ChkProgVenta.TabIndex = 3
        Me.ChkProgVenta.Text = "Incluir Programas de Venta"
        '
        'ChkPedVenta
        '
        Me.ChkPedVenta.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPedVenta.CheckedValue = 1
        Me.ChkPedVenta.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkPedVenta.Location = New System.Drawing.Point(8, 87)
        Me.ChkPedVenta.Name = "ChkPedVenta"
        Me.ChkPedVenta.Size = New System.Drawing.Size(240, 21)
        Me.ChkPedVenta.TabIndex = 4
        Me.ChkPedVenta.Text = "Incluir Pedidos de Venta"
        '
        'ChkOrdenesTerm
        '
        Me.ChkOrdenesTerm.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkOrdenesTerm.CheckedValue = 1
        Me.ChkOrdenesTerm.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkOrdenesTerm.Location = New System.Drawing.Point(8, 110)
        Me.ChkOrdenesTerm.Name = "ChkOrdenesTerm"
        Me.ChkOrdenesTerm.Size = New System.Drawing.Size(240, 21)
        Me.ChkOrdenesTerm.TabIndex = 6
        Me.ChkOrdenesTerm.Text = "Incluir Ordenes de Fabricación (PT)"
        '
        'ChkOrdenesInterm
        '
        Me.ChkOrdenesInterm.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkOrdenesInterm.CheckedValue = 1
        Me.ChkOrdenesInterm.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkOrdenesInterm.Location = New System.Drawing.Point(8, 16)
        Me.ChkOrdenesInterm.Name = "ChkOrdenesInterm"
        Me.ChkOrdenesInterm.Size = New System.Drawing.Size(240, 21)
        Me.ChkOrdenesInterm.TabIndex = 7
        Me.ChkOrdenesInterm.Text = "Incluir Ordenes de Fabricación"
        Me.ChkOrdenesInterm.UncheckedValue = 0
        '
        'ChkPrevVenta
        '
        Me.ChkPrevVenta.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPrevVenta.CheckedValue = 1
        Me.ChkPrevVenta.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ChkPrevVenta.Location = New System.Drawing.Point(8, 16)
        Me.ChkPrevVenta.Name = "ChkPrevVenta"
        Me.ChkPrevVenta.Size = New System.Drawing.Size(240, 21)
        Me.ChkPrevVenta.TabIndex = 1
        Me.ChkPrevVenta.Text = "Incluir Previsiones de Venta"
        '
        'FrmOpcionesIntermedios
        '
        Me.FrmOpcionesIntermedios.Controls.Add(Me.chkSolicitudesTransferenciaInt)
        Me.FrmOpcionesIntermedios.Controls.Add(Me.chkNecInter)
        Me.FrmOpcionesIntermedios.Controls.Add(Me.ChkOrdenesInterm)
        Me.FrmOpcionesIntermedios.Controls.Add(Me.ChkObras)
        Me.FrmOpcionesIntermedios.Controls.Add(Me.ChkMantenimiento)
        Me.FrmOpcionesIntermedios.Location = New System.Drawing.Point(2, 202)
        Me.FrmOpcionesIntermedios.Name = "FrmOpcionesIntermedios"
        Me.FrmOpcionesIntermedios.Size = New System.Drawing.Size(262, 140)
        Me.FrmOpcionesIntermedios.TabIndex = 7
        Me.FrmOpcionesIntermedios.TabStop = False
        Me.FrmOpcionesIntermedios.Tag = "IdRec=6847;"
        Me.FrmOpcionesIntermedios.Text = "Opciones para Intermedios"
        '
        'chkNecInter
        '
        Me.chkNecInter.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNecInter.CheckedValue = 1
        Me.chkNecInter.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkNecInter.Location = New System.Drawing.Point(8, 40)
        Me.chkNecInter.Name = "chkNecInter"
        Me.chkNecInter.Size = New System.Drawing.Size(240, 21)
        Me.chkNecInter.TabIndex = 10
        Me.chkNecInter.Text = "Incluir Necesidades Almacén (Fab.)"
        Me.chkNecInter.UncheckedValue = 0
        '
        'FrmOpcionesTerminados
        '
        Me.FrmOpcionesTerminados.Controls.Add(Me.chkSolicitudesTransferenciaPT)
        Me.FrmOpcionesTerminados.Controls.Add(Me.chkNecPT)
        Me.FrmOpcionesTerminados.Controls.Add(Me.AdvPrevision)
        Me.FrmOpcionesTerminados.Controls.Add(Me.ChkPrevVenta)
        Me.FrmOpcionesTerminados.Controls.Add(Me.ChkProgVenta)
        Me.FrmOpcionesTerminados.Controls.Add(Me.ChkPedVenta)
        Me.FrmOpcionesTerminados.Controls.Add(Me.ChkOrdenesTerm)
        Me.FrmOpcionesTerminados.Controls.Add(Me.LblFechaHasta)
        Me.FrmOpcionesTerminados.Controls.Add(Me.ClbFechaHasta)
        Me.FrmOpcionesTerminados.Location = New System.Drawing.Point(3, 32)
        Me.FrmOpcionesTerminados.Name = "FrmOpcionesTerminados"
        Me.FrmOpcionesTerminados.Size = New System.Drawing.Size(444, 164)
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
        Me.chkNecPT.Location = New System.Drawing.Point(8, 64)
        Me.chkNecPT.Name = "chkNecPT"
        Me.chkNecPT.Size = New System.Drawing.Size(240, 21)
        Me.chkNecPT.TabIndex = 13
        Me.chkNecPT.Text = "Incluir Necesidades Almacén para P.T."
        '
        'AdvPrevision
        '
        Me.AdvPrevision.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPrevision.EntityName = "PrevisionCabecera"
        Me.AdvPrevision.Location = New System.Drawing.Point(256, 16)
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
        Me.LblPlazoEntrega.TabIndex = 19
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
        Me.NtbPlazoEntrega.Size = New System.Drawing.Size(75, 21)
        Me.NtbPlazoEntrega.TabIndex = 0
        '
        'chkSolicitudesTransferenciaPT
        '
        Me.chkSolicitudesTransferenciaPT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSolicitudesTransferenciaPT.CheckedValue = 1
        Me.chkSolicitudesTransferenciaPT.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkSolicitudesTransferenciaPT.Location = New System.Drawing.Point(8, 133)
        Me.chkSolicitudesTransferenciaPT.Name = "chkSolicitudesTransferenciaPT"
        Me.chkSolicitudesTransferenciaPT.Size = New System.Drawing.Size(240, 21)
        Me.chkSolicitudesTransferenciaPT.TabIndex = 14
        Me.chkSolicitudesTransferenciaPT.Text = "Incluir Solicitudes Transferencia P.T."
        '
        'chkSolicitudesTransferenciaInt
        '
        Me.chkSolicitudesTransferenciaInt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSolicitudesTransferenciaInt.CheckedValue = 1
        Me.chkSolicitudesTransferenciaInt.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkSolicitudesTransferenciaInt.Location = New System.Drawing.Point(8, 112)
        Me.chkSolicitudesTransferenciaInt.Name = "chkSolicitudesTransferenciaInt"
        Me.chkSolicitudesTransferenciaInt.Size = New System.Drawing.Size(240, 21)
        Me.chkSolicitudesTransferenciaInt.TabIndex = 11
        Me.chkSolicitudesTransferenciaInt.Text = "Incluir Solicitudes Transferencia (Fab)"
        Me.chkSolicitudesTransferenciaInt.UncheckedValue = 0
        '
        'frmLanzarPlanifProduccion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(458, 349)
        Me.Controls.Add(Me.NtbPlazoEntrega)
        Me.Controls.Add(Me.CmdSalir)
        Me.Controls.Add(Me.CmdLanzar)
        Me.Controls.Add(Me.ChkPorcenRechazo)
        Me.Controls.Add(Me.ChkLote)
        Me.Controls.Add(Me.ChkStockSeg)
        Me.Controls.Add(Me.ChkSencillo)
        Me.Controls.Add(Me.FrmOpcionesIntermedios)
        Me.Controls.Add(Me.FrmOpcionesTerminados)
        Me.Controls.Add(Me.LblPlazoEntrega)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLanzarPlanifProduccion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lanzamiento de la Planificación de Producción"
        Me.FrmOpcionesIntermedios.ResumeLayout(False)
        Me.FrmOpcionesTerminados.ResumeLayout(False)
        Me.FrmOpcionesTerminados.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
