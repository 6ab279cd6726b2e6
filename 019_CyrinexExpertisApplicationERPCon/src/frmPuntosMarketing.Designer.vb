Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPuntosMarketing
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblPuntosUtilizables As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents txtPuntosUtilizables As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtPuntosCanjeados As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FrmDatosCliente As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtIDTarjeta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblIDTarjeta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCodCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmPuntos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents gridArticulosMarketing As Cyrinex.Expertis.Engine.UI.Grid
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPuntosMarketing))
        Me.gridArticulosMarketing = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Frame
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.txtPuntosCanjeados = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPuntosUtilizables = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPuntosUtilizables = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDatosCliente = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtIDTarjeta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIDTarjeta = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmPuntos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlTotales = New Cyrinex.Expertis.Engine.UI.Panel
        CType(Me.gridArticulosMarketing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.SuspendLayout()
        Me.FrmDatosCliente.SuspendLayout()
        Me.FrmPuntos.SuspendLayout()
        Me.PnlTotales.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridArticulosMarketing
        '
        Me.gridArticulosMarketing.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CCImportGRUPO", Nothing, "CCImportGRUPO")})
        Me.gridArticulosMarketing.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridArticulosMarketing.ColumnAutoResize = True
        GridEXLayout1.LayoutString = resources.GetString("gridArticulosMarketing_DesignTimeLayout.LayoutString")
        Me.gridArticulosMarketing.DesignTimeLayout = GridEXLayout1
        Me.gridArticulosMarketing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridArticulosMarketing.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.gridArticulosMarketing.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.gridArticulosMarketing.EntityName = "Articulo"
        Me.gridArticulosMarketing.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.gridArticulosMarketing.KeyField = "IdArticulo"
        Me.gridArticulosMarketing.Location = New System.Drawing.Point(3, 17)
        Me.gridArticulosMarketing.Name = "gridArticulosMarketing"
        Me.gridArticulosMarketing.PrimaryDataFields = Nothing
        Me.gridArticulosMarketing.SecondaryDataFields = Nothing
        Me.gridArticulosMarketing.Size = New System.Drawing.Size(560, 197)
        Me.gridArticulosMarketing.TabIndex = 5
        Me.gridArticulosMarketing.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.gridArticulosMarketing.ViewName = "vFrmArticuloFidelizacion"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.btnCancelar)
        Me.PnlButtons.Controls.Add(Me.btnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 352)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(566, 50)
        Me.PnlButtons.TabIndex = 7
        Me.PnlButtons.TabStop = False
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(287, 13)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(96, 31)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(183, 13)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(96, 31)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        '
        'txtPuntosCanjeados
        '
        Me.txtPuntosCanjeados.DisabledBackColor = System.Drawing.Color.White
        Me.txtPuntosCanjeados.Enabled = False
        Me.txtPuntosCanjeados.Location = New System.Drawing.Point(443, 40)
        Me.txtPuntosCanjeados.Name = "txtPuntosCanjeados"
        Me.txtPuntosCanjeados.Size = New System.Drawing.Size(112, 21)
        Me.txtPuntosCanjeados.TabIndex = 12
        '
        'txtPuntosUtilizables
        '
        Me.txtPuntosUtilizables.DisabledBackColor = System.Drawing.Color.White
        Me.txtPuntosUtilizables.Enabled = False
        Me.txtPuntosUtilizables.Location = New System.Drawing.Point(443, 5)
        Me.txtPuntosUtilizables.Name = "txtPuntosUtilizables"
        Me.txtPuntosUtilizables.Size = New System.Drawing.Size(112, 21)
        Me.txtPuntosUtilizables.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(299, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Total Puntos Canjeados"
        '
        'lblPuntosUtilizables
        '
        Me.lblPuntosUtilizables.Location = New System.Drawing.Point(296, 9)
        Me.lblPuntosUtilizables.Name = "lblPuntosUtilizables"
        Me.lblPuntosUtilizables.Size = New System.Drawing.Size(145, 13)
        Me.lblPuntosUtilizables.TabIndex = 7
        Me.lblPuntosUtilizables.Text = "Total Puntos Canjeables"
        '
        'FrmDatosCliente
        '
        Me.FrmDatosCliente.Controls.Add(Me.txtIDTarjeta)
        Me.FrmDatosCliente.Controls.Add(Me.lblIDTarjeta)
        Me.FrmDatosCliente.Controls.Add(Me.txtCodCliente)
        Me.FrmDatosCliente.Controls.Add(Me.txtDescCliente)
        Me.FrmDatosCliente.Controls.Add(Me.lblCliente)
        Me.FrmDatosCliente.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatosCliente.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosCliente.Name = "FrmDatosCliente"
        Me.FrmDatosCliente.Size = New System.Drawing.Size(566, 68)
        Me.FrmDatosCliente.TabIndex = 10
        Me.FrmDatosCliente.TabStop = False
        Me.FrmDatosCliente.Text = "Datos Cliente / Tarjeta"
        '
        'txtIDTarjeta
        '
        Me.txtIDTarjeta.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDTarjeta.Location = New System.Drawing.Point(70, 41)
        Me.txtIDTarjeta.Name = "txtIDTarjeta"
        Me.txtIDTarjeta.Size = New System.Drawing.Size(88, 21)
        Me.txtIDTarjeta.TabIndex = 9
        '
        'lblIDTarjeta
        '
        Me.lblIDTarjeta.Location = New System.Drawing.Point(6, 41)
        Me.lblIDTarjeta.Name = "lblIDTarjeta"
        Me.lblIDTarjeta.Size = New System.Drawing.Size(48, 13)
        Me.lblIDTarjeta.TabIndex = 8
        Me.lblIDTarjeta.Text = "Tarjeta"
        '
        'txtCodCliente
        '
        Me.txtCodCliente.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodCliente.Enabled = False
        Me.txtCodCliente.Location = New System.Drawing.Point(70, 17)
        Me.txtCodCliente.Name = "txtCodCliente"
        Me.txtCodCliente.Size = New System.Drawing.Size(88, 21)
        Me.txtCodCliente.TabIndex = 6
        '
        'txtDescCliente
        '
        Me.txtDescCliente.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescCliente.Enabled = False
        Me.txtDescCliente.Location = New System.Drawing.Point(158, 17)
        Me.txtDescCliente.Name = "txtDescCliente"
        Me.txtDescCliente.Size = New System.Drawing.Size(392, 21)
        Me.txtDescCliente.TabIndex = 7
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(6, 17)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 5
        Me.lblCliente.Text = "Cliente"
        '
        'FrmPuntos
        '
        Me.FrmPuntos.Controls.Add(Me.gridArticulosMarketing)
        Me.FrmPuntos.Controls.Add(Me.PnlTotales)
        Me.FrmPuntos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPuntos.Location = New System.Drawing.Point(0, 68)
        Me.FrmPuntos.Name = "FrmPuntos"
        Me.FrmPuntos.Size = New System.Drawing.Size(566, 284)
        Me.FrmPuntos.TabIndex = 11
        Me.FrmPuntos.TabStop = False
        Me.FrmPuntos.Text = "Artículos Canjeables por Puntos"
        '
        'PnlTotales
        '
        Me.PnlTotales.Controls.Add(Me.lblPuntosUtilizables)
        Me.PnlTotales.Controls.Add(Me.txtPuntosCanjeados)
        Me.PnlTotales.Controls.Add(Me.Label1)
        Me.PnlTotales.Controls.Add(Me.txtPuntosUtilizables)
        Me.PnlTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlTotales.Location = New System.Drawing.Point(3, 214)
        Me.PnlTotales.Name = "PnlTotales"
        Me.PnlTotales.Size = New System.Drawing.Size(560, 67)
        Me.PnlTotales.TabIndex = 13
        '
        'frmPuntosMarketing
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(566, 402)
        Me.Controls.Add(Me.FrmPuntos)
        Me.Controls.Add(Me.FrmDatosCliente)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPuntosMarketing"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Liquidación de Puntos de Marketing"
        CType(Me.gridArticulosMarketing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmDatosCliente.ResumeLayout(False)
        Me.FrmDatosCliente.PerformLayout()
        Me.FrmPuntos.ResumeLayout(False)
        Me.PnlTotales.ResumeLayout(False)
        Me.PnlTotales.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
