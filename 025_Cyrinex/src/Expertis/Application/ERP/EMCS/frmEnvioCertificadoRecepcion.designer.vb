Namespace Expertis.Application.ERP.EMCS
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnvioCertificadoRecepcion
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
        Dim GridLineasMercancia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEnvioCertificadoRecepcion))
        Dim cmbAutoridadFiscal_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbResultadoRecepcion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraMain = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraDatosMercanciaIncorrecta = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridLineasMercancia = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraObservaciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FraDatosGenerales = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblAutoridadFiscal = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbAutoridadFiscal = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblResultadoRecepcion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbResultadoRecepcion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.clbFechaRecepcionMercancia = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaRecepcionMercancia = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlBottom.SuspendLayout()
        Me.FraMain.SuspendLayout()
        Me.FraDatosMercanciaIncorrecta.SuspendLayout()
        CType(Me.GridLineasMercancia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraObservaciones.SuspendLayout()
        Me.FraDatosGenerales.SuspendLayout()
        CType(Me.cmbAutoridadFiscal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbResultadoRecepcion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 592)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(1323, 63)
        Me.pnlBottom.TabIndex = 0
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(699, 16)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(115, 35)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(514, 16)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(115, 35)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'FraMain
        '
        Me.FraMain.Controls.Add(Me.FraDatosMercanciaIncorrecta)
        Me.FraMain.Controls.Add(Me.FraObservaciones)
        Me.FraMain.Controls.Add(Me.FraDatosGenerales)
        Me.FraMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMain.Location = New System.Drawing.Point(0, 0)
        Me.FraMain.Name = "FraMain"
        Me.FraMain.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.FraMain.Size = New System.Drawing.Size(1323, 592)
        Me.FraMain.TabIndex = 1
        Me.FraMain.TabStop = False
        Me.FraMain.Text = "Datos Recepción de la Mercancía"
        '
        'FraDatosMercanciaIncorrecta
        '
        Me.FraDatosMercanciaIncorrecta.Controls.Add(Me.GridLineasMercancia)
        Me.FraDatosMercanciaIncorrecta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraDatosMercanciaIncorrecta.Location = New System.Drawing.Point(3, 70)
        Me.FraDatosMercanciaIncorrecta.Name = "FraDatosMercanciaIncorrecta"
        Me.FraDatosMercanciaIncorrecta.Size = New System.Drawing.Size(1317, 392)
        Me.FraDatosMercanciaIncorrecta.TabIndex = 5
        Me.FraDatosMercanciaIncorrecta.TabStop = False
        Me.FraDatosMercanciaIncorrecta.Text = "Mercancía Incorrecta"
        '
        'GridLineasMercancia
        '
        Me.GridLineasMercancia.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridLineasMercancia.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridLineasMercancia_DesignTimeLayout.LayoutString = resources.GetString("GridLineasMercancia_DesignTimeLayout.LayoutString")
        Me.GridLineasMercancia.DesignTimeLayout = GridLineasMercancia_DesignTimeLayout
        Me.GridLineasMercancia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLineasMercancia.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridLineasMercancia.EntityName = "BdgDAALinea"
        Me.GridLineasMercancia.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridLineasMercancia.Location = New System.Drawing.Point(3, 17)
        Me.GridLineasMercancia.Name = "GridLineasMercancia"
        Me.GridLineasMercancia.PrimaryDataFields = " "
        Me.GridLineasMercancia.SecondaryDataFields = " "
        Me.GridLineasMercancia.Size = New System.Drawing.Size(1311, 372)
        Me.GridLineasMercancia.TabIndex = 0
        Me.GridLineasMercancia.ViewName = Nothing
        '
        'FraObservaciones
        '
        Me.FraObservaciones.Controls.Add(Me.txtObservaciones)
        Me.FraObservaciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraObservaciones.Location = New System.Drawing.Point(3, 462)
        Me.FraObservaciones.Name = "FraObservaciones"
        Me.FraObservaciones.Size = New System.Drawing.Size(1317, 127)
        Me.FraObservaciones.TabIndex = 7
        Me.FraObservaciones.TabStop = False
        Me.FraObservaciones.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtObservaciones.Location = New System.Drawing.Point(3, 17)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(1311, 107)
        Me.txtObservaciones.TabIndex = 0
        '
        'FraDatosGenerales
        '
        Me.FraDatosGenerales.Controls.Add(Me.lblAutoridadFiscal)
        Me.FraDatosGenerales.Controls.Add(Me.cmbAutoridadFiscal)
        Me.FraDatosGenerales.Controls.Add(Me.lblResultadoRecepcion)
        Me.FraDatosGenerales.Controls.Add(Me.cmbResultadoRecepcion)
        Me.FraDatosGenerales.Controls.Add(Me.clbFechaRecepcionMercancia)
        Me.FraDatosGenerales.Controls.Add(Me.lblFechaRecepcionMercancia)
        Me.FraDatosGenerales.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDatosGenerales.Location = New System.Drawing.Point(3, 14)
        Me.FraDatosGenerales.Name = "FraDatosGenerales"
        Me.FraDatosGenerales.Size = New System.Drawing.Size(1317, 56)
        Me.FraDatosGenerales.TabIndex = 4
        Me.FraDatosGenerales.TabStop = False
        '
        'lblAutoridadFiscal
        '
        Me.lblAutoridadFiscal.Location = New System.Drawing.Point(761, 22)
        Me.lblAutoridadFiscal.Name = "lblAutoridadFiscal"
        Me.lblAutoridadFiscal.Size = New System.Drawing.Size(97, 13)
        Me.lblAutoridadFiscal.TabIndex = 9
        Me.lblAutoridadFiscal.Text = "Autoridad Fiscal"
        '
        'cmbAutoridadFiscal
        '
        cmbAutoridadFiscal_DesignTimeLayout.LayoutString = resources.GetString("cmbAutoridadFiscal_DesignTimeLayout.LayoutString")
        Me.cmbAutoridadFiscal.DesignTimeLayout = cmbAutoridadFiscal_DesignTimeLayout
        Me.cmbAutoridadFiscal.DisabledBackColor = System.Drawing.Color.White
        Me.cmbAutoridadFiscal.DisplayMember = "DescCodigo"
        Me.cmbAutoridadFiscal.Location = New System.Drawing.Point(863, 18)
        Me.cmbAutoridadFiscal.Name = "cmbAutoridadFiscal"
        Me.cmbAutoridadFiscal.SelectedIndex = -1
        Me.cmbAutoridadFiscal.SelectedItem = Nothing
        Me.cmbAutoridadFiscal.Size = New System.Drawing.Size(255, 21)
        Me.cmbAutoridadFiscal.TabIndex = 8
        Me.cmbAutoridadFiscal.ValueMember = "IDCodigo"
        '
        'lblResultadoRecepcion
        '
        Me.lblResultadoRecepcion.Location = New System.Drawing.Point(280, 22)
        Me.lblResultadoRecepcion.Name = "lblResultadoRecepcion"
        Me.lblResultadoRecepcion.Size = New System.Drawing.Size(63, 13)
        Me.lblResultadoRecepcion.TabIndex = 7
        Me.lblResultadoRecepcion.Text = "Resultado"
        '
        'cmbResultadoRecepcion
        '
        cmbResultadoRecepcion_DesignTimeLayout.LayoutString = resources.GetString("cmbResultadoRecepcion_DesignTimeLayout.LayoutString")
        Me.cmbResultadoRecepcion.DesignTimeLayout = cmbResultadoRecepcion_DesignTimeLayout
        Me.cmbResultadoRecepcion.DisabledBackColor = System.Drawing.Color.White
        Me.cmbResultadoRecepcion.DisplayMember = "DescCodigo"
        Me.cmbResultadoRecepcion.Location = New System.Drawing.Point(352, 18)
        Me.cmbResultadoRecepcion.Name = "cmbResultadoRecepcion"
        Me.cmbResultadoRecepcion.SelectedIndex = -1
        Me.cmbResultadoRecepcion.SelectedItem = Nothing
        Me.cmbResultadoRecepcion.Size = New System.Drawing.Size(388, 21)
        Me.cmbResultadoRecepcion.TabIndex = 6
        Me.cmbResultadoRecepcion.ValueMember = "IDCodigo"
        '
        'clbFechaRecepcionMercancia
        '
        Me.clbFechaRecepcionMercancia.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaRecepcionMercancia.Location = New System.Drawing.Point(119, 20)
        Me.clbFechaRecepcionMercancia.Name = "clbFechaRecepcionMercancia"
        Me.clbFechaRecepcionMercancia.Size = New System.Drawing.Size(142, 21)
        Me.clbFechaRecepcionMercancia.TabIndex = 2
        '
        'lblFechaRecepcionMercancia
        '
        Me.lblFechaRecepcionMercancia.Location = New System.Drawing.Point(16, 24)
        Me.lblFechaRecepcionMercancia.Name = "lblFechaRecepcionMercancia"
        Me.lblFechaRecepcionMercancia.Size = New System.Drawing.Size(102, 13)
        Me.lblFechaRecepcionMercancia.TabIndex = 1
        Me.lblFechaRecepcionMercancia.Text = "Fecha Recepción"
        '
        'frmEnvioCertificadoRecepcion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1323, 655)
        Me.Controls.Add(Me.FraMain)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "frmEnvioCertificadoRecepcion"
        Me.Text = "Envío de Certificado Recepción de la Mercancía"
        Me.pnlBottom.ResumeLayout(False)
        Me.FraMain.ResumeLayout(False)
        Me.FraDatosMercanciaIncorrecta.ResumeLayout(False)
        CType(Me.GridLineasMercancia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraObservaciones.ResumeLayout(False)
        Me.FraObservaciones.PerformLayout()
        Me.FraDatosGenerales.ResumeLayout(False)
        Me.FraDatosGenerales.PerformLayout()
        CType(Me.cmbAutoridadFiscal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbResultadoRecepcion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents FraMain As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents clbFechaRecepcionMercancia As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaRecepcionMercancia As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents FraDatosMercanciaIncorrecta As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraDatosGenerales As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraObservaciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents GridLineasMercancia As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents cmbResultadoRecepcion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblResultadoRecepcion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAutoridadFiscal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cmbAutoridadFiscal As Cyrinex.Expertis.Engine.UI.ComboBox
End Class
End Namespace
