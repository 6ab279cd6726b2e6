<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLanzarCosteVendimiaAgrup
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

    ' NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    ' Se puede modificar utilizando el Diseñador de Windows Forms.  
    ' No lo modifique con el editor de código.
    Private WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Private WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Private WithEvents cboFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Private WithEvents AdvIdArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Private WithEvents ntbCoste As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Private WithEvents lblFwiVendimia As Cyrinex.Expertis.Engine.UI.Label
    Private WithEvents ulbDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents cboIDVendimia As Cyrinex.Expertis.Engine.UI.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim cboIDVendimia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLanzarCosteVendimiaAgrup))
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.AdvIdArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cboFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ntbCoste = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiVendimia = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboIDVendimia = New Cyrinex.Expertis.Engine.UI.ComboBox
        CType(Me.cboIDVendimia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(346, 114)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(104, 40)
        Me.btnCancelar.TabIndex = 16
        Me.btnCancelar.Text = "Cancelar"
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(104, 114)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(104, 40)
        Me.btnAceptar.TabIndex = 14
        Me.btnAceptar.Text = "Aceptar"
        '
        'AdvIdArticulo
        '
        Me.AdvIdArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DEscArticulo", Me.ulbDescArticulo)})
        Me.AdvIdArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdArticulo.EntityName = "Articulo"
        Me.AdvIdArticulo.Location = New System.Drawing.Point(104, 33)
        Me.AdvIdArticulo.Name = "AdvIdArticulo"
        Me.AdvIdArticulo.PrimaryDataFields = "IdArticulo"
        Me.AdvIdArticulo.SecondaryDataFields = "IdArticulo"
        Me.AdvIdArticulo.Size = New System.Drawing.Size(104, 23)
        Me.AdvIdArticulo.TabIndex = 1
        Me.AdvIdArticulo.ViewName = "tbmaestroarticulo"
        '
        'ulbDescArticulo
        '
        Me.ulbDescArticulo.Location = New System.Drawing.Point(216, 33)
        Me.ulbDescArticulo.Name = "ulbDescArticulo"
        Me.ulbDescArticulo.Size = New System.Drawing.Size(316, 23)
        Me.ulbDescArticulo.TabIndex = 63
        Me.ulbDescArticulo.UseMnemonic = False
        '
        'cboFecha
        '
        Me.cboFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cboFecha.Location = New System.Drawing.Point(104, 58)
        Me.cboFecha.Name = "cboFecha"
        Me.cboFecha.Size = New System.Drawing.Size(104, 21)
        Me.cboFecha.TabIndex = 2
        '
        'ntbCoste
        '
        Me.ntbCoste.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCoste.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.Currency
        Me.ntbCoste.FormatString = "#,0.00000000"
        Me.ntbCoste.Location = New System.Drawing.Point(104, 81)
        Me.ntbCoste.Name = "ntbCoste"
        Me.ntbCoste.Size = New System.Drawing.Size(104, 21)
        Me.ntbCoste.TabIndex = 3
        '
        'lblFwiVendimia
        '
        Me.lblFwiVendimia.Location = New System.Drawing.Point(8, 14)
        Me.lblFwiVendimia.Name = "lblFwiVendimia"
        Me.lblFwiVendimia.Size = New System.Drawing.Size(59, 13)
        Me.lblFwiVendimia.TabIndex = 62
        Me.lblFwiVendimia.Tag = ""
        Me.lblFwiVendimia.Text = "Vendimia"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 66
        Me.Label3.Text = "Coste / Litro"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "Calidad Uva"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Fecha"
        '
        'cboIDVendimia
        '
        cboIDVendimia_DesignTimeLayout.LayoutString = resources.GetString("cboIDVendimia_DesignTimeLayout.LayoutString")
        Me.cboIDVendimia.DesignTimeLayout = cboIDVendimia_DesignTimeLayout
        Me.cboIDVendimia.DisabledBackColor = System.Drawing.Color.White
        Me.cboIDVendimia.DisplayMember = "Vendimia"
        Me.cboIDVendimia.EntityName = "BdgVendimia"
        Me.cboIDVendimia.Location = New System.Drawing.Point(104, 10)
        Me.cboIDVendimia.Name = "cboIDVendimia"
        Me.cboIDVendimia.SecondaryDataFields = "Vendimia"
        Me.cboIDVendimia.SelectedIndex = -1
        Me.cboIDVendimia.SelectedItem = Nothing
        Me.cboIDVendimia.Size = New System.Drawing.Size(104, 21)
        Me.cboIDVendimia.TabIndex = 0
        Me.cboIDVendimia.ValueMember = "Vendimia"
        '
        'frmLanzarCosteVendimiaAgrup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(547, 164)
        Me.Controls.Add(Me.cboIDVendimia)
        Me.Controls.Add(Me.lblFwiVendimia)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ntbCoste)
        Me.Controls.Add(Me.cboFecha)
        Me.Controls.Add(Me.AdvIdArticulo)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.ulbDescArticulo)
        Me.Name = "frmLanzarCosteVendimiaAgrup"
        Me.Text = "Imputación de Coste de Elaboración"
        CType(Me.cboIDVendimia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
