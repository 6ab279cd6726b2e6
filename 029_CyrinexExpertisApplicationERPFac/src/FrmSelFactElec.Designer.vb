<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelFactElec
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CmbInformes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSelFactElec))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FrmOptions = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.CmbInformes = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblFormatoPDF = New Cyrinex.Expertis.Engine.UI.Label()
        Me.RdFichXML = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.RdFichPDF = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.FrmOptionsFinal = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ChkEnvioMail = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkFirmar = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkGenFichero = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.PnlButtons.SuspendLayout()
        Me.FrmOptions.SuspendLayout()
        CType(Me.CmbInformes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmOptionsFinal.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 228)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(260, 49)
        Me.PnlButtons.TabIndex = 3
        '
        'btnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(143, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(101, 34)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'btnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(26, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(101, 34)
        Me.BtnAceptar.TabIndex = 4
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmOptions
        '
        Me.FrmOptions.Controls.Add(Me.CmbInformes)
        Me.FrmOptions.Controls.Add(Me.LblFormatoPDF)
        Me.FrmOptions.Controls.Add(Me.RdFichXML)
        Me.FrmOptions.Controls.Add(Me.RdFichPDF)
        Me.FrmOptions.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmOptions.Location = New System.Drawing.Point(0, 0)
        Me.FrmOptions.Name = "FrmOptions"
        Me.FrmOptions.Size = New System.Drawing.Size(260, 123)
        Me.FrmOptions.TabIndex = 0
        Me.FrmOptions.TabStop = False
        Me.FrmOptions.Text = "Frame1"
        '
        'CmbInformes
        '
        CmbInformes_DesignTimeLayout.LayoutString = resources.GetString("CmbInformes_DesignTimeLayout.LayoutString")
        Me.CmbInformes.DesignTimeLayout = CmbInformes_DesignTimeLayout
        Me.CmbInformes.DisabledBackColor = System.Drawing.Color.White
        Me.CmbInformes.DisplayMember = "Caption"
        Me.CmbInformes.Location = New System.Drawing.Point(101, 49)
        Me.CmbInformes.Name = "CmbInformes"
        Me.CmbInformes.SelectedIndex = -1
        Me.CmbInformes.SelectedItem = Nothing
        Me.CmbInformes.Size = New System.Drawing.Size(143, 21)
        Me.CmbInformes.TabIndex = 4
        Me.CmbInformes.ValueMember = "Alias"
        '
        'LblFormatoPDF
        '
        Me.LblFormatoPDF.Location = New System.Drawing.Point(12, 53)
        Me.LblFormatoPDF.Name = "LblFormatoPDF"
        Me.LblFormatoPDF.Size = New System.Drawing.Size(80, 13)
        Me.LblFormatoPDF.TabIndex = 3
        Me.LblFormatoPDF.Text = "Formato PDF"
        '
        'RdFichXML
        '
        Me.RdFichXML.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RdFichXML.Location = New System.Drawing.Point(12, 80)
        Me.RdFichXML.Name = "RdFichXML"
        Me.RdFichXML.Size = New System.Drawing.Size(232, 23)
        Me.RdFichXML.TabIndex = 2
        Me.RdFichXML.Text = "Generar Fichero en XML (Facturae)"
        '
        'RdFichPDF
        '
        Me.RdFichPDF.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RdFichPDF.Location = New System.Drawing.Point(12, 20)
        Me.RdFichPDF.Name = "RdFichPDF"
        Me.RdFichPDF.Size = New System.Drawing.Size(232, 23)
        Me.RdFichPDF.TabIndex = 1
        Me.RdFichPDF.Text = "Generar Fichero en PDF"
        '
        'FrmOptionsFinal
        '
        Me.FrmOptionsFinal.Controls.Add(Me.ChkEnvioMail)
        Me.FrmOptionsFinal.Controls.Add(Me.ChkFirmar)
        Me.FrmOptionsFinal.Controls.Add(Me.ChkGenFichero)
        Me.FrmOptionsFinal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmOptionsFinal.Location = New System.Drawing.Point(0, 123)
        Me.FrmOptionsFinal.Name = "FrmOptionsFinal"
        Me.FrmOptionsFinal.Size = New System.Drawing.Size(260, 105)
        Me.FrmOptionsFinal.TabIndex = 4
        Me.FrmOptionsFinal.TabStop = False
        Me.FrmOptionsFinal.Text = "¿Qué desea Hacer? ..."
        '
        'chkEnvioMail
        '
        Me.ChkEnvioMail.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkEnvioMail.Enabled = False
        Me.ChkEnvioMail.Location = New System.Drawing.Point(12, 78)
        Me.ChkEnvioMail.Name = "ChkEnvioMail"
        Me.ChkEnvioMail.Size = New System.Drawing.Size(232, 23)
        Me.ChkEnvioMail.TabIndex = 2
        Me.ChkEnvioMail.Text = "Envío por Correo Elec."
        '
        'chkFirmar
        '
        Me.ChkFirmar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFirmar.Location = New System.Drawing.Point(12, 49)
        Me.ChkFirmar.Name = "ChkFirmar"
        Me.ChkFirmar.Size = New System.Drawing.Size(232, 23)
        Me.ChkFirmar.TabIndex = 1
        Me.ChkFirmar.Text = "Firmar Fichero"
        '
        'ChkGenFichero
        '
        Me.ChkGenFichero.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkGenFichero.Checked = True
        Me.ChkGenFichero.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkGenFichero.Enabled = False
        Me.ChkGenFichero.Location = New System.Drawing.Point(12, 20)
        Me.ChkGenFichero.Name = "ChkGenFichero"
        Me.ChkGenFichero.Size = New System.Drawing.Size(232, 23)
        Me.ChkGenFichero.TabIndex = 0
        Me.ChkGenFichero.Text = "Generar Fichero"
        '
        'frmSelFactElec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(260, 277)
        Me.Controls.Add(Me.FrmOptionsFinal)
        Me.Controls.Add(Me.FrmOptions)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSelFactElec"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleccione un Formato"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmOptions.ResumeLayout(False)
        Me.FrmOptions.PerformLayout()
        CType(Me.CmbInformes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmOptionsFinal.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmOptions As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents RdFichXML As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents RdFichPDF As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents FrmOptionsFinal As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ChkEnvioMail As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkFirmar As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkGenFichero As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents CmbInformes As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblFormatoPDF As Cyrinex.Expertis.Engine.UI.Label
End Class
