Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendDocumentGAIA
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
        Dim gridexLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSendDocumentGAIA))
        Dim gridexLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatosEnvio = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtClienteDestino = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblClientDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbDocFormat = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblDocFormat = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbDocRole = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblDocRole = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnRutaFichero = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtRutaFichero = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblRutaFichero = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDescCertificado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.BtnCertificado = New Cyrinex.Expertis.Engine.UI.Button
        Me.OpenFldDoc = New System.Windows.Forms.OpenFileDialog
        Me.FrmCertificado = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlButtons.suspendlayout()
        Me.FrmDatosEnvio.SuspendLayout()
        CType(Me.CmbDocFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbDocRole, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCertificado.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 260)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(333, 44)
        Me.PnlButtons.TabIndex = 7
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(169, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(91, 29)
        Me.BtnCancelar.TabIndex = 9
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(72, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(91, 29)
        Me.BtnAceptar.TabIndex = 8
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmDatosEnvio
        '
        Me.FrmDatosEnvio.Controls.Add(Me.TxtClienteDestino)
        Me.FrmDatosEnvio.Controls.Add(Me.LblClientDestino)
        Me.FrmDatosEnvio.Controls.Add(Me.CmbDocFormat)
        Me.FrmDatosEnvio.Controls.Add(Me.LblDocFormat)
        Me.FrmDatosEnvio.Controls.Add(Me.CmbDocRole)
        Me.FrmDatosEnvio.Controls.Add(Me.LblDocRole)
        Me.FrmDatosEnvio.Controls.Add(Me.BtnRutaFichero)
        Me.FrmDatosEnvio.Controls.Add(Me.TxtRutaFichero)
        Me.FrmDatosEnvio.Controls.Add(Me.LblRutaFichero)
        Me.FrmDatosEnvio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosEnvio.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosEnvio.Name = "FrmDatosEnvio"
        Me.FrmDatosEnvio.Size = New System.Drawing.Size(333, 182)
        Me.FrmDatosEnvio.TabIndex = 0
        Me.FrmDatosEnvio.TabStop = False
        Me.FrmDatosEnvio.Text = "Datos Documento a Enviar"
        '
        'TxtClienteDestino
        '
        Me.TxtClienteDestino.DisabledBackColor = System.Drawing.Color.White
        Me.TxtClienteDestino.Location = New System.Drawing.Point(12, 73)
        Me.TxtClienteDestino.Name = "TxtClienteDestino"
        Me.TxtClienteDestino.Size = New System.Drawing.Size(309, 21)
        Me.TxtClienteDestino.TabIndex = 3
        '
        'LblClientDestino
        '
        Me.LblClientDestino.Location = New System.Drawing.Point(12, 57)
        Me.LblClientDestino.Name = "LblClientDestino"
        Me.LblClientDestino.Size = New System.Drawing.Size(94, 13)
        Me.LblClientDestino.TabIndex = 10
        Me.LblClientDestino.Text = "Cliente Destino"
        '
        'CmbDocFormat
        '
        Me.CmbDocFormat.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        gridexLayout1.LayoutString = resources.GetString("CmbDocFormat_DesignTimeLayout.LayoutString")
        Me.CmbDocFormat.DesignTimeLayout = gridexLayout1
        Me.CmbDocFormat.DisabledBackColor = System.Drawing.Color.White
        Me.CmbDocFormat.DisplayMember = "Text"
        Me.CmbDocFormat.Location = New System.Drawing.Point(12, 113)
        Me.CmbDocFormat.Name = "CmbDocFormat"
        Me.CmbDocFormat.SelectedIndex = -1
        Me.CmbDocFormat.SelectedItem = Nothing
        Me.CmbDocFormat.Size = New System.Drawing.Size(309, 21)
        Me.CmbDocFormat.TabIndex = 4
        Me.CmbDocFormat.ValueMember = "Value"
        '
        'LblDocFormat
        '
        Me.LblDocFormat.Location = New System.Drawing.Point(12, 97)
        Me.LblDocFormat.Name = "LblDocFormat"
        Me.LblDocFormat.Size = New System.Drawing.Size(123, 13)
        Me.LblDocFormat.TabIndex = 6
        Me.LblDocFormat.Text = "Formato Documento"
        '
        'CmbDocRole
        '
        gridexLayout2.LayoutString = resources.GetString("CmbDocRole_DesignTimeLayout.LayoutString")
        Me.CmbDocRole.DesignTimeLayout = gridexLayout2
        Me.CmbDocRole.DisabledBackColor = System.Drawing.Color.White
        Me.CmbDocRole.DisplayMember = "Text"
        Me.CmbDocRole.Location = New System.Drawing.Point(12, 153)
        Me.CmbDocRole.Name = "CmbDocRole"
        Me.CmbDocRole.SelectedIndex = -1
        Me.CmbDocRole.SelectedItem = Nothing
        Me.CmbDocRole.Size = New System.Drawing.Size(309, 21)
        Me.CmbDocRole.TabIndex = 5
        Me.CmbDocRole.ValueMember = "Value"
        '
        'LblDocRole
        '
        Me.LblDocRole.Location = New System.Drawing.Point(12, 137)
        Me.LblDocRole.Name = "LblDocRole"
        Me.LblDocRole.Size = New System.Drawing.Size(94, 13)
        Me.LblDocRole.TabIndex = 3
        Me.LblDocRole.Text = "Rol Documento"
        '
        'BtnRutaFichero
        '
        Me.BtnRutaFichero.Image = CType(resources.GetObject("BtnRutaFichero.Image"), System.Drawing.Image)
        Me.BtnRutaFichero.Location = New System.Drawing.Point(292, 33)
        Me.BtnRutaFichero.Name = "BtnRutaFichero"
        Me.BtnRutaFichero.Size = New System.Drawing.Size(29, 22)
        Me.BtnRutaFichero.TabIndex = 2
        '
        'TxtRutaFichero
        '
        Me.TxtRutaFichero.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRutaFichero.Location = New System.Drawing.Point(12, 33)
        Me.TxtRutaFichero.Name = "TxtRutaFichero"
        Me.TxtRutaFichero.ReadOnly = True
        Me.TxtRutaFichero.Size = New System.Drawing.Size(276, 21)
        Me.TxtRutaFichero.TabIndex = 1
        '
        'LblRutaFichero
        '
        Me.LblRutaFichero.Location = New System.Drawing.Point(12, 17)
        Me.LblRutaFichero.Name = "LblRutaFichero"
        Me.LblRutaFichero.Size = New System.Drawing.Size(48, 13)
        Me.LblRutaFichero.TabIndex = 0
        Me.LblRutaFichero.Text = "Fichero"
        '
        'ULblDescCertificado
        '
        Me.ULblDescCertificado.Location = New System.Drawing.Point(3, 47)
        Me.ULblDescCertificado.Name = "ULblDescCertificado"
        Me.ULblDescCertificado.Size = New System.Drawing.Size(318, 23)
        Me.ULblDescCertificado.TabIndex = 8
        '
        'BtnCertificado
        '
        Me.BtnCertificado.Location = New System.Drawing.Point(6, 20)
        Me.BtnCertificado.Name = "BtnCertificado"
        Me.BtnCertificado.Size = New System.Drawing.Size(315, 24)
        Me.BtnCertificado.TabIndex = 6
        Me.BtnCertificado.Text = "Seleccionar Certificado"
        '
        'OpenFldDoc
        '
        Me.OpenFldDoc.InitialDirectory = "Desktop"
        Me.OpenFldDoc.Title = "Seleccione Documento a enviar"
        '
        'FrmCertificado
        '
        Me.FrmCertificado.Controls.Add(Me.BtnCertificado)
        Me.FrmCertificado.Controls.Add(Me.ULblDescCertificado)
        Me.FrmCertificado.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmCertificado.Location = New System.Drawing.Point(0, 182)
        Me.FrmCertificado.Name = "FrmCertificado"
        Me.FrmCertificado.Size = New System.Drawing.Size(333, 78)
        Me.FrmCertificado.TabIndex = 8
        Me.FrmCertificado.TabStop = False
        Me.FrmCertificado.Text = "Seleccionar Certificado para firmar Documento"
        '
        'frmSendDocumentGAIA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(333, 304)
        Me.Controls.Add(Me.FrmDatosEnvio)
        Me.Controls.Add(Me.FrmCertificado)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSendDocumentGAIA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enviar Documento a GAIA"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmDatosEnvio.ResumeLayout(False)
        Me.FrmDatosEnvio.PerformLayout()
        CType(Me.CmbDocFormat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbDocRole, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCertificado.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmDatosEnvio As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbDocFormat As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblDocFormat As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnCertificado As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbDocRole As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblDocRole As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnRutaFichero As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtRutaFichero As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblRutaFichero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescCertificado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents OpenFldDoc As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LblClientDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtClienteDestino As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FrmCertificado As Cyrinex.Expertis.Engine.UI.Frame
End Class
