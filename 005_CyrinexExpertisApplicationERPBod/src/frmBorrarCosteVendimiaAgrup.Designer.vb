Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBorrarCosteVendimiaAgrup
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

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Private WithEvents cboIDVendimia As Cyrinex.Expertis.Engine.UI.ComboBox
    Private WithEvents AdvIdArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Private WithEvents ulbDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cboIDVendimia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBorrarCosteVendimiaAgrup))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cboIDVendimia = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.AdvIdArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ulbDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.Panel1.SuspendLayout()
        CType(Me.cboIDVendimia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCancelar)
        Me.Panel1.Controls.Add(Me.btnAceptar)
        Me.Panel1.Controls.Add(Me.cboIDVendimia)
        Me.Panel1.Controls.Add(Me.AdvIdArticulo)
        Me.Panel1.Controls.Add(Me.ulbDescArticulo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(480, 135)
        Me.Panel1.TabIndex = 0
        '
        'btnCancelar
        '
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Location = New System.Drawing.Point(288, 83)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(104, 40)
        Me.btnCancelar.TabIndex = 4
        Me.btnCancelar.Text = "Cancelar"
        '
        'btnAceptar
        '
        Me.btnAceptar.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnAceptar.Location = New System.Drawing.Point(96, 83)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(104, 40)
        Me.btnAceptar.TabIndex = 3
        Me.btnAceptar.Text = "Aceptar"
        '
        'cboIDVendimia
        '
        cboIDVendimia_DesignTimeLayout.LayoutString = resources.GetString("cboIDVendimia_DesignTimeLayout.LayoutString")
        Me.cboIDVendimia.DesignTimeLayout = cboIDVendimia_DesignTimeLayout
        Me.cboIDVendimia.DisabledBackColor = System.Drawing.Color.White
        Me.cboIDVendimia.DisplayMember = "Vendimia"
        Me.cboIDVendimia.EntityName = "BdgVendimia"
        Me.cboIDVendimia.Location = New System.Drawing.Point(25, 20)
        Me.cboIDVendimia.Name = "cboIDVendimia"
        Me.cboIDVendimia.SecondaryDataFields = "Vendimia"
        Me.cboIDVendimia.SelectedIndex = -1
        Me.cboIDVendimia.SelectedItem = Nothing
        Me.cboIDVendimia.Size = New System.Drawing.Size(139, 21)
        Me.cboIDVendimia.TabIndex = 64
        Me.cboIDVendimia.ValueMember = "Vendimia"
        '
        'AdvIdArticulo
        '
        Me.AdvIdArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DEscArticulo", Me.ulbDescArticulo)})
        Me.AdvIdArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdArticulo.EntityName = "Articulo"
        Me.AdvIdArticulo.Location = New System.Drawing.Point(25, 43)
        Me.AdvIdArticulo.Name = "AdvIdArticulo"
        Me.AdvIdArticulo.PrimaryDataFields = "IdArticulo"
        Me.AdvIdArticulo.SecondaryDataFields = "IdArticulo"
        Me.AdvIdArticulo.Size = New System.Drawing.Size(139, 23)
        Me.AdvIdArticulo.TabIndex = 65
        Me.AdvIdArticulo.ViewName = "tbmaestroarticulo"
        '
        'ulbDescArticulo
        '
        Me.ulbDescArticulo.Location = New System.Drawing.Point(169, 43)
        Me.ulbDescArticulo.Name = "ulbDescArticulo"
        Me.ulbDescArticulo.Size = New System.Drawing.Size(284, 23)
        Me.ulbDescArticulo.TabIndex = 66
        Me.ulbDescArticulo.UseMnemonic = False
        '
        'frmBorrarCosteVendimiaAgrup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(480, 135)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmBorrarCosteVendimiaAgrup"
        Me.Text = "Borrado Masivo de Coste de Elaboración "
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cboIDVendimia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
