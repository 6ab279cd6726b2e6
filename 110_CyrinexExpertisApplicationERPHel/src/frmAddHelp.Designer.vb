Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAddHelp
#Region "Código generado por el Diseñador de Windows Forms "
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'U.N.C. Microsoft Windows Forms para la clase anulaciones de secciones de código mediante clases base 
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'U.N.C. Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento 
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cbxHelpType_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddHelp))
        Me.pnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.txtAlias = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAlias = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDescHelp = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescAyuda = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFileHelp = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtFileHelp = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cbxHelpType = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblHelpType = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtOrden = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbRutaHelp = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.pnlButtons.suspendlayout()
        CType(Me.cbxHelpType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.cmbCancelar)
        Me.pnlButtons.Controls.Add(Me.cmbAceptar)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(0, 104)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(423, 39)
        Me.pnlButtons.TabIndex = 6
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(214, 5)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 8
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(114, 5)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.cmbAceptar.TabIndex = 7
        Me.cmbAceptar.Text = "Aceptar"
        '
        'txtAlias
        '
        Me.txtAlias.DisabledBackColor = System.Drawing.Color.White
        Me.txtAlias.Location = New System.Drawing.Point(92, 7)
        Me.txtAlias.Name = "txtAlias"
        Me.txtAlias.Size = New System.Drawing.Size(118, 21)
        Me.txtAlias.TabIndex = 0
        '
        'lblAlias
        '
        Me.lblAlias.Location = New System.Drawing.Point(8, 11)
        Me.lblAlias.Name = "lblAlias"
        Me.lblAlias.Size = New System.Drawing.Size(34, 13)
        Me.lblAlias.TabIndex = 2
        Me.lblAlias.Text = "Alias"
        '
        'lblDescHelp
        '
        Me.lblDescHelp.Location = New System.Drawing.Point(8, 35)
        Me.lblDescHelp.Name = "lblDescHelp"
        Me.lblDescHelp.Size = New System.Drawing.Size(79, 13)
        Me.lblDescHelp.TabIndex = 4
        Me.lblDescHelp.Text = "Texto Ayuda"
        '
        'txtDescAyuda
        '
        Me.txtDescAyuda.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescAyuda.Location = New System.Drawing.Point(92, 31)
        Me.txtDescAyuda.Name = "txtDescAyuda"
        Me.txtDescAyuda.Size = New System.Drawing.Size(323, 21)
        Me.txtDescAyuda.TabIndex = 1
        '
        'lblFileHelp
        '
        Me.lblFileHelp.Location = New System.Drawing.Point(8, 59)
        Me.lblFileHelp.Name = "lblFileHelp"
        Me.lblFileHelp.Size = New System.Drawing.Size(73, 13)
        Me.lblFileHelp.TabIndex = 6
        Me.lblFileHelp.Text = "Ruta Ayuda"
        '
        'txtFileHelp
        '
        Me.txtFileHelp.DisabledBackColor = System.Drawing.Color.White
        Me.txtFileHelp.Location = New System.Drawing.Point(92, 55)
        Me.txtFileHelp.Name = "txtFileHelp"
        Me.txtFileHelp.Size = New System.Drawing.Size(299, 21)
        Me.txtFileHelp.TabIndex = 2
        '
        'cbxHelpType
        '
        cbxHelpType_DesignTimeLayout.LayoutString = resources.GetString("cbxHelpType_DesignTimeLayout.LayoutString")
        Me.cbxHelpType.DesignTimeLayout = cbxHelpType_DesignTimeLayout
        Me.cbxHelpType.DisabledBackColor = System.Drawing.Color.White
        Me.cbxHelpType.Location = New System.Drawing.Point(92, 79)
        Me.cbxHelpType.Name = "cbxHelpType"
        Me.cbxHelpType.SelectedIndex = -1
        Me.cbxHelpType.SelectedItem = Nothing
        Me.cbxHelpType.Size = New System.Drawing.Size(118, 21)
        Me.cbxHelpType.TabIndex = 4
        '
        'lblHelpType
        '
        Me.lblHelpType.Location = New System.Drawing.Point(8, 83)
        Me.lblHelpType.Name = "lblHelpType"
        Me.lblHelpType.Size = New System.Drawing.Size(71, 13)
        Me.lblHelpType.TabIndex = 8
        Me.lblHelpType.Text = "Tipo Ayuda"
        '
        'txtOrden
        '
        Me.txtOrden.DecimalDigits = 0
        Me.txtOrden.DisabledBackColor = System.Drawing.Color.White
        Me.txtOrden.Location = New System.Drawing.Point(360, 79)
        Me.txtOrden.Name = "txtOrden"
        Me.txtOrden.Size = New System.Drawing.Size(55, 21)
        Me.txtOrden.TabIndex = 5
        '
        'lblOrden
        '
        Me.lblOrden.Location = New System.Drawing.Point(312, 83)
        Me.lblOrden.Name = "lblOrden"
        Me.lblOrden.Size = New System.Drawing.Size(42, 13)
        Me.lblOrden.TabIndex = 10
        Me.lblOrden.Text = "Orden"
        '
        'cmbRutaHelp
        '
        Me.cmbRutaHelp.ImageIndex = 0
        Me.cmbRutaHelp.ImageList = Me.ImageList1
        Me.cmbRutaHelp.Location = New System.Drawing.Point(394, 55)
        Me.cmbRutaHelp.Name = "cmbRutaHelp"
        Me.cmbRutaHelp.Size = New System.Drawing.Size(21, 21)
        Me.cmbRutaHelp.TabIndex = 3
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder.ico")
        '
        'frmAddHelp
        '
        Me.ClientSize = New System.Drawing.Size(423, 143)
        Me.Controls.Add(Me.cmbRutaHelp)
        Me.Controls.Add(Me.lblOrden)
        Me.Controls.Add(Me.txtOrden)
        Me.Controls.Add(Me.lblHelpType)
        Me.Controls.Add(Me.cbxHelpType)
        Me.Controls.Add(Me.lblFileHelp)
        Me.Controls.Add(Me.txtFileHelp)
        Me.Controls.Add(Me.lblDescHelp)
        Me.Controls.Add(Me.txtDescAyuda)
        Me.Controls.Add(Me.lblAlias)
        Me.Controls.Add(Me.txtAlias)
        Me.Controls.Add(Me.pnlButtons)
        Me.Name = "frmAddHelp"
        Me.Text = "Alta de Ayudas"
        Me.pnlButtons.resumeLayout(False)
        CType(Me.cbxHelpType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtAlias As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblAlias As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDescHelp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescAyuda As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFileHelp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtFileHelp As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cbxHelpType As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblHelpType As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtOrden As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblOrden As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbRutaHelp As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

#End Region

End Class
