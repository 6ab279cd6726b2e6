<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCargarMovimientosSilicie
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
        Me.components = New System.ComponentModel.Container
        Dim GrdMovimientos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCargarMovimientosSilicie))
        Me.FrmMovimientos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdMovimientos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.frameParametros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtNIF = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNIF = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSYNOLOR = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblSYNOLOR = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblModelo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblDescModelo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDModelo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmMovimientos.SuspendLayout()
        CType(Me.GrdMovimientos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.suspendlayout()
        Me.frameParametros.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrmMovimientos
        '
        Me.FrmMovimientos.Controls.Add(Me.GrdMovimientos)
        Me.FrmMovimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmMovimientos.Location = New System.Drawing.Point(0, 107)
        Me.FrmMovimientos.Name = "FrmMovimientos"
        Me.FrmMovimientos.Size = New System.Drawing.Size(602, 287)
        Me.FrmMovimientos.TabIndex = 1
        Me.FrmMovimientos.TabStop = False
        Me.FrmMovimientos.Text = "Seleccione los tipos de movimiento..."
        '
        'GrdMovimientos
        '
        Me.GrdMovimientos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdMovimientos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        GrdMovimientos_DesignTimeLayout.LayoutString = resources.GetString("GrdMovimientos_DesignTimeLayout.LayoutString")
        Me.GrdMovimientos.DesignTimeLayout = GrdMovimientos_DesignTimeLayout
        Me.GrdMovimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdMovimientos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GrdMovimientos.EntityName = ""
        Me.GrdMovimientos.KeyField = "IDModelo;IDModeloTipoMovimiento"
        Me.GrdMovimientos.Location = New System.Drawing.Point(3, 17)
        Me.GrdMovimientos.Name = "GrdMovimientos"
        Me.GrdMovimientos.PrimaryDataFields = ""
        Me.GrdMovimientos.SecondaryDataFields = ""
        Me.GrdMovimientos.Size = New System.Drawing.Size(596, 267)
        Me.GrdMovimientos.TabIndex = 5
        Me.GrdMovimientos.TabStop = False
        Me.GrdMovimientos.ViewName = Nothing
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 394)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(602, 45)
        Me.PnlButtons.TabIndex = 2
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(314, 7)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(82, 31)
        Me.BtnCancelar.TabIndex = 1
        Me.BtnCancelar.Text = "Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(208, 7)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(82, 31)
        Me.BtnAceptar.TabIndex = 0
        Me.BtnAceptar.Text = "Aceptar"
        '
        'frameParametros
        '
        Me.frameParametros.Controls.Add(Me.txtNIF)
        Me.frameParametros.Controls.Add(Me.lblNIF)
        Me.frameParametros.Controls.Add(Me.txtSYNOLOR)
        Me.frameParametros.Controls.Add(Me.lblSYNOLOR)
        Me.frameParametros.Controls.Add(Me.lblModelo)
        Me.frameParametros.Controls.Add(Me.ulblDescModelo)
        Me.frameParametros.Controls.Add(Me.advIDModelo)
        Me.frameParametros.Controls.Add(Me.cbxFechaDesde)
        Me.frameParametros.Controls.Add(Me.cbxFechaHasta)
        Me.frameParametros.Controls.Add(Me.lblFechaDesde)
        Me.frameParametros.Controls.Add(Me.lblFechaHasta)
        Me.frameParametros.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameParametros.Location = New System.Drawing.Point(0, 0)
        Me.frameParametros.Name = "frameParametros"
        Me.frameParametros.Size = New System.Drawing.Size(602, 107)
        Me.frameParametros.TabIndex = 0
        Me.frameParametros.TabStop = False
        Me.frameParametros.Text = "Parámetros"
        '
        'txtNIF
        '
        Me.txtNIF.DisabledBackColor = System.Drawing.Color.White
        Me.txtNIF.Location = New System.Drawing.Point(103, 21)
        Me.txtNIF.Name = "txtNIF"
        Me.txtNIF.ReadOnly = True
        Me.txtNIF.Size = New System.Drawing.Size(96, 21)
        Me.txtNIF.TabIndex = 0
        Me.txtNIF.TabStop = False
        '
        'lblNIF
        '
        Me.lblNIF.Location = New System.Drawing.Point(18, 25)
        Me.lblNIF.Name = "lblNIF"
        Me.lblNIF.Size = New System.Drawing.Size(26, 13)
        Me.lblNIF.TabIndex = 80
        Me.lblNIF.Text = "NIF"
        '
        'txtSYNOLOR
        '
        Me.txtSYNOLOR.DisabledBackColor = System.Drawing.Color.White
        Me.txtSYNOLOR.Location = New System.Drawing.Point(300, 21)
        Me.txtSYNOLOR.Name = "txtSYNOLOR"
        Me.txtSYNOLOR.ReadOnly = True
        Me.txtSYNOLOR.Size = New System.Drawing.Size(290, 21)
        Me.txtSYNOLOR.TabIndex = 1
        Me.txtSYNOLOR.TabStop = False
        '
        'lblSYNOLOR
        '
        Me.lblSYNOLOR.Location = New System.Drawing.Point(215, 25)
        Me.lblSYNOLOR.Name = "lblSYNOLOR"
        Me.lblSYNOLOR.Size = New System.Drawing.Size(31, 13)
        Me.lblSYNOLOR.TabIndex = 78
        Me.lblSYNOLOR.Text = "SYNOLOR"
        '
        'lblModelo
        '
        Me.lblModelo.Location = New System.Drawing.Point(18, 53)
        Me.lblModelo.Name = "lblModelo"
        Me.lblModelo.Size = New System.Drawing.Size(47, 13)
        Me.lblModelo.TabIndex = 12
        Me.lblModelo.Text = "Modelo"
        '
        'ulblDescModelo
        '
        Me.ulblDescModelo.Location = New System.Drawing.Point(215, 49)
        Me.ulblDescModelo.Name = "ulblDescModelo"
        Me.ulblDescModelo.Size = New System.Drawing.Size(372, 21)
        Me.ulblDescModelo.TabIndex = 13
        Me.ulblDescModelo.UseMnemonic = False
        '
        'advIDModelo
        '
        Me.advIDModelo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescModelo", Me.ulblDescModelo)})
        Me.advIDModelo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDModelo.EntityName = "BdgModelo"
        Me.advIDModelo.Location = New System.Drawing.Point(103, 48)
        Me.advIDModelo.Name = "advIDModelo"
        Me.advIDModelo.PrimaryDataFields = "IDModelo"
        Me.advIDModelo.ReadOnly = True
        Me.advIDModelo.SecondaryDataFields = "IDModelo"
        Me.advIDModelo.Size = New System.Drawing.Size(96, 23)
        Me.advIDModelo.TabIndex = 2
        Me.advIDModelo.TabStop = False
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(103, 77)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaDesde.TabIndex = 3
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(300, 77)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaHasta.TabIndex = 4
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(18, 81)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(55, 13)
        Me.lblFechaDesde.TabIndex = 9
        Me.lblFechaDesde.Text = "F. Desde"
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(215, 81)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(51, 13)
        Me.lblFechaHasta.TabIndex = 10
        Me.lblFechaHasta.Text = "F. Hasta"
        '
        'frmCargarMovimientosSilicie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 439)
        Me.Controls.Add(Me.FrmMovimientos)
        Me.Controls.Add(Me.frameParametros)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCargarMovimientosSilicie"
        Me.Text = "Cargar Movimientos"
        Me.FrmMovimientos.ResumeLayout(False)
        CType(Me.GrdMovimientos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.frameParametros.ResumeLayout(False)
        Me.frameParametros.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmMovimientos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents GrdMovimientos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents frameParametros As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblModelo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulblDescModelo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDModelo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtNIF As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNIF As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSYNOLOR As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblSYNOLOR As Cyrinex.Expertis.Engine.UI.Label
End Class
