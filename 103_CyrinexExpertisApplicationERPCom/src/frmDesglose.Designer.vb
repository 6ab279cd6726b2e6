Partial Class frmDesglose
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents jngConsulta As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents cmbLeyenda As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FwAbreviatura As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiBanco As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiBanco As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiFechaVto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIdFactura As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiIdFormaPago As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiImporteVtoA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFwiImporteVtoA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiImporteVto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFwiImporteVto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiImporteTotalA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFwiImporteTotalA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiTitulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiDescBanco As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiDescFPago As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiIdFactura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIdFormaPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIdEntidad As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cblFechaVto As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiIdEntidad As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngConsulta_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesglose))
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.jngConsulta = New Cyrinex.Expertis.Engine.UI.Grid
        Me.cmbLeyenda = New Cyrinex.Expertis.Engine.UI.Button
        Me.FwAbreviatura = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiIdEntidad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiIdEntidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiBanco = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiBanco = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiFechaVto = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIdFactura = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiIdFormaPago = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiImporteVtoA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiImporteVtoA = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiImporteVto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiImporteVto = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiImporteTotalA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiImporteTotalA = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTitulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiDescBanco = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiDescFPago = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiIdFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIdFormaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.cblFechaVto = New Cyrinex.Expertis.Engine.UI.CalendarBox
        CType(Me.jngConsulta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(530, 291)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(85, 28)
        Me.cmbAceptar.TabIndex = 1
        Me.cmbAceptar.Text = "&Aceptar"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.Location = New System.Drawing.Point(620, 291)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(85, 28)
        Me.cmbCancelar.TabIndex = 2
        Me.cmbCancelar.Text = "&Cancelar"
        '
        'jngConsulta
        '
        Me.jngConsulta.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFormaPago", "FormaPago", "IDFormaPago")})
        jngConsulta_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("jngConsulta_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {jngConsulta_DesignTimeLayout_Reference_0})
        GridEXLayout1.LayoutString = resources.GetString("jngConsulta_DesignTimeLayout.LayoutString")
        Me.jngConsulta.DesignTimeLayout = GridEXLayout1
        Me.jngConsulta.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngConsulta.EntityName = ""
        Me.jngConsulta.Location = New System.Drawing.Point(12, 84)
        Me.jngConsulta.Name = "jngConsulta"
        Me.jngConsulta.PrimaryDataFields = ""
        Me.jngConsulta.SecondaryDataFields = ""
        Me.jngConsulta.Size = New System.Drawing.Size(691, 200)
        Me.jngConsulta.TabIndex = 3
        Me.jngConsulta.Tag = "IdRec=4712:4394:4755:4713:4756:;"
        Me.jngConsulta.ViewName = ""
        '
        'cmbLeyenda
        '
        Me.cmbLeyenda.Location = New System.Drawing.Point(440, 291)
        Me.cmbLeyenda.Name = "cmbLeyenda"
        Me.cmbLeyenda.Size = New System.Drawing.Size(85, 28)
        Me.cmbLeyenda.TabIndex = 0
        Me.cmbLeyenda.Text = "Leyenda"
        '
        'FwAbreviatura
        '
        Me.FwAbreviatura.DisabledBackColor = System.Drawing.Color.White
        Me.FwAbreviatura.Enabled = False
        Me.FwAbreviatura.Location = New System.Drawing.Point(671, 56)
        Me.FwAbreviatura.Name = "FwAbreviatura"
        Me.FwAbreviatura.Size = New System.Drawing.Size(34, 21)
        Me.FwAbreviatura.TabIndex = 4
        '
        'FwiIdEntidad
        '
        Me.FwiIdEntidad.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdEntidad.Enabled = False
        Me.FwiIdEntidad.Location = New System.Drawing.Point(72, 8)
        Me.FwiIdEntidad.Name = "FwiIdEntidad"
        Me.FwiIdEntidad.Size = New System.Drawing.Size(90, 21)
        Me.FwiIdEntidad.TabIndex = 5
        Me.FwiIdEntidad.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lblFwiIdEntidad
        '
        Me.lblFwiIdEntidad.Location = New System.Drawing.Point(6, 12)
        Me.lblFwiIdEntidad.Name = "lblFwiIdEntidad"
        Me.lblFwiIdEntidad.Size = New System.Drawing.Size(66, 13)
        Me.lblFwiIdEntidad.TabIndex = 5
        Me.lblFwiIdEntidad.Tag = "IdRec=4352;"
        Me.lblFwiIdEntidad.Text = "Proveedor"
        '
        'FwiBanco
        '
        Me.FwiBanco.DisabledBackColor = System.Drawing.Color.White
        Me.FwiBanco.Enabled = False
        Me.FwiBanco.Location = New System.Drawing.Point(72, 32)
        Me.FwiBanco.Name = "FwiBanco"
        Me.FwiBanco.Size = New System.Drawing.Size(90, 21)
        Me.FwiBanco.TabIndex = 6
        Me.FwiBanco.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lblFwiBanco
        '
        Me.lblFwiBanco.Location = New System.Drawing.Point(5, 36)
        Me.lblFwiBanco.Name = "lblFwiBanco"
        Me.lblFwiBanco.Size = New System.Drawing.Size(42, 13)
        Me.lblFwiBanco.TabIndex = 6
        Me.lblFwiBanco.Tag = "IdRec=4607;"
        Me.lblFwiBanco.Text = "Banco"
        '
        'lblFwiFechaVto
        '
        Me.lblFwiFechaVto.Location = New System.Drawing.Point(5, 60)
        Me.lblFwiFechaVto.Name = "lblFwiFechaVto"
        Me.lblFwiFechaVto.Size = New System.Drawing.Size(44, 13)
        Me.lblFwiFechaVto.TabIndex = 7
        Me.lblFwiFechaVto.Tag = "IdRec=4757;"
        Me.lblFwiFechaVto.Text = "F. Vto."
        '
        'FwiIdFactura
        '
        Me.FwiIdFactura.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdFactura.Enabled = False
        Me.FwiIdFactura.Location = New System.Drawing.Point(464, 8)
        Me.FwiIdFactura.Name = "FwiIdFactura"
        Me.FwiIdFactura.Size = New System.Drawing.Size(85, 21)
        Me.FwiIdFactura.TabIndex = 8
        Me.FwiIdFactura.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'FwiIdFormaPago
        '
        Me.FwiIdFormaPago.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdFormaPago.Enabled = False
        Me.FwiIdFormaPago.Location = New System.Drawing.Point(464, 32)
        Me.FwiIdFormaPago.Name = "FwiIdFormaPago"
        Me.FwiIdFormaPago.Size = New System.Drawing.Size(85, 21)
        Me.FwiIdFormaPago.TabIndex = 9
        Me.FwiIdFormaPago.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'FwiImporteVtoA
        '
        Me.FwiImporteVtoA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiImporteVtoA.Enabled = False
        Me.FwiImporteVtoA.Location = New System.Drawing.Point(291, 56)
        Me.FwiImporteVtoA.Name = "FwiImporteVtoA"
        Me.FwiImporteVtoA.Size = New System.Drawing.Size(90, 21)
        Me.FwiImporteVtoA.TabIndex = 10
        '
        'lblFwiImporteVtoA
        '
        Me.lblFwiImporteVtoA.Location = New System.Drawing.Point(169, 60)
        Me.lblFwiImporteVtoA.Name = "lblFwiImporteVtoA"
        Me.lblFwiImporteVtoA.Size = New System.Drawing.Size(120, 13)
        Me.lblFwiImporteVtoA.TabIndex = 10
        Me.lblFwiImporteVtoA.Tag = "IdRec=4759;"
        Me.lblFwiImporteVtoA.Text = "Imp. Vencimiento A"
        '
        'FwiImporteVto
        '
        Me.FwiImporteVto.DisabledBackColor = System.Drawing.Color.White
        Me.FwiImporteVto.Enabled = False
        Me.FwiImporteVto.Location = New System.Drawing.Point(578, 56)
        Me.FwiImporteVto.Name = "FwiImporteVto"
        Me.FwiImporteVto.Size = New System.Drawing.Size(90, 21)
        Me.FwiImporteVto.TabIndex = 11
        '
        'lblFwiImporteVto
        '
        Me.lblFwiImporteVto.Location = New System.Drawing.Point(465, 60)
        Me.lblFwiImporteVto.Name = "lblFwiImporteVto"
        Me.lblFwiImporteVto.Size = New System.Drawing.Size(108, 13)
        Me.lblFwiImporteVto.TabIndex = 11
        Me.lblFwiImporteVto.Tag = "IdRec=4760;"
        Me.lblFwiImporteVto.Text = "Imp. Vencimiento"
        '
        'FwiImporteTotalA
        '
        Me.FwiImporteTotalA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiImporteTotalA.Enabled = False
        Me.FwiImporteTotalA.Location = New System.Drawing.Point(266, 292)
        Me.FwiImporteTotalA.Name = "FwiImporteTotalA"
        Me.FwiImporteTotalA.Size = New System.Drawing.Size(114, 21)
        Me.FwiImporteTotalA.TabIndex = 12
        '
        'lblFwiImporteTotalA
        '
        Me.lblFwiImporteTotalA.Location = New System.Drawing.Point(139, 296)
        Me.lblFwiImporteTotalA.Name = "lblFwiImporteTotalA"
        Me.lblFwiImporteTotalA.Size = New System.Drawing.Size(124, 13)
        Me.lblFwiImporteTotalA.TabIndex = 12
        Me.lblFwiImporteTotalA.Tag = "IdRec=9445;"
        Me.lblFwiImporteTotalA.Text = "Total Importe Vto. A"
        '
        'FwiTitulo
        '
        Me.FwiTitulo.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTitulo.Enabled = False
        Me.FwiTitulo.Location = New System.Drawing.Point(168, 8)
        Me.FwiTitulo.Name = "FwiTitulo"
        Me.FwiTitulo.Size = New System.Drawing.Size(212, 21)
        Me.FwiTitulo.TabIndex = 13
        '
        'FwiDescBanco
        '
        Me.FwiDescBanco.DisabledBackColor = System.Drawing.Color.White
        Me.FwiDescBanco.Enabled = False
        Me.FwiDescBanco.Location = New System.Drawing.Point(168, 32)
        Me.FwiDescBanco.Name = "FwiDescBanco"
        Me.FwiDescBanco.Size = New System.Drawing.Size(212, 21)
        Me.FwiDescBanco.TabIndex = 14
        '
        'FwiDescFPago
        '
        Me.FwiDescFPago.DisabledBackColor = System.Drawing.Color.White
        Me.FwiDescFPago.Enabled = False
        Me.FwiDescFPago.Location = New System.Drawing.Point(555, 32)
        Me.FwiDescFPago.Name = "FwiDescFPago"
        Me.FwiDescFPago.Size = New System.Drawing.Size(150, 21)
        Me.FwiDescFPago.TabIndex = 15
        '
        'lblFwiIdFactura
        '
        Me.lblFwiIdFactura.Location = New System.Drawing.Point(386, 12)
        Me.lblFwiIdFactura.Name = "lblFwiIdFactura"
        Me.lblFwiIdFactura.Size = New System.Drawing.Size(49, 13)
        Me.lblFwiIdFactura.TabIndex = 16
        Me.lblFwiIdFactura.Text = "Factura"
        '
        'lblFwiIdFormaPago
        '
        Me.lblFwiIdFormaPago.Location = New System.Drawing.Point(386, 36)
        Me.lblFwiIdFormaPago.Name = "lblFwiIdFormaPago"
        Me.lblFwiIdFormaPago.Size = New System.Drawing.Size(75, 13)
        Me.lblFwiIdFormaPago.TabIndex = 17
        Me.lblFwiIdFormaPago.Text = "Forma Pago"
        '
        'cblFechaVto
        '
        Me.cblFechaVto.DisabledBackColor = System.Drawing.Color.White
        Me.cblFechaVto.Enabled = False
        Me.cblFechaVto.Location = New System.Drawing.Point(72, 56)
        Me.cblFechaVto.Name = "cblFechaVto"
        Me.cblFechaVto.Size = New System.Drawing.Size(90, 21)
        Me.cblFechaVto.TabIndex = 18
        '
        'frmDesglose
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(713, 325)
        Me.Controls.Add(Me.cblFechaVto)
        Me.Controls.Add(Me.lblFwiIdFormaPago)
        Me.Controls.Add(Me.lblFwiIdFactura)
        Me.Controls.Add(Me.jngConsulta)
        Me.Controls.Add(Me.lblFwiIdEntidad)
        Me.Controls.Add(Me.lblFwiBanco)
        Me.Controls.Add(Me.lblFwiFechaVto)
        Me.Controls.Add(Me.lblFwiImporteVtoA)
        Me.Controls.Add(Me.lblFwiImporteVto)
        Me.Controls.Add(Me.lblFwiImporteTotalA)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbLeyenda)
        Me.Controls.Add(Me.FwAbreviatura)
        Me.Controls.Add(Me.FwiIdEntidad)
        Me.Controls.Add(Me.FwiBanco)
        Me.Controls.Add(Me.FwiIdFactura)
        Me.Controls.Add(Me.FwiIdFormaPago)
        Me.Controls.Add(Me.FwiImporteVtoA)
        Me.Controls.Add(Me.FwiImporteVto)
        Me.Controls.Add(Me.FwiImporteTotalA)
        Me.Controls.Add(Me.FwiTitulo)
        Me.Controls.Add(Me.FwiDescBanco)
        Me.Controls.Add(Me.FwiDescFPago)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDesglose"
        Me.NavigationFields = ""
        Me.Text = "Desglosar Pago"
        CType(Me.jngConsulta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
