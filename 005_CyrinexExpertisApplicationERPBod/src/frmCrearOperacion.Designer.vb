<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCrearOperacion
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
        Dim cbxTipoOperacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCrearOperacion))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.BtnPropuestaPlanificada = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnPropuestaReal = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FraMain = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.pnlInfo = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblOrigen = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTipoDestino = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTipoOrigen = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDestino = New Cyrinex.Expertis.Engine.UI.Label()
        Me.pnlOFs = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.nbxCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblQOperacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaOperacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaOperacion = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblTipoOperacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxTipoOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.PnlButtons.suspendlayout()
        Me.FraMain.SuspendLayout()
        Me.pnlInfo.suspendlayout()
        Me.pnlOFs.suspendlayout()
        CType(Me.cbxTipoOperacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnPropuestaPlanificada)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnPropuestaReal)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 131)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(613, 53)
        Me.PnlButtons.TabIndex = 7
        '
        'BtnPropuestaPlanificada
        '
        Me.BtnPropuestaPlanificada.Location = New System.Drawing.Point(12, 9)
        Me.BtnPropuestaPlanificada.Name = "BtnPropuestaPlanificada"
        Me.BtnPropuestaPlanificada.Size = New System.Drawing.Size(122, 35)
        Me.BtnPropuestaPlanificada.TabIndex = 0
        Me.BtnPropuestaPlanificada.Text = "Propuesta Planificada"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(496, 9)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(105, 35)
        Me.BtnCancelar.TabIndex = 2
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnPropuestaReal
        '
        Me.BtnPropuestaReal.Location = New System.Drawing.Point(142, 9)
        Me.BtnPropuestaReal.Name = "BtnPropuestaReal"
        Me.BtnPropuestaReal.Size = New System.Drawing.Size(122, 35)
        Me.BtnPropuestaReal.TabIndex = 1
        Me.BtnPropuestaReal.Text = "Propuesta Real"
        '
        'FraMain
        '
        Me.FraMain.Controls.Add(Me.pnlInfo)
        Me.FraMain.Controls.Add(Me.pnlOFs)
        Me.FraMain.Controls.Add(Me.lblFechaOperacion)
        Me.FraMain.Controls.Add(Me.cbxFechaOperacion)
        Me.FraMain.Controls.Add(Me.lblTipoOperacion)
        Me.FraMain.Controls.Add(Me.cbxTipoOperacion)
        Me.FraMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMain.Location = New System.Drawing.Point(0, 0)
        Me.FraMain.Name = "FraMain"
        Me.FraMain.Size = New System.Drawing.Size(613, 131)
        Me.FraMain.TabIndex = 8
        Me.FraMain.TabStop = False
        Me.FraMain.Text = "Introduzca la información para crear una operación"
        '
        'pnlInfo
        '
        Me.pnlInfo.Controls.Add(Me.lblOrigen)
        Me.pnlInfo.Controls.Add(Me.lblTipoDestino)
        Me.pnlInfo.Controls.Add(Me.lblTipoOrigen)
        Me.pnlInfo.Controls.Add(Me.lblDestino)
        Me.pnlInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlInfo.Location = New System.Drawing.Point(3, 47)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(607, 51)
        Me.pnlInfo.TabIndex = 22
        '
        'lblOrigen
        '
        Me.lblOrigen.Location = New System.Drawing.Point(49, 8)
        Me.lblOrigen.Name = "lblOrigen"
        Me.lblOrigen.Size = New System.Drawing.Size(54, 13)
        Me.lblOrigen.TabIndex = 18
        Me.lblOrigen.Tag = "Origen: "
        Me.lblOrigen.Text = "Origen: "
        '
        'lblTipoDestino
        '
        Me.lblTipoDestino.Location = New System.Drawing.Point(303, 32)
        Me.lblTipoDestino.Name = "lblTipoDestino"
        Me.lblTipoDestino.Size = New System.Drawing.Size(87, 13)
        Me.lblTipoDestino.TabIndex = 21
        Me.lblTipoDestino.Tag = "Tipo Destino: "
        Me.lblTipoDestino.Text = "Tipo Destino: "
        '
        'lblTipoOrigen
        '
        Me.lblTipoOrigen.Location = New System.Drawing.Point(49, 32)
        Me.lblTipoOrigen.Name = "lblTipoOrigen"
        Me.lblTipoOrigen.Size = New System.Drawing.Size(82, 13)
        Me.lblTipoOrigen.TabIndex = 20
        Me.lblTipoOrigen.Tag = "Tipo Origen: "
        Me.lblTipoOrigen.Text = "Tipo Origen: "
        '
        'lblDestino
        '
        Me.lblDestino.Location = New System.Drawing.Point(303, 8)
        Me.lblDestino.Name = "lblDestino"
        Me.lblDestino.Size = New System.Drawing.Size(59, 13)
        Me.lblDestino.TabIndex = 19
        Me.lblDestino.Tag = "Destino: "
        Me.lblDestino.Text = "Destino: "
        '
        'pnlOFs
        '
        Me.pnlOFs.Controls.Add(Me.nbxCantidad)
        Me.pnlOFs.Controls.Add(Me.lblQOperacion)
        Me.pnlOFs.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlOFs.Location = New System.Drawing.Point(3, 98)
        Me.pnlOFs.Name = "pnlOFs"
        Me.pnlOFs.Size = New System.Drawing.Size(607, 30)
        Me.pnlOFs.TabIndex = 24
        Me.pnlOFs.Visible = False
        '
        'nbxCantidad
        '
        Me.nbxCantidad.DisabledBackColor = System.Drawing.Color.White
        Me.nbxCantidad.Location = New System.Drawing.Point(476, 6)
        Me.nbxCantidad.Name = "nbxCantidad"
        Me.nbxCantidad.Size = New System.Drawing.Size(121, 21)
        Me.nbxCantidad.TabIndex = 18
        '
        'lblQOperacion
        '
        Me.lblQOperacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQOperacion.Location = New System.Drawing.Point(399, 10)
        Me.lblQOperacion.Name = "lblQOperacion"
        Me.lblQOperacion.Size = New System.Drawing.Size(58, 13)
        Me.lblQOperacion.TabIndex = 17
        Me.lblQOperacion.Text = "Cantidad"
        '
        'lblFechaOperacion
        '
        Me.lblFechaOperacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFechaOperacion.Location = New System.Drawing.Point(376, 24)
        Me.lblFechaOperacion.Name = "lblFechaOperacion"
        Me.lblFechaOperacion.Size = New System.Drawing.Size(64, 13)
        Me.lblFechaOperacion.TabIndex = 15
        Me.lblFechaOperacion.Text = "Fecha Op."
        '
        'cbxFechaOperacion
        '
        Me.cbxFechaOperacion.DateFormat = CType(3, Janus.Windows.CalendarCombo.DateFormat)
        Me.cbxFechaOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaOperacion.Location = New System.Drawing.Point(450, 20)
        Me.cbxFechaOperacion.Name = "cbxFechaOperacion"
        Me.cbxFechaOperacion.Size = New System.Drawing.Size(151, 21)
        Me.cbxFechaOperacion.TabIndex = 1
        '
        'lblTipoOperacion
        '
        Me.lblTipoOperacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTipoOperacion.Location = New System.Drawing.Point(13, 24)
        Me.lblTipoOperacion.Name = "lblTipoOperacion"
        Me.lblTipoOperacion.Size = New System.Drawing.Size(93, 13)
        Me.lblTipoOperacion.TabIndex = 12
        Me.lblTipoOperacion.Text = "Tipo Operación"
        '
        'cbxTipoOperacion
        '
        Me.cbxTipoOperacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cbxTipoOperacion_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoOperacion_DesignTimeLayout.LayoutString")
        Me.cbxTipoOperacion.DesignTimeLayout = cbxTipoOperacion_DesignTimeLayout
        Me.cbxTipoOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoOperacion.DisplayMember = "DescTipoOperacion"
        Me.cbxTipoOperacion.Location = New System.Drawing.Point(117, 20)
        Me.cbxTipoOperacion.Name = "cbxTipoOperacion"
        Me.cbxTipoOperacion.SelectedIndex = -1
        Me.cbxTipoOperacion.SelectedItem = Nothing
        Me.cbxTipoOperacion.Size = New System.Drawing.Size(248, 21)
        Me.cbxTipoOperacion.TabIndex = 0
        Me.cbxTipoOperacion.ValueMember = "IDTipoOperacion"
        '
        'frmCrearOperacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(613, 184)
        Me.Controls.Add(Me.FraMain)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmCrearOperacion"
        Me.Text = "Información Operación"
        Me.PnlButtons.ResumeLayout(False)
        Me.FraMain.ResumeLayout(False)
        Me.FraMain.PerformLayout()
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlInfo.PerformLayout()
        Me.pnlOFs.ResumeLayout(False)
        Me.pnlOFs.PerformLayout()
        CType(Me.cbxTipoOperacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnPropuestaReal As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraMain As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaOperacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblTipoOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoOperacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTipoDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnPropuestaPlanificada As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents pnlInfo As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlOFs As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents nbxCantidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblQOperacion As Cyrinex.Expertis.Engine.UI.Label
End Class
