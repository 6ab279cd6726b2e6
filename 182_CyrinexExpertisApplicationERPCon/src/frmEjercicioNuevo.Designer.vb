<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEjercicioNuevo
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

    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEjercicioConsolidadoModelo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcbxFechaApunte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxCambioAplicado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblnbxImporteBanco As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIDEjercicioConsolidado As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cbxEjercicioModelo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxIDMoneda As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvAñoAnterior As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIdArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxEjercicioConsolidadoModelo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcbxFechaApunte = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxCambioAplicado = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblnbxImporteBanco = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtIDEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtIDEjercicioConsolidado = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.cbxEjercicioModelo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.cbxIDMoneda = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvAñoAnterior = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbAceptar)
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 384)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(625, 40)
        Me.Panel1.TabIndex = 37
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(251, 8)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(89, 25)
        Me.cmbAceptar.TabIndex = 9
        Me.cmbAceptar.Text = "Aceptar"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.Location = New System.Drawing.Point(347, 8)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(89, 25)
        Me.cmbCancelar.TabIndex = 10
        Me.cmbCancelar.Text = "Cancelar"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(21, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Ejercicio anterior"
        '
        'lblIdArticulo
        '
        Me.lblIdArticulo.Location = New System.Drawing.Point(294, 67)
        Me.lblIdArticulo.Name = "lblIdArticulo"
        Me.lblIdArticulo.Size = New System.Drawing.Size(184, 13)
        Me.lblIdArticulo.TabIndex = 39
        Me.lblIdArticulo.Text = "Ejercicio consolidación anterior"
        '
        'cbxEjercicioConsolidadoModelo
        '
        Me.cbxEjercicioConsolidadoModelo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEjercicioConsolidadoModelo.DisplayField = "IDEjercicio"
        Me.cbxEjercicioConsolidadoModelo.EntityName = "ConsolidaEjercicio"
        Me.cbxEjercicioConsolidadoModelo.Location = New System.Drawing.Point(484, 62)
        Me.cbxEjercicioConsolidadoModelo.Name = "cbxEjercicioConsolidadoModelo"
        Me.cbxEjercicioConsolidadoModelo.SecondaryDataFields = "IDEjercicio"
        Me.cbxEjercicioConsolidadoModelo.Size = New System.Drawing.Size(108, 23)
        Me.cbxEjercicioConsolidadoModelo.TabIndex = 2
        Me.cbxEjercicioConsolidadoModelo.ViewName = "tbConsolidaEjercicio"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(21, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Ejercicio nuevo"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(294, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(174, 13)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Ejercicio consolidación nuevo"
        '
        'lblcbxFechaApunte
        '
        Me.lblcbxFechaApunte.Location = New System.Drawing.Point(155, 176)
        Me.lblcbxFechaApunte.Name = "lblcbxFechaApunte"
        Me.lblcbxFechaApunte.Size = New System.Drawing.Size(80, 13)
        Me.lblcbxFechaApunte.TabIndex = 47
        Me.lblcbxFechaApunte.Tag = "IdRec=4771;"
        Me.lblcbxFechaApunte.Text = "Fecha Desde"
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(251, 176)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaDesde.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(155, 203)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 49
        Me.Label4.Tag = "IdRec=4771;"
        Me.Label4.Text = "Fecha Hasta"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(251, 203)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaHasta.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(102, 266)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 13)
        Me.Label5.TabIndex = 51
        Me.Label5.Tag = "IdRec=4771;"
        Me.Label5.Text = "Moneda para consolidar"
        '
        'nbxCambioAplicado
        '
        Me.nbxCambioAplicado.DisabledBackColor = System.Drawing.Color.White
        Me.nbxCambioAplicado.Location = New System.Drawing.Point(251, 303)
        Me.nbxCambioAplicado.Name = "nbxCambioAplicado"
        Me.nbxCambioAplicado.Size = New System.Drawing.Size(105, 21)
        Me.nbxCambioAplicado.TabIndex = 8
        '
        'lblnbxImporteBanco
        '
        Me.lblnbxImporteBanco.Location = New System.Drawing.Point(102, 311)
        Me.lblnbxImporteBanco.Name = "lblnbxImporteBanco"
        Me.lblnbxImporteBanco.Size = New System.Drawing.Size(103, 13)
        Me.lblnbxImporteBanco.TabIndex = 53
        Me.lblnbxImporteBanco.Tag = "IdRec=47475;"
        Me.lblnbxImporteBanco.Text = "Cambio Aplicado"
        '
        'txtIDEjercicio
        '
        Me.txtIDEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDEjercicio.Location = New System.Drawing.Point(134, 104)
        Me.txtIDEjercicio.Name = "txtIDEjercicio"
        Me.txtIDEjercicio.Size = New System.Drawing.Size(104, 21)
        Me.txtIDEjercicio.TabIndex = 3
        '
        'txtIDEjercicioConsolidado
        '
        Me.txtIDEjercicioConsolidado.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDEjercicioConsolidado.Location = New System.Drawing.Point(484, 104)
        Me.txtIDEjercicioConsolidado.Name = "txtIDEjercicioConsolidado"
        Me.txtIDEjercicioConsolidado.Size = New System.Drawing.Size(104, 21)
        Me.txtIDEjercicioConsolidado.TabIndex = 4
        '
        'cbxEjercicioModelo
        '
        Me.cbxEjercicioModelo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEjercicioModelo.DisplayField = "IDEjercicio"
        Me.cbxEjercicioModelo.EntityName = "EjercicioContable"
        Me.cbxEjercicioModelo.Location = New System.Drawing.Point(134, 62)
        Me.cbxEjercicioModelo.Name = "cbxEjercicioModelo"
        Me.cbxEjercicioModelo.SecondaryDataFields = "IDEjercicio"
        Me.cbxEjercicioModelo.Size = New System.Drawing.Size(108, 23)
        Me.cbxEjercicioModelo.TabIndex = 1
        Me.cbxEjercicioModelo.ViewName = "tbMaestroEjercicio"
        '
        'cbxIDMoneda
        '
        Me.cbxIDMoneda.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDMoneda.DisplayField = "IDMoneda"
        Me.cbxIDMoneda.EntityName = "Moneda"
        Me.cbxIDMoneda.Location = New System.Drawing.Point(251, 261)
        Me.cbxIDMoneda.Name = "cbxIDMoneda"
        Me.cbxIDMoneda.SecondaryDataFields = "IDMoneda"
        Me.cbxIDMoneda.Size = New System.Drawing.Size(108, 23)
        Me.cbxIDMoneda.TabIndex = 7
        Me.cbxIDMoneda.ViewName = "tbMaestroMoneda"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(138, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "Año anterior"
        '
        'AdvAñoAnterior
        '
        Me.AdvAñoAnterior.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAñoAnterior.DisplayField = "Año"
        Me.AdvAñoAnterior.EntityName = "ConsolidaEjercicio"
        Me.AdvAñoAnterior.Location = New System.Drawing.Point(328, 12)
        Me.AdvAñoAnterior.Name = "AdvAñoAnterior"
        Me.AdvAñoAnterior.SecondaryDataFields = "IDEjercicio"
        Me.AdvAñoAnterior.Size = New System.Drawing.Size(108, 23)
        Me.AdvAñoAnterior.TabIndex = 54
        Me.AdvAñoAnterior.ViewName = "tbConsolidaEjercicio"
        '
        'frmEjercicioNuevo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(625, 424)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.AdvAñoAnterior)
        Me.Controls.Add(Me.cbxIDMoneda)
        Me.Controls.Add(Me.txtIDEjercicioConsolidado)
        Me.Controls.Add(Me.txtIDEjercicio)
        Me.Controls.Add(Me.nbxCambioAplicado)
        Me.Controls.Add(Me.lblnbxImporteBanco)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cbxFechaHasta)
        Me.Controls.Add(Me.lblcbxFechaApunte)
        Me.Controls.Add(Me.cbxFechaDesde)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbxEjercicioModelo)
        Me.Controls.Add(Me.lblIdArticulo)
        Me.Controls.Add(Me.cbxEjercicioConsolidadoModelo)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmEjercicioNuevo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generar nuevo ejercicio"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
