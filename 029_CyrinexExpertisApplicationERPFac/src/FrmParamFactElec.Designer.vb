<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmParamFactElec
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmParamFactElec))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatosFacElecPDF = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnDirecPDF = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.TxtDirecPDF = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDirecPDF = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnVerCertTodos = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnVerCertUsuario = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatosFactElecXML = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnDirecXML = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtDirecXML = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDirecXMl = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDatosCertificados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ChkUseLastCer = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FrmTimeStampServer = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtURLTS = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblURLTS = New Cyrinex.Expertis.Engine.UI.Label
        Me.OpenFlDiag = New System.Windows.Forms.OpenFileDialog
        Me.FrmFormatoFacturae = New Cyrinex.Expertis.Engine.UI.Frame
        Me.RdFormatoFactEPES = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.RdFormatoFactXL = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.PnlButtons.suspendlayout()
        Me.FrmDatosFacElecPDF.SuspendLayout()
        Me.FrmDatosFactElecXML.SuspendLayout()
        Me.FrmDatosCertificados.SuspendLayout()
        Me.FrmTimeStampServer.SuspendLayout()
        Me.FrmFormatoFacturae.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 358)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(396, 45)
        Me.PnlButtons.TabIndex = 13
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(201, 7)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(87, 29)
        Me.BtnCancelar.TabIndex = 15
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(108, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(87, 29)
        Me.BtnAceptar.TabIndex = 14
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmDatosFacElecPDF
        '
        Me.FrmDatosFacElecPDF.Controls.Add(Me.BtnDirecPDF)
        Me.FrmDatosFacElecPDF.Controls.Add(Me.TxtDirecPDF)
        Me.FrmDatosFacElecPDF.Controls.Add(Me.LblDirecPDF)
        Me.FrmDatosFacElecPDF.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatosFacElecPDF.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosFacElecPDF.Name = "FrmDatosFacElecPDF"
        Me.FrmDatosFacElecPDF.Size = New System.Drawing.Size(396, 63)
        Me.FrmDatosFacElecPDF.TabIndex = 0
        Me.FrmDatosFacElecPDF.TabStop = False
        Me.FrmDatosFacElecPDF.Text = "Datos Facturación Electrónica PDF"
        '
        'BtnDirecPDF
        '
        Me.BtnDirecPDF.ImageIndex = 0
        Me.BtnDirecPDF.ImageList = Me.ImageList
        Me.BtnDirecPDF.Location = New System.Drawing.Point(356, 35)
        Me.BtnDirecPDF.Name = "BtnDirecPDF"
        Me.BtnDirecPDF.Size = New System.Drawing.Size(35, 23)
        Me.BtnDirecPDF.TabIndex = 2
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "folder_view.ico")
        '
        'TxtDirecPDF
        '
        Me.TxtDirecPDF.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDirecPDF.Location = New System.Drawing.Point(9, 37)
        Me.TxtDirecPDF.Name = "TxtDirecPDF"
        Me.TxtDirecPDF.ReadOnly = True
        Me.TxtDirecPDF.Size = New System.Drawing.Size(341, 21)
        Me.TxtDirecPDF.TabIndex = 1
        '
        'LblDirecPDF
        '
        Me.LblDirecPDF.Location = New System.Drawing.Point(6, 21)
        Me.LblDirecPDF.Name = "LblDirecPDF"
        Me.LblDirecPDF.Size = New System.Drawing.Size(89, 13)
        Me.LblDirecPDF.TabIndex = 0
        Me.LblDirecPDF.Text = "Directorio PDF"
        '
        'BtnVerCertTodos
        '
        Me.BtnVerCertTodos.Location = New System.Drawing.Point(210, 20)
        Me.BtnVerCertTodos.Name = "BtnVerCertTodos"
        Me.BtnVerCertTodos.Size = New System.Drawing.Size(181, 62)
        Me.BtnVerCertTodos.TabIndex = 11
        Me.BtnVerCertTodos.Text = "Verificar todos los certificados del Almacén Personal"
        '
        'BtnVerCertUsuario
        '
        Me.BtnVerCertUsuario.Location = New System.Drawing.Point(9, 20)
        Me.BtnVerCertUsuario.Name = "BtnVerCertUsuario"
        Me.BtnVerCertUsuario.Size = New System.Drawing.Size(181, 62)
        Me.BtnVerCertUsuario.TabIndex = 10
        Me.BtnVerCertUsuario.Text = "Verificar Certificado Seleccionado del Almacén Personal"
        '
        'FrmDatosFactElecXML
        '
        Me.FrmDatosFactElecXML.Controls.Add(Me.BtnDirecXML)
        Me.FrmDatosFactElecXML.Controls.Add(Me.TxtDirecXML)
        Me.FrmDatosFactElecXML.Controls.Add(Me.LblDirecXMl)
        Me.FrmDatosFactElecXML.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatosFactElecXML.Location = New System.Drawing.Point(0, 63)
        Me.FrmDatosFactElecXML.Name = "FrmDatosFactElecXML"
        Me.FrmDatosFactElecXML.Size = New System.Drawing.Size(396, 60)
        Me.FrmDatosFactElecXML.TabIndex = 3
        Me.FrmDatosFactElecXML.TabStop = False
        Me.FrmDatosFactElecXML.Text = "Datos Facturación Electrónica Facturae XML"
        '
        'BtnDirecXML
        '
        Me.BtnDirecXML.ImageIndex = 0
        Me.BtnDirecXML.ImageList = Me.ImageList
        Me.BtnDirecXML.Location = New System.Drawing.Point(355, 31)
        Me.BtnDirecXML.Name = "BtnDirecXML"
        Me.BtnDirecXML.Size = New System.Drawing.Size(35, 23)
        Me.BtnDirecXML.TabIndex = 5
        '
        'TxtDirecXML
        '
        Me.TxtDirecXML.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDirecXML.Location = New System.Drawing.Point(9, 33)
        Me.TxtDirecXML.Name = "TxtDirecXML"
        Me.TxtDirecXML.ReadOnly = True
        Me.TxtDirecXML.Size = New System.Drawing.Size(341, 21)
        Me.TxtDirecXML.TabIndex = 4
        '
        'LblDirecXMl
        '
        Me.LblDirecXMl.Location = New System.Drawing.Point(6, 17)
        Me.LblDirecXMl.Name = "LblDirecXMl"
        Me.LblDirecXMl.Size = New System.Drawing.Size(90, 13)
        Me.LblDirecXMl.TabIndex = 4
        Me.LblDirecXMl.Text = "Directorio XML"
        '
        'FrmDatosCertificados
        '
        Me.FrmDatosCertificados.Controls.Add(Me.ChkUseLastCer)
        Me.FrmDatosCertificados.Controls.Add(Me.BtnVerCertTodos)
        Me.FrmDatosCertificados.Controls.Add(Me.BtnVerCertUsuario)
        Me.FrmDatosCertificados.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmDatosCertificados.Location = New System.Drawing.Point(0, 241)
        Me.FrmDatosCertificados.Name = "FrmDatosCertificados"
        Me.FrmDatosCertificados.Size = New System.Drawing.Size(396, 117)
        Me.FrmDatosCertificados.TabIndex = 9
        Me.FrmDatosCertificados.TabStop = False
        Me.FrmDatosCertificados.Text = "Opciones Certificados"
        '
        'ChkUseLastCer
        '
        Me.ChkUseLastCer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkUseLastCer.Location = New System.Drawing.Point(9, 88)
        Me.ChkUseLastCer.Name = "ChkUseLastCer"
        Me.ChkUseLastCer.Size = New System.Drawing.Size(249, 23)
        Me.ChkUseLastCer.TabIndex = 12
        Me.ChkUseLastCer.Text = "Recordar Último Certificado Usado"
        '
        'FrmTimeStampServer
        '
        Me.FrmTimeStampServer.Controls.Add(Me.TxtURLTS)
        Me.FrmTimeStampServer.Controls.Add(Me.LblURLTS)
        Me.FrmTimeStampServer.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmTimeStampServer.Location = New System.Drawing.Point(0, 123)
        Me.FrmTimeStampServer.Name = "FrmTimeStampServer"
        Me.FrmTimeStampServer.Size = New System.Drawing.Size(396, 62)
        Me.FrmTimeStampServer.TabIndex = 6
        Me.FrmTimeStampServer.TabStop = False
        Me.FrmTimeStampServer.Text = "Servidor TimeStamp Certificados"
        '
        'TxtURLTS
        '
        Me.TxtURLTS.DisabledBackColor = System.Drawing.Color.White
        Me.TxtURLTS.Location = New System.Drawing.Point(9, 33)
        Me.TxtURLTS.Name = "TxtURLTS"
        Me.TxtURLTS.Size = New System.Drawing.Size(381, 21)
        Me.TxtURLTS.TabIndex = 7
        '
        'LblURLTS
        '
        Me.LblURLTS.Location = New System.Drawing.Point(6, 17)
        Me.LblURLTS.Name = "LblURLTS"
        Me.LblURLTS.Size = New System.Drawing.Size(151, 13)
        Me.LblURLTS.TabIndex = 0
        Me.LblURLTS.Text = "URL Servidor TimeStamp"
        '
        'OpenFlDiag
        '
        Me.OpenFlDiag.AddExtension = False
        Me.OpenFlDiag.AutoUpgradeEnabled = False
        Me.OpenFlDiag.CheckFileExists = False
        Me.OpenFlDiag.FileName = "Seleccione Carpeta de Destino"
        Me.OpenFlDiag.ReadOnlyChecked = True
        Me.OpenFlDiag.Title = "Seleccione carpeta donde se generarán los ficheros pdf"
        Me.OpenFlDiag.ValidateNames = False
        '
        'FrmFormatoFacturae
        '
        Me.FrmFormatoFacturae.Controls.Add(Me.RdFormatoFactXL)
        Me.FrmFormatoFacturae.Controls.Add(Me.RdFormatoFactEPES)
        Me.FrmFormatoFacturae.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmFormatoFacturae.Location = New System.Drawing.Point(0, 185)
        Me.FrmFormatoFacturae.Name = "FrmFormatoFacturae"
        Me.FrmFormatoFacturae.Size = New System.Drawing.Size(396, 56)
        Me.FrmFormatoFacturae.TabIndex = 14
        Me.FrmFormatoFacturae.TabStop = False
        Me.FrmFormatoFacturae.Text = "Formato Fichero Facturae"
        '
        'RdFormatoFactEPES
        '
        Me.RdFormatoFactEPES.Location = New System.Drawing.Point(12, 20)
        Me.RdFormatoFactEPES.Name = "RdFormatoFactEPES"
        Me.RdFormatoFactEPES.Size = New System.Drawing.Size(104, 23)
        Me.RdFormatoFactEPES.TabIndex = 0
        Me.RdFormatoFactEPES.Text = "XADES - EPES"
        '
        'RdFormatoFactXL
        '
        Me.RdFormatoFactXL.Location = New System.Drawing.Point(139, 20)
        Me.RdFormatoFactXL.Name = "RdFormatoFactXL"
        Me.RdFormatoFactXL.Size = New System.Drawing.Size(104, 23)
        Me.RdFormatoFactXL.TabIndex = 1
        Me.RdFormatoFactXL.Text = "XADES - XL"
        '
        'FrmParamFactElec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(396, 403)
        Me.Controls.Add(Me.FrmFormatoFacturae)
        Me.Controls.Add(Me.FrmTimeStampServer)
        Me.Controls.Add(Me.FrmDatosFactElecXML)
        Me.Controls.Add(Me.FrmDatosCertificados)
        Me.Controls.Add(Me.FrmDatosFacElecPDF)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmParamFactElec"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración de Facturación / Firma Electrónica"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmDatosFacElecPDF.ResumeLayout(False)
        Me.FrmDatosFacElecPDF.PerformLayout()
        Me.FrmDatosFactElecXML.ResumeLayout(False)
        Me.FrmDatosFactElecXML.PerformLayout()
        Me.FrmDatosCertificados.ResumeLayout(False)
        Me.FrmTimeStampServer.ResumeLayout(False)
        Me.FrmTimeStampServer.PerformLayout()
        Me.FrmFormatoFacturae.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmDatosFacElecPDF As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblDirecPDF As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDirecPDF As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents BtnDirecPDF As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnVerCertTodos As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnVerCertUsuario As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmDatosFactElecXML As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmDatosCertificados As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnDirecXML As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblDirecXMl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDirecXML As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents ChkUseLastCer As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FrmTimeStampServer As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtURLTS As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblURLTS As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents OpenFlDiag As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FrmFormatoFacturae As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents RdFormatoFactXL As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents RdFormatoFactEPES As Cyrinex.Expertis.Engine.UI.RadioButton
End Class
