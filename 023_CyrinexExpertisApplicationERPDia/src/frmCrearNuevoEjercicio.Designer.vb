Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCrearNuevoEjercicio
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FraMain = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.nbxCadenciaPeriodo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblCadenciaPeriodo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.rbtTributario = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.rbtEliminacion = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.rbtConsolidacion = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.rbtSiguiente = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.lblIDEjercicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtIDEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDescripcion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDescripcion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FraTop = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.pnlBottom.suspendlayout()
        Me.FraMain.SuspendLayout()
        Me.FraTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 267)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(498, 54)
        Me.pnlBottom.TabIndex = 0
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(267, 13)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(81, 29)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(147, 13)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(81, 29)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'FraMain
        '
        Me.FraMain.Controls.Add(Me.lblTexto)
        Me.FraMain.Controls.Add(Me.cbxFechaHasta)
        Me.FraMain.Controls.Add(Me.cbxFechaDesde)
        Me.FraMain.Controls.Add(Me.nbxCadenciaPeriodo)
        Me.FraMain.Controls.Add(Me.lblCadenciaPeriodo)
        Me.FraMain.Controls.Add(Me.lblFechaHasta)
        Me.FraMain.Controls.Add(Me.lblFechaDesde)
        Me.FraMain.Controls.Add(Me.rbtTributario)
        Me.FraMain.Controls.Add(Me.rbtEliminacion)
        Me.FraMain.Controls.Add(Me.rbtConsolidacion)
        Me.FraMain.Controls.Add(Me.rbtSiguiente)
        Me.FraMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMain.Location = New System.Drawing.Point(0, 85)
        Me.FraMain.Name = "FraMain"
        Me.FraMain.Size = New System.Drawing.Size(498, 182)
        Me.FraMain.TabIndex = 1
        Me.FraMain.TabStop = False
        Me.FraMain.Text = "Seleccione el Ejercicio que desea crear"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(378, 54)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaHasta.TabIndex = 9
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(378, 27)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaDesde.TabIndex = 8
        '
        'nbxCadenciaPeriodo
        '
        Me.nbxCadenciaPeriodo.DecimalDigits = 0
        Me.nbxCadenciaPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.nbxCadenciaPeriodo.Location = New System.Drawing.Point(428, 83)
        Me.nbxCadenciaPeriodo.Name = "nbxCadenciaPeriodo"
        Me.nbxCadenciaPeriodo.Size = New System.Drawing.Size(50, 21)
        Me.nbxCadenciaPeriodo.TabIndex = 7
        '
        'lblCadenciaPeriodo
        '
        Me.lblCadenciaPeriodo.Location = New System.Drawing.Point(292, 87)
        Me.lblCadenciaPeriodo.Name = "lblCadenciaPeriodo"
        Me.lblCadenciaPeriodo.Size = New System.Drawing.Size(100, 13)
        Me.lblCadenciaPeriodo.TabIndex = 6
        Me.lblCadenciaPeriodo.Text = "Tamaño Período"
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(292, 58)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaHasta.TabIndex = 5
        Me.lblFechaHasta.Text = "Fecha Hasta"
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(292, 31)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 4
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'rbtTributario
        '
        Me.rbtTributario.Location = New System.Drawing.Point(29, 116)
        Me.rbtTributario.Name = "rbtTributario"
        Me.rbtTributario.Size = New System.Drawing.Size(104, 23)
        Me.rbtTributario.TabIndex = 3
        Me.rbtTributario.Text = "Tributario"
        '
        'rbtEliminacion
        '
        Me.rbtEliminacion.Location = New System.Drawing.Point(29, 87)
        Me.rbtEliminacion.Name = "rbtEliminacion"
        Me.rbtEliminacion.Size = New System.Drawing.Size(104, 23)
        Me.rbtEliminacion.TabIndex = 2
        Me.rbtEliminacion.Text = "Eliminación"
        '
        'rbtConsolidacion
        '
        Me.rbtConsolidacion.Location = New System.Drawing.Point(29, 58)
        Me.rbtConsolidacion.Name = "rbtConsolidacion"
        Me.rbtConsolidacion.Size = New System.Drawing.Size(104, 23)
        Me.rbtConsolidacion.TabIndex = 1
        Me.rbtConsolidacion.Text = "Consolidación"
        '
        'rbtSiguiente
        '
        Me.rbtSiguiente.Checked = True
        Me.rbtSiguiente.Location = New System.Drawing.Point(29, 27)
        Me.rbtSiguiente.Name = "rbtSiguiente"
        Me.rbtSiguiente.Size = New System.Drawing.Size(104, 23)
        Me.rbtSiguiente.TabIndex = 0
        Me.rbtSiguiente.TabStop = True
        Me.rbtSiguiente.Text = "Siguiente"
        '
        'lblIDEjercicio
        '
        Me.lblIDEjercicio.Location = New System.Drawing.Point(22, 24)
        Me.lblIDEjercicio.Name = "lblIDEjercicio"
        Me.lblIDEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblIDEjercicio.TabIndex = 4
        Me.lblIDEjercicio.Text = "Ejercicio"
        '
        'txtIDEjercicio
        '
        Me.txtIDEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDEjercicio.Location = New System.Drawing.Point(97, 20)
        Me.txtIDEjercicio.Name = "txtIDEjercicio"
        Me.txtIDEjercicio.Size = New System.Drawing.Size(100, 21)
        Me.txtIDEjercicio.TabIndex = 5
        '
        'lblDescripcion
        '
        Me.lblDescripcion.Location = New System.Drawing.Point(22, 54)
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Size = New System.Drawing.Size(73, 13)
        Me.lblDescripcion.TabIndex = 6
        Me.lblDescripcion.Text = "Descripción"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescripcion.Location = New System.Drawing.Point(97, 50)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(384, 21)
        Me.txtDescripcion.TabIndex = 7
        '
        'FraTop
        '
        Me.FraTop.Controls.Add(Me.txtDescripcion)
        Me.FraTop.Controls.Add(Me.txtIDEjercicio)
        Me.FraTop.Controls.Add(Me.lblDescripcion)
        Me.FraTop.Controls.Add(Me.lblIDEjercicio)
        Me.FraTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraTop.Location = New System.Drawing.Point(0, 0)
        Me.FraTop.Name = "FraTop"
        Me.FraTop.Size = New System.Drawing.Size(498, 85)
        Me.FraTop.TabIndex = 2
        Me.FraTop.TabStop = False
        '
        'lblTexto
        '
        Me.lblTexto.Location = New System.Drawing.Point(6, 156)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(358, 13)
        Me.lblTexto.TabIndex = 10
        Me.lblTexto.Text = "NOTA: Se creará el Ejercicio, sus Períodos y el Plan Contable"
        '
        'frmCrearNuevoEjercicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(498, 321)
        Me.Controls.Add(Me.FraMain)
        Me.Controls.Add(Me.FraTop)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "frmCrearNuevoEjercicio"
        Me.Text = "Crear Nuevo Ejercicio"
        Me.pnlBottom.ResumeLayout(False)
        Me.FraMain.ResumeLayout(False)
        Me.FraMain.PerformLayout()
        Me.FraTop.ResumeLayout(False)
        Me.FraTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraMain As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtDescripcion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescripcion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblIDEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents rbtTributario As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtEliminacion As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtConsolidacion As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtSiguiente As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents nbxCadenciaPeriodo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblCadenciaPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraTop As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblTexto As Cyrinex.Expertis.Engine.UI.Label
End Class
End Namespace
