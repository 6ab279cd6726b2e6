Imports Cyrinex.Expertis.Application.ERP.ObraPromo
Namespace Global.Cyrinex.Lornezo.Application.ERP.ObraPromo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddVencimientos
    Inherits Cyrinex.Lornezo.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtImporteTrabajo As Cyrinex.Lornezo.Engine.UI.NumericTextBox
    Friend WithEvents cmbGeneraHitos As Cyrinex.Lornezo.Engine.UI.Button
    Friend WithEvents lblImporteTrabajo As Cyrinex.Lornezo.Engine.UI.Label
    Friend WithEvents lblNObra As Cyrinex.Lornezo.Engine.UI.Label
    Friend WithEvents txtNObra As Cyrinex.Lornezo.Engine.UI.TextBox
    Friend WithEvents GridCadencia As Cyrinex.Lornezo.Engine.UI.Grid
    Friend WithEvents lblTipoLocal As Cyrinex.Lornezo.Engine.UI.Label
    Friend WithEvents txtIDClaseLocal As Cyrinex.Lornezo.Engine.UI.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridCadencia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddVencimientos))
        Me.cmbGeneraHitos = New Cyrinex.Lornezo.Engine.UI.Button
        Me.txtImporteTrabajo = New Cyrinex.Lornezo.Engine.UI.NumericTextBox
        Me.lblImporteTrabajo = New Cyrinex.Lornezo.Engine.UI.Label
        Me.txtIDClaseLocal = New Cyrinex.Lornezo.Engine.UI.TextBox
        Me.lblTipoLocal = New Cyrinex.Lornezo.Engine.UI.Label
        Me.lblNObra = New Cyrinex.Lornezo.Engine.UI.Label
        Me.txtNObra = New Cyrinex.Lornezo.Engine.UI.TextBox
        Me.GridCadencia = New Cyrinex.Lornezo.Engine.UI.Grid
        CType(Me.GridCadencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbGeneraHitos
        '
        Me.cmbGeneraHitos.Location = New System.Drawing.Point(305, 277)
        Me.cmbGeneraHitos.Name = "cmbGeneraHitos"
        Me.cmbGeneraHitos.Size = New System.Drawing.Size(128, 40)
        Me.cmbGeneraHitos.TabIndex = 10
        Me.cmbGeneraHitos.Text = "Generar Vencimientos"
        '
        'txtImporteTrabajo
        '
        Me.txtImporteTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteTrabajo.Enabled = False
        Me.txtImporteTrabajo.Location = New System.Drawing.Point(603, 30)
        Me.txtImporteTrabajo.Name = "txtImporteTrabajo"
        Me.txtImporteTrabajo.Size = New System.Drawing.Size(133, 21)
        Me.txtImporteTrabajo.TabIndex = 6
        '
        'lblImporteTrabajo
        '
        Me.lblImporteTrabajo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblImporteTrabajo.Location = New System.Drawing.Point(497, 34)
        Me.lblImporteTrabajo.Name = "lblImporteTrabajo"
        Me.lblImporteTrabajo.Size = New System.Drawing.Size(101, 13)
        Me.lblImporteTrabajo.TabIndex = 14
        Me.lblImporteTrabajo.Tag = ""
        Me.lblImporteTrabajo.Text = "Importe Trabajo"
        '
        'txtIDClaseLocal
        '
        Me.txtIDClaseLocal.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDClaseLocal.Enabled = False
        Me.txtIDClaseLocal.Location = New System.Drawing.Point(75, 30)
        Me.txtIDClaseLocal.Name = "txtIDClaseLocal"
        Me.txtIDClaseLocal.Size = New System.Drawing.Size(127, 21)
        Me.txtIDClaseLocal.TabIndex = 5
        '
        'lblTipoLocal
        '
        Me.lblTipoLocal.Location = New System.Drawing.Point(5, 34)
        Me.lblTipoLocal.Name = "lblTipoLocal"
        Me.lblTipoLocal.Size = New System.Drawing.Size(64, 13)
        Me.lblTipoLocal.TabIndex = 15
        Me.lblTipoLocal.Tag = ""
        Me.lblTipoLocal.Text = "Tipo Local"
        '
        'lblNObra
        '
        Me.lblNObra.Location = New System.Drawing.Point(5, 9)
        Me.lblNObra.Name = "lblNObra"
        Me.lblNObra.Size = New System.Drawing.Size(53, 13)
        Me.lblNObra.TabIndex = 18
        Me.lblNObra.Tag = ""
        Me.lblNObra.Text = "Nº Obra"
        '
        'txtNObra
        '
        Me.txtNObra.DisabledBackColor = System.Drawing.Color.White
        Me.txtNObra.Enabled = False
        Me.txtNObra.Location = New System.Drawing.Point(75, 5)
        Me.txtNObra.Name = "txtNObra"
        Me.txtNObra.Size = New System.Drawing.Size(128, 21)
        Me.txtNObra.TabIndex = 21
        '
        'GridCadencia
        '
        Me.GridCadencia.AdvSearchColumns = New Cyrinex.Lornezo.Engine.UI.AdvSearchColumns(New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn() {New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo"), New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn("IDFormaPago", "FormaPago", "IDFormaPago"), New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn("IDPromoClaseVencimiento", "ObraPromoClaseVencimiento", "IDPromoClaseVencimiento", New Cyrinex.Lornezo.Engine.UI.ASSelectedColumns(New Cyrinex.Lornezo.Engine.UI.ASSelectedColumn() {New Cyrinex.Lornezo.Engine.UI.ASSelectedColumn("DescClaseVencimiento", "DescClaseVencimiento"), New Cyrinex.Lornezo.Engine.UI.ASSelectedColumn("TipoVencimiento", "TipoVencimiento")}))})
        GridCadencia_DesignTimeLayout.LayoutString = resources.GetString("GridCadencia_DesignTimeLayout.LayoutString")
        Me.GridCadencia.DesignTimeLayout = GridCadencia_DesignTimeLayout
        Me.GridCadencia.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCadencia.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCadencia.EntityName = ""
        Me.GridCadencia.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridCadencia.FrozenColumns = 3
        Me.GridCadencia.Location = New System.Drawing.Point(3, 56)
        Me.GridCadencia.Name = "GridCadencia"
        Me.GridCadencia.PrimaryDataFields = ""
        Me.GridCadencia.SecondaryDataFields = ""
        Me.GridCadencia.Size = New System.Drawing.Size(733, 217)
        Me.GridCadencia.TabIndex = 47
        Me.GridCadencia.ViewName = "vObraPromoFrmGenerarVtos"
        '
        'frmAddVencimientos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(739, 321)
        Me.Controls.Add(Me.GridCadencia)
        Me.Controls.Add(Me.txtNObra)
        Me.Controls.Add(Me.cmbGeneraHitos)
        Me.Controls.Add(Me.lblImporteTrabajo)
        Me.Controls.Add(Me.lblTipoLocal)
        Me.Controls.Add(Me.lblNObra)
        Me.Controls.Add(Me.txtImporteTrabajo)
        Me.Controls.Add(Me.txtIDClaseLocal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddVencimientos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generación de Vencimientos de Trabajos"
        CType(Me.GridCadencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
