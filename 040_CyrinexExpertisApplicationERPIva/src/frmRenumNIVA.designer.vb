<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRenumNIVA
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cboAñoDecl_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cboContadorFact_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboNDecl_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRenumNIVA))
        cboAñoDecl_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cboNDecl_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cboContadorFact = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboContadorFact = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboAñoDecl = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboAñoDecl = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboNDecl = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboNDecl = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPrimerNum = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lbltxtPrimerNum = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraOrden = New Cyrinex.Expertis.Engine.UI.Frame
        Me.optNum = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optFechaNum = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.FraEtiqueta = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblPrimeraFact = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraEtiqueta2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblUltimoNFacturaIVA = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.cboContadorFact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAñoDecl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNDecl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraOrden.SuspendLayout()
        Me.FraEtiqueta.SuspendLayout()
        Me.FraEtiqueta2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(155, 398)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(71, 25)
        Me.cmdAceptar.TabIndex = 5
        Me.cmdAceptar.Text = "Aceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(235, 398)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(71, 25)
        Me.cmdCancelar.TabIndex = 6
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cboContadorFact
        '
        cboContadorFact_DesignTimeLayout.LayoutString = resources.GetString("cboContadorFact_DesignTimeLayout.LayoutString")
        Me.cboContadorFact.DesignTimeLayout = cboContadorFact_DesignTimeLayout
        Me.cboContadorFact.DisabledBackColor = System.Drawing.Color.White
        Me.cboContadorFact.DisplayMember = "IDContador"
        Me.cboContadorFact.Location = New System.Drawing.Point(200, 59)
        Me.cboContadorFact.Name = "cboContadorFact"
        Me.cboContadorFact.SelectedIndex = -1
        Me.cboContadorFact.SelectedItem = Nothing
        Me.cboContadorFact.Size = New System.Drawing.Size(104, 21)
        Me.cboContadorFact.TabIndex = 10
        Me.cboContadorFact.ValueMember = "IDContador"
        '
        'lblcboContadorFact
        '
        Me.lblcboContadorFact.Location = New System.Drawing.Point(12, 63)
        Me.lblcboContadorFact.Name = "lblcboContadorFact"
        Me.lblcboContadorFact.Size = New System.Drawing.Size(106, 13)
        Me.lblcboContadorFact.TabIndex = 7
        Me.lblcboContadorFact.Text = "Contador Factura"
        '
        'cboAñoDecl
        '
        cboAñoDecl_DesignTimeLayout.LayoutString = resources.GetString("cboAñoDecl_DesignTimeLayout.LayoutString")
        Me.cboAñoDecl.DesignTimeLayout = cboAñoDecl_DesignTimeLayout
        Me.cboAñoDecl.DisabledBackColor = System.Drawing.Color.White
        Me.cboAñoDecl.DisplayMember = "AñoDeclaracionIVA"
        Me.cboAñoDecl.Location = New System.Drawing.Point(200, 7)
        Me.cboAñoDecl.Name = "cboAñoDecl"
        Me.cboAñoDecl.SelectedIndex = -1
        Me.cboAñoDecl.SelectedItem = Nothing
        Me.cboAñoDecl.Size = New System.Drawing.Size(104, 21)
        Me.cboAñoDecl.TabIndex = 0
        Me.cboAñoDecl.ValueMember = "AñoDeclaracionIVA"
        '
        'lblcboAñoDecl
        '
        Me.lblcboAñoDecl.Location = New System.Drawing.Point(12, 11)
        Me.lblcboAñoDecl.Name = "lblcboAñoDecl"
        Me.lblcboAñoDecl.Size = New System.Drawing.Size(137, 13)
        Me.lblcboAñoDecl.TabIndex = 12
        Me.lblcboAñoDecl.Tag = "IdRec=5211;"
        Me.lblcboAñoDecl.Text = "Año Declaración I.V.A."
        '
        'cboNDecl
        '
        cboNDecl_DesignTimeLayout.LayoutString = resources.GetString("cboNDecl_DesignTimeLayout.LayoutString")
        Me.cboNDecl.DesignTimeLayout = cboNDecl_DesignTimeLayout
        Me.cboNDecl.DisabledBackColor = System.Drawing.Color.White
        Me.cboNDecl.DisplayMember = "NDeclaracionIVA"
        Me.cboNDecl.Location = New System.Drawing.Point(200, 33)
        Me.cboNDecl.Name = "cboNDecl"
        Me.cboNDecl.SelectedIndex = -1
        Me.cboNDecl.SelectedItem = Nothing
        Me.cboNDecl.Size = New System.Drawing.Size(104, 21)
        Me.cboNDecl.TabIndex = 1
        Me.cboNDecl.ValueMember = "NDeclaracionIVA"
        '
        'lblcboNDecl
        '
        Me.lblcboNDecl.Location = New System.Drawing.Point(12, 37)
        Me.lblcboNDecl.Name = "lblcboNDecl"
        Me.lblcboNDecl.Size = New System.Drawing.Size(145, 13)
        Me.lblcboNDecl.TabIndex = 14
        Me.lblcboNDecl.Tag = "IdRec=5210;"
        Me.lblcboNDecl.Text = "Núm. Declaración I.V.A."
        '
        'txtPrimerNum
        '
        Me.txtPrimerNum.DisabledBackColor = System.Drawing.Color.White
        Me.txtPrimerNum.Location = New System.Drawing.Point(231, 350)
        Me.txtPrimerNum.Name = "txtPrimerNum"
        Me.txtPrimerNum.Size = New System.Drawing.Size(73, 21)
        Me.txtPrimerNum.TabIndex = 4
        '
        'lbltxtPrimerNum
        '
        Me.lbltxtPrimerNum.Location = New System.Drawing.Point(12, 352)
        Me.lbltxtPrimerNum.Name = "lbltxtPrimerNum"
        Me.lbltxtPrimerNum.Size = New System.Drawing.Size(213, 13)
        Me.lbltxtPrimerNum.TabIndex = 16
        Me.lbltxtPrimerNum.Tag = ""
        Me.lbltxtPrimerNum.Text = "Primer Número de IVA a renumerar"
        '
        'FraOrden
        '
        Me.FraOrden.Controls.Add(Me.optNum)
        Me.FraOrden.Controls.Add(Me.optFechaNum)
        Me.FraOrden.Location = New System.Drawing.Point(9, 273)
        Me.FraOrden.Name = "FraOrden"
        Me.FraOrden.Size = New System.Drawing.Size(295, 71)
        Me.FraOrden.TabIndex = 7
        Me.FraOrden.TabStop = False
        Me.FraOrden.Tag = "IdRec=5215;"
        Me.FraOrden.Text = "Orden de Renumeración"
        '
        'optNum
        '
        Me.optNum.Location = New System.Drawing.Point(24, 40)
        Me.optNum.Name = "optNum"
        Me.optNum.Size = New System.Drawing.Size(180, 21)
        Me.optNum.TabIndex = 5
        Me.optNum.Text = "Por Número de Factura"
        '
        'optFechaNum
        '
        Me.optFechaNum.Checked = True
        Me.optFechaNum.Location = New System.Drawing.Point(24, 16)
        Me.optFechaNum.Name = "optFechaNum"
        Me.optFechaNum.Size = New System.Drawing.Size(201, 21)
        Me.optFechaNum.TabIndex = 4
        Me.optFechaNum.TabStop = True
        Me.optFechaNum.Text = "Por Fecha y Número de Factura"
        '
        'FraEtiqueta
        '
        Me.FraEtiqueta.Controls.Add(Me.lblPrimeraFact)
        Me.FraEtiqueta.Location = New System.Drawing.Point(9, 79)
        Me.FraEtiqueta.Name = "FraEtiqueta"
        Me.FraEtiqueta.Size = New System.Drawing.Size(295, 92)
        Me.FraEtiqueta.TabIndex = 9
        Me.FraEtiqueta.TabStop = False
        '
        'lblPrimeraFact
        '
        Me.lblPrimeraFact.AutoSize = False
        Me.lblPrimeraFact.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPrimeraFact.Location = New System.Drawing.Point(3, 17)
        Me.lblPrimeraFact.Name = "lblPrimeraFact"
        Me.lblPrimeraFact.Size = New System.Drawing.Size(289, 72)
        Me.lblPrimeraFact.TabIndex = 12
        '
        'FraEtiqueta2
        '
        Me.FraEtiqueta2.Controls.Add(Me.LblUltimoNFacturaIVA)
        Me.FraEtiqueta2.Location = New System.Drawing.Point(9, 177)
        Me.FraEtiqueta2.Name = "FraEtiqueta2"
        Me.FraEtiqueta2.Size = New System.Drawing.Size(295, 90)
        Me.FraEtiqueta2.TabIndex = 17
        Me.FraEtiqueta2.TabStop = False
        '
        'LblUltimoNFacturaIVA
        '
        Me.LblUltimoNFacturaIVA.AutoSize = False
        Me.LblUltimoNFacturaIVA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblUltimoNFacturaIVA.Location = New System.Drawing.Point(3, 17)
        Me.LblUltimoNFacturaIVA.Name = "LblUltimoNFacturaIVA"
        Me.LblUltimoNFacturaIVA.Size = New System.Drawing.Size(289, 70)
        Me.LblUltimoNFacturaIVA.TabIndex = 12
        '
        'frmRenumNIVA
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(312, 430)
        Me.Controls.Add(Me.FraEtiqueta2)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.lblcboContadorFact)
        Me.Controls.Add(Me.lblcboAñoDecl)
        Me.Controls.Add(Me.lblcboNDecl)
        Me.Controls.Add(Me.lbltxtPrimerNum)
        Me.Controls.Add(Me.cboContadorFact)
        Me.Controls.Add(Me.cboAñoDecl)
        Me.Controls.Add(Me.cboNDecl)
        Me.Controls.Add(Me.txtPrimerNum)
        Me.Controls.Add(Me.FraOrden)
        Me.Controls.Add(Me.FraEtiqueta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRenumNIVA"
        Me.Text = "Renumeración IVA"
        CType(Me.cboContadorFact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAñoDecl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNDecl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraOrden.ResumeLayout(False)
        Me.FraEtiqueta.ResumeLayout(False)
        Me.FraEtiqueta2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblPrimeraFact As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents optNum As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optFechaNum As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents cboContadorFact As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblcboContadorFact As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboAñoDecl As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblcboAñoDecl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboNDecl As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblcboNDecl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPrimerNum As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lbltxtPrimerNum As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraOrden As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraEtiqueta2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblUltimoNFacturaIVA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraEtiqueta As Cyrinex.Expertis.Engine.UI.Frame
End Class
