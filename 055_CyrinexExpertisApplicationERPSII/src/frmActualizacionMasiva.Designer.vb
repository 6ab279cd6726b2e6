<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActualizacionMasiva
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Descripción: Limpiar recursos eliminando las funciones GC adicionales.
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

    'Descripción: Permite: Inicializa los dispositivos según el diseñador del formulario.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cboRegimenEspecial2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboRegimenEspecial1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboTipoFactura_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboTipoDocIdentificativo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboRegimenEspecial_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActualizacionMasiva))
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraMain = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaRegContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaRegContable = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaOperacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.chkFechaRegContableSpd = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFechaOperacionSpd = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.cboRegimenEspecial2 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboRegimenEspecial1 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboTipoFactura = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboTipoDocIdentificativo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboRegimenEspecial = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.chkCensadoAEAT = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblTipoFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoDocumentoIdentificativo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRegimenEspecial2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRegimenEspecial1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRegimenEspecial = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkCensadoAEATSpd = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkTipoFraSpd = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkTipoDocIdentSpd = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkRegEspecial2Spd = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkRegEspecial1Spd = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkRegEspecialSpd = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkEmitidaPorTerceros = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkEmitidaPorTercerosSpd = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkCupon = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkCuponSpd = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.pnlBottom.SuspendLayout()
        Me.FraMain.SuspendLayout()
        CType(Me.cboRegimenEspecial2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRegimenEspecial1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipoFactura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipoDocIdentificativo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRegimenEspecial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 426)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(575, 52)
        Me.pnlBottom.TabIndex = 1
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(305, 9)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 34)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(160, 9)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 34)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'FraMain
        '
        Me.FraMain.Controls.Add(Me.chkCupon)
        Me.FraMain.Controls.Add(Me.chkCuponSpd)
        Me.FraMain.Controls.Add(Me.chkEmitidaPorTerceros)
        Me.FraMain.Controls.Add(Me.chkEmitidaPorTercerosSpd)
        Me.FraMain.Controls.Add(Me.lblFechaRegContable)
        Me.FraMain.Controls.Add(Me.lblFechaOperacion)
        Me.FraMain.Controls.Add(Me.clbFechaRegContable)
        Me.FraMain.Controls.Add(Me.clbFechaOperacion)
        Me.FraMain.Controls.Add(Me.chkFechaRegContableSpd)
        Me.FraMain.Controls.Add(Me.chkFechaOperacionSpd)
        Me.FraMain.Controls.Add(Me.cboRegimenEspecial2)
        Me.FraMain.Controls.Add(Me.cboRegimenEspecial1)
        Me.FraMain.Controls.Add(Me.cboTipoFactura)
        Me.FraMain.Controls.Add(Me.cboTipoDocIdentificativo)
        Me.FraMain.Controls.Add(Me.cboRegimenEspecial)
        Me.FraMain.Controls.Add(Me.chkCensadoAEAT)
        Me.FraMain.Controls.Add(Me.lblTipoFactura)
        Me.FraMain.Controls.Add(Me.lblTipoDocumentoIdentificativo)
        Me.FraMain.Controls.Add(Me.lblRegimenEspecial2)
        Me.FraMain.Controls.Add(Me.lblRegimenEspecial1)
        Me.FraMain.Controls.Add(Me.lblRegimenEspecial)
        Me.FraMain.Controls.Add(Me.chkCensadoAEATSpd)
        Me.FraMain.Controls.Add(Me.chkTipoFraSpd)
        Me.FraMain.Controls.Add(Me.chkTipoDocIdentSpd)
        Me.FraMain.Controls.Add(Me.chkRegEspecial2Spd)
        Me.FraMain.Controls.Add(Me.chkRegEspecial1Spd)
        Me.FraMain.Controls.Add(Me.chkRegEspecialSpd)
        Me.FraMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMain.Location = New System.Drawing.Point(0, 0)
        Me.FraMain.Name = "FraMain"
        Me.FraMain.Size = New System.Drawing.Size(575, 426)
        Me.FraMain.TabIndex = 0
        Me.FraMain.TabStop = False
        Me.FraMain.Text = "Indicar los datos a Actualizar"
        '
        'lblFechaRegContable
        '
        Me.lblFechaRegContable.Location = New System.Drawing.Point(54, 315)
        Me.lblFechaRegContable.Name = "lblFechaRegContable"
        Me.lblFechaRegContable.Size = New System.Drawing.Size(125, 13)
        Me.lblFechaRegContable.TabIndex = 26
        Me.lblFechaRegContable.Text = "Fecha Reg. Contable"
        '
        'lblFechaOperacion
        '
        Me.lblFechaOperacion.Location = New System.Drawing.Point(54, 278)
        Me.lblFechaOperacion.Name = "lblFechaOperacion"
        Me.lblFechaOperacion.Size = New System.Drawing.Size(102, 13)
        Me.lblFechaOperacion.TabIndex = 25
        Me.lblFechaOperacion.Text = "Fecha Operación"
        '
        'clbFechaRegContable
        '
        Me.clbFechaRegContable.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaRegContable.Enabled = False
        Me.clbFechaRegContable.Location = New System.Drawing.Point(279, 312)
        Me.clbFechaRegContable.Name = "clbFechaRegContable"
        Me.clbFechaRegContable.Size = New System.Drawing.Size(184, 21)
        Me.clbFechaRegContable.TabIndex = 15
        '
        'clbFechaOperacion
        '
        Me.clbFechaOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaOperacion.Enabled = False
        Me.clbFechaOperacion.Location = New System.Drawing.Point(279, 272)
        Me.clbFechaOperacion.Name = "clbFechaOperacion"
        Me.clbFechaOperacion.Size = New System.Drawing.Size(184, 21)
        Me.clbFechaOperacion.TabIndex = 13
        '
        'chkFechaRegContableSpd
        '
        Me.chkFechaRegContableSpd.Location = New System.Drawing.Point(30, 310)
        Me.chkFechaRegContableSpd.Name = "chkFechaRegContableSpd"
        Me.chkFechaRegContableSpd.Size = New System.Drawing.Size(18, 23)
        Me.chkFechaRegContableSpd.TabIndex = 14
        '
        'chkFechaOperacionSpd
        '
        Me.chkFechaOperacionSpd.Location = New System.Drawing.Point(30, 271)
        Me.chkFechaOperacionSpd.Name = "chkFechaOperacionSpd"
        Me.chkFechaOperacionSpd.Size = New System.Drawing.Size(18, 23)
        Me.chkFechaOperacionSpd.TabIndex = 12
        '
        'cboRegimenEspecial2
        '
        cboRegimenEspecial2_DesignTimeLayout.LayoutString = resources.GetString("cboRegimenEspecial2_DesignTimeLayout.LayoutString")
        Me.cboRegimenEspecial2.DesignTimeLayout = cboRegimenEspecial2_DesignTimeLayout
        Me.cboRegimenEspecial2.DisabledBackColor = System.Drawing.Color.White
        Me.cboRegimenEspecial2.DisplayMember = "DescCodigo"
        Me.cboRegimenEspecial2.Enabled = False
        Me.cboRegimenEspecial2.Location = New System.Drawing.Point(279, 112)
        Me.cboRegimenEspecial2.Name = "cboRegimenEspecial2"
        Me.cboRegimenEspecial2.SelectedIndex = -1
        Me.cboRegimenEspecial2.SelectedItem = Nothing
        Me.cboRegimenEspecial2.Size = New System.Drawing.Size(259, 21)
        Me.cboRegimenEspecial2.TabIndex = 5
        Me.cboRegimenEspecial2.ValueMember = "IDCodigo"
        '
        'cboRegimenEspecial1
        '
        cboRegimenEspecial1_DesignTimeLayout.LayoutString = resources.GetString("cboRegimenEspecial1_DesignTimeLayout.LayoutString")
        Me.cboRegimenEspecial1.DesignTimeLayout = cboRegimenEspecial1_DesignTimeLayout
        Me.cboRegimenEspecial1.DisabledBackColor = System.Drawing.Color.White
        Me.cboRegimenEspecial1.DisplayMember = "DescCodigo"
        Me.cboRegimenEspecial1.Enabled = False
        Me.cboRegimenEspecial1.Location = New System.Drawing.Point(279, 72)
        Me.cboRegimenEspecial1.Name = "cboRegimenEspecial1"
        Me.cboRegimenEspecial1.SelectedIndex = -1
        Me.cboRegimenEspecial1.SelectedItem = Nothing
        Me.cboRegimenEspecial1.Size = New System.Drawing.Size(259, 21)
        Me.cboRegimenEspecial1.TabIndex = 3
        Me.cboRegimenEspecial1.ValueMember = "IDCodigo"
        '
        'cboTipoFactura
        '
        cboTipoFactura_DesignTimeLayout.LayoutString = resources.GetString("cboTipoFactura_DesignTimeLayout.LayoutString")
        Me.cboTipoFactura.DesignTimeLayout = cboTipoFactura_DesignTimeLayout
        Me.cboTipoFactura.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoFactura.DisplayMember = "DescCodigo"
        Me.cboTipoFactura.Enabled = False
        Me.cboTipoFactura.Location = New System.Drawing.Point(279, 192)
        Me.cboTipoFactura.Name = "cboTipoFactura"
        Me.cboTipoFactura.SelectedIndex = -1
        Me.cboTipoFactura.SelectedItem = Nothing
        Me.cboTipoFactura.Size = New System.Drawing.Size(259, 21)
        Me.cboTipoFactura.TabIndex = 9
        Me.cboTipoFactura.ValueMember = "IDCodigo"
        '
        'cboTipoDocIdentificativo
        '
        cboTipoDocIdentificativo_DesignTimeLayout.LayoutString = resources.GetString("cboTipoDocIdentificativo_DesignTimeLayout.LayoutString")
        Me.cboTipoDocIdentificativo.DesignTimeLayout = cboTipoDocIdentificativo_DesignTimeLayout
        Me.cboTipoDocIdentificativo.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoDocIdentificativo.DisplayMember = "DescCodigo"
        Me.cboTipoDocIdentificativo.Enabled = False
        Me.cboTipoDocIdentificativo.Location = New System.Drawing.Point(279, 152)
        Me.cboTipoDocIdentificativo.Name = "cboTipoDocIdentificativo"
        Me.cboTipoDocIdentificativo.SelectedIndex = -1
        Me.cboTipoDocIdentificativo.SelectedItem = Nothing
        Me.cboTipoDocIdentificativo.Size = New System.Drawing.Size(259, 21)
        Me.cboTipoDocIdentificativo.TabIndex = 7
        Me.cboTipoDocIdentificativo.ValueMember = "IDCodigo"
        '
        'cboRegimenEspecial
        '
        cboRegimenEspecial_DesignTimeLayout.LayoutString = resources.GetString("cboRegimenEspecial_DesignTimeLayout.LayoutString")
        Me.cboRegimenEspecial.DesignTimeLayout = cboRegimenEspecial_DesignTimeLayout
        Me.cboRegimenEspecial.DisabledBackColor = System.Drawing.Color.White
        Me.cboRegimenEspecial.DisplayMember = "DescCodigo"
        Me.cboRegimenEspecial.Enabled = False
        Me.cboRegimenEspecial.Location = New System.Drawing.Point(279, 32)
        Me.cboRegimenEspecial.Name = "cboRegimenEspecial"
        Me.cboRegimenEspecial.SelectedIndex = -1
        Me.cboRegimenEspecial.SelectedItem = Nothing
        Me.cboRegimenEspecial.Size = New System.Drawing.Size(259, 21)
        Me.cboRegimenEspecial.TabIndex = 1
        Me.cboRegimenEspecial.ValueMember = "IDCodigo"
        '
        'chkCensadoAEAT
        '
        Me.chkCensadoAEAT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCensadoAEAT.Enabled = False
        Me.chkCensadoAEAT.Location = New System.Drawing.Point(54, 232)
        Me.chkCensadoAEAT.Name = "chkCensadoAEAT"
        Me.chkCensadoAEAT.Size = New System.Drawing.Size(239, 23)
        Me.chkCensadoAEAT.TabIndex = 11
        Me.chkCensadoAEAT.Text = "Censado AEAT"
        '
        'lblTipoFactura
        '
        Me.lblTipoFactura.Location = New System.Drawing.Point(54, 196)
        Me.lblTipoFactura.Name = "lblTipoFactura"
        Me.lblTipoFactura.Size = New System.Drawing.Size(113, 13)
        Me.lblTipoFactura.TabIndex = 11
        Me.lblTipoFactura.Text = "Clave Tipo Factura"
        '
        'lblTipoDocumentoIdentificativo
        '
        Me.lblTipoDocumentoIdentificativo.Location = New System.Drawing.Point(54, 156)
        Me.lblTipoDocumentoIdentificativo.Name = "lblTipoDocumentoIdentificativo"
        Me.lblTipoDocumentoIdentificativo.Size = New System.Drawing.Size(178, 13)
        Me.lblTipoDocumentoIdentificativo.TabIndex = 10
        Me.lblTipoDocumentoIdentificativo.Text = "Tipo Documento Identificativo"
        '
        'lblRegimenEspecial2
        '
        Me.lblRegimenEspecial2.Location = New System.Drawing.Point(54, 116)
        Me.lblRegimenEspecial2.Name = "lblRegimenEspecial2"
        Me.lblRegimenEspecial2.Size = New System.Drawing.Size(210, 13)
        Me.lblRegimenEspecial2.TabIndex = 9
        Me.lblRegimenEspecial2.Text = "Clave Régimen Especial Adicional 2"
        '
        'lblRegimenEspecial1
        '
        Me.lblRegimenEspecial1.Location = New System.Drawing.Point(54, 76)
        Me.lblRegimenEspecial1.Name = "lblRegimenEspecial1"
        Me.lblRegimenEspecial1.Size = New System.Drawing.Size(210, 13)
        Me.lblRegimenEspecial1.TabIndex = 8
        Me.lblRegimenEspecial1.Text = "Clave Régimen Especial Adicional 1"
        '
        'lblRegimenEspecial
        '
        Me.lblRegimenEspecial.Location = New System.Drawing.Point(54, 36)
        Me.lblRegimenEspecial.Name = "lblRegimenEspecial"
        Me.lblRegimenEspecial.Size = New System.Drawing.Size(144, 13)
        Me.lblRegimenEspecial.TabIndex = 7
        Me.lblRegimenEspecial.Text = "Clave Régimen Especial"
        '
        'chkCensadoAEATSpd
        '
        Me.chkCensadoAEATSpd.Location = New System.Drawing.Point(30, 232)
        Me.chkCensadoAEATSpd.Name = "chkCensadoAEATSpd"
        Me.chkCensadoAEATSpd.Size = New System.Drawing.Size(18, 23)
        Me.chkCensadoAEATSpd.TabIndex = 10
        '
        'chkTipoFraSpd
        '
        Me.chkTipoFraSpd.Location = New System.Drawing.Point(30, 191)
        Me.chkTipoFraSpd.Name = "chkTipoFraSpd"
        Me.chkTipoFraSpd.Size = New System.Drawing.Size(18, 23)
        Me.chkTipoFraSpd.TabIndex = 8
        '
        'chkTipoDocIdentSpd
        '
        Me.chkTipoDocIdentSpd.Location = New System.Drawing.Point(30, 151)
        Me.chkTipoDocIdentSpd.Name = "chkTipoDocIdentSpd"
        Me.chkTipoDocIdentSpd.Size = New System.Drawing.Size(18, 23)
        Me.chkTipoDocIdentSpd.TabIndex = 6
        '
        'chkRegEspecial2Spd
        '
        Me.chkRegEspecial2Spd.Location = New System.Drawing.Point(30, 111)
        Me.chkRegEspecial2Spd.Name = "chkRegEspecial2Spd"
        Me.chkRegEspecial2Spd.Size = New System.Drawing.Size(18, 23)
        Me.chkRegEspecial2Spd.TabIndex = 4
        '
        'chkRegEspecial1Spd
        '
        Me.chkRegEspecial1Spd.Location = New System.Drawing.Point(30, 71)
        Me.chkRegEspecial1Spd.Name = "chkRegEspecial1Spd"
        Me.chkRegEspecial1Spd.Size = New System.Drawing.Size(18, 23)
        Me.chkRegEspecial1Spd.TabIndex = 2
        '
        'chkRegEspecialSpd
        '
        Me.chkRegEspecialSpd.Location = New System.Drawing.Point(30, 31)
        Me.chkRegEspecialSpd.Name = "chkRegEspecialSpd"
        Me.chkRegEspecialSpd.Size = New System.Drawing.Size(18, 23)
        Me.chkRegEspecialSpd.TabIndex = 0
        '
        'chkEmitidaPorTerceros
        '
        Me.chkEmitidaPorTerceros.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEmitidaPorTerceros.Enabled = False
        Me.chkEmitidaPorTerceros.Location = New System.Drawing.Point(54, 352)
        Me.chkEmitidaPorTerceros.Name = "chkEmitidaPorTerceros"
        Me.chkEmitidaPorTerceros.Size = New System.Drawing.Size(239, 23)
        Me.chkEmitidaPorTerceros.TabIndex = 28
        Me.chkEmitidaPorTerceros.Text = "Emitida por Terceros"
        '
        'chkEmitidaPorTercerosSpd
        '
        Me.chkEmitidaPorTercerosSpd.Location = New System.Drawing.Point(30, 352)
        Me.chkEmitidaPorTercerosSpd.Name = "chkEmitidaPorTercerosSpd"
        Me.chkEmitidaPorTercerosSpd.Size = New System.Drawing.Size(18, 23)
        Me.chkEmitidaPorTercerosSpd.TabIndex = 27
        '
        'chkCupon
        '
        Me.chkCupon.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCupon.Enabled = False
        Me.chkCupon.Location = New System.Drawing.Point(54, 392)
        Me.chkCupon.Name = "chkCupon"
        Me.chkCupon.Size = New System.Drawing.Size(239, 23)
        Me.chkCupon.TabIndex = 30
        Me.chkCupon.Text = "Cupón"
        '
        'chkCuponSpd
        '
        Me.chkCuponSpd.Location = New System.Drawing.Point(30, 392)
        Me.chkCuponSpd.Name = "chkCuponSpd"
        Me.chkCuponSpd.Size = New System.Drawing.Size(18, 23)
        Me.chkCuponSpd.TabIndex = 29
        '
        'frmActualizacionMasiva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(575, 478)
        Me.Controls.Add(Me.FraMain)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmActualizacionMasiva"
        Me.Text = "Actualización Masiva de Facturas"
        Me.pnlBottom.ResumeLayout(False)
        Me.FraMain.ResumeLayout(False)
        Me.FraMain.PerformLayout()
        CType(Me.cboRegimenEspecial2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRegimenEspecial1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipoFactura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipoDocIdentificativo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRegimenEspecial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents FraMain As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents chkRegEspecial2Spd As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkCensadoAEATSpd As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkTipoFraSpd As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkTipoDocIdentSpd As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkRegEspecial1Spd As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkRegEspecialSpd As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblTipoFactura As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTipoDocumentoIdentificativo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblRegimenEspecial2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblRegimenEspecial1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblRegimenEspecial As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents chkCensadoAEAT As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents cboRegimenEspecial As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboTipoFactura As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboTipoDocIdentificativo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboRegimenEspecial2 As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboRegimenEspecial1 As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblFechaRegContable As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaRegContable As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaOperacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents chkFechaRegContableSpd As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkFechaOperacionSpd As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkCupon As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkCuponSpd As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkEmitidaPorTerceros As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkEmitidaPorTercerosSpd As Cyrinex.Expertis.Engine.UI.CheckBox
End Class
