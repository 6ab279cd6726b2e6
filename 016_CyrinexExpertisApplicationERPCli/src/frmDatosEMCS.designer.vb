Partial Public Class frmDatosEMCS
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents CancelButt As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents OKButton As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraContenedor As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fraIntra As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frmInterno As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents txtDuracionTrans As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDuracion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtSynolor As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents chkLugarEntrega As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkDestinatario As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblTipoDestinoIntra As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTipoDestinoInter As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAduanaExport As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAutoridadAgro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoDestino As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxTipoDestinoInter As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbAutCompDestino As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxCodigoAduanaIntra As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblSYNOLOR As Cyrinex.Expertis.Engine.UI.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim FraArticulo_Fill_Panel_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatosEMCS))
        Dim cbxTipoDestino_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbAutCompDestino_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTipoDestinoInter_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CancelButt = New Cyrinex.Expertis.Engine.UI.Button
        Me.OKButton = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraContenedor = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxCodigoAduanaIntra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAduanaExport = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkDestinatario = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.txtDuracionTrans = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDuracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSynolor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblSYNOLOR = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAutoridadAgro = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkLugarEntrega = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fraIntra = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxTipoDestino = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoDestinoIntra = New Cyrinex.Expertis.Engine.UI.Label
        Me.frmInterno = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbAutCompDestino = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxTipoDestinoInter = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoDestinoInter = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1.suspendlayout()
        Me.FraContenedor.SuspendLayout()
        CType(Me.cbxCodigoAduanaIntra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraIntra.SuspendLayout()
        CType(Me.cbxTipoDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmInterno.SuspendLayout()
        CType(Me.CmbAutCompDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipoDestinoInter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CancelButt)
        Me.Panel1.Controls.Add(Me.OKButton)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 258)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(549, 40)
        Me.Panel1.TabIndex = 30
        '
        'CancelButt
        '
        Me.CancelButt.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButt.Location = New System.Drawing.Point(281, 4)
        Me.CancelButt.Name = "CancelButt"
        Me.CancelButt.Size = New System.Drawing.Size(81, 32)
        Me.CancelButt.TabIndex = 7
        Me.CancelButt.Text = "Cancelar"
        '
        'OKButton
        '
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OKButton.Location = New System.Drawing.Point(185, 4)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(81, 32)
        Me.OKButton.TabIndex = 6
        Me.OKButton.Text = "Aceptar"
        '
        'FraContenedor
        '
        Me.FraContenedor.Controls.Add(Me.cbxCodigoAduanaIntra)
        Me.FraContenedor.Controls.Add(Me.lblAduanaExport)
        Me.FraContenedor.Controls.Add(Me.chkDestinatario)
        Me.FraContenedor.Controls.Add(Me.txtDuracionTrans)
        Me.FraContenedor.Controls.Add(Me.lblDuracion)
        Me.FraContenedor.Controls.Add(Me.txtSynolor)
        Me.FraContenedor.Controls.Add(Me.lblSYNOLOR)
        Me.FraContenedor.Location = New System.Drawing.Point(8, 8)
        Me.FraContenedor.Name = "FraContenedor"
        Me.FraContenedor.Size = New System.Drawing.Size(533, 119)
        Me.FraContenedor.TabIndex = 31
        Me.FraContenedor.TabStop = False
        Me.FraContenedor.Text = "Común"
        '
        'cbxCodigoAduanaIntra
        '
        FraArticulo_Fill_Panel_DesignTimeLayout.LayoutString = resources.GetString("cbxCodigoAduanaIntra_DesignTimeLayout.LayoutString")
        Me.cbxCodigoAduanaIntra.DesignTimeLayout = FraArticulo_Fill_Panel_DesignTimeLayout
        Me.cbxCodigoAduanaIntra.DisabledBackColor = System.Drawing.Color.White
        Me.cbxCodigoAduanaIntra.DisplayMember = "IDCodigo"
        Me.cbxCodigoAduanaIntra.Location = New System.Drawing.Point(279, 86)
        Me.cbxCodigoAduanaIntra.Name = "cbxCodigoAduanaIntra"
        Me.cbxCodigoAduanaIntra.SelectedIndex = -1
        Me.cbxCodigoAduanaIntra.SelectedItem = Nothing
        Me.cbxCodigoAduanaIntra.Size = New System.Drawing.Size(236, 21)
        Me.cbxCodigoAduanaIntra.TabIndex = 153
        Me.cbxCodigoAduanaIntra.ValueMember = "IDCodigo"
        '
        'lblAduanaExport
        '
        Me.lblAduanaExport.Location = New System.Drawing.Point(279, 70)
        Me.lblAduanaExport.Name = "lblAduanaExport"
        Me.lblAduanaExport.Size = New System.Drawing.Size(171, 13)
        Me.lblAduanaExport.TabIndex = 151
        Me.lblAduanaExport.Tag = "IdRec=9346;"
        Me.lblAduanaExport.Text = "8a. (5a) Aduana Exportación"
        '
        'chkDestinatario
        '
        Me.chkDestinatario.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDestinatario.Location = New System.Drawing.Point(14, 88)
        Me.chkDestinatario.Name = "chkDestinatario"
        Me.chkDestinatario.Size = New System.Drawing.Size(236, 19)
        Me.chkDestinatario.TabIndex = 148
        Me.chkDestinatario.Text = "5 (4) Destinatario"
        '
        'txtDuracionTrans
        '
        Me.txtDuracionTrans.DisabledBackColor = System.Drawing.Color.White
        Me.txtDuracionTrans.Location = New System.Drawing.Point(279, 40)
        Me.txtDuracionTrans.MaxLength = 300
        Me.txtDuracionTrans.Name = "txtDuracionTrans"
        Me.txtDuracionTrans.Size = New System.Drawing.Size(236, 21)
        Me.txtDuracionTrans.TabIndex = 35
        '
        'lblDuracion
        '
        Me.lblDuracion.Location = New System.Drawing.Point(279, 24)
        Me.lblDuracion.Name = "lblDuracion"
        Me.lblDuracion.Size = New System.Drawing.Size(173, 13)
        Me.lblDuracion.TabIndex = 34
        Me.lblDuracion.Tag = "IdRec=9346;"
        Me.lblDuracion.Text = "1b. (7b) Duración Transporte"
        '
        'txtSynolor
        '
        Me.txtSynolor.DisabledBackColor = System.Drawing.Color.White
        Me.txtSynolor.Location = New System.Drawing.Point(14, 40)
        Me.txtSynolor.MaxLength = 300
        Me.txtSynolor.Name = "txtSynolor"
        Me.txtSynolor.Size = New System.Drawing.Size(236, 21)
        Me.txtSynolor.TabIndex = 33
        '
        'lblSYNOLOR
        '
        Me.lblSYNOLOR.Location = New System.Drawing.Point(14, 24)
        Me.lblSYNOLOR.Name = "lblSYNOLOR"
        Me.lblSYNOLOR.Size = New System.Drawing.Size(31, 13)
        Me.lblSYNOLOR.TabIndex = 32
        Me.lblSYNOLOR.Tag = "IdRec=9346;"
        Me.lblSYNOLOR.Text = "SYNOLOR"
        '
        'lblAutoridadAgro
        '
        Me.lblAutoridadAgro.Location = New System.Drawing.Point(17, 74)
        Me.lblAutoridadAgro.Name = "lblAutoridadAgro"
        Me.lblAutoridadAgro.Size = New System.Drawing.Size(239, 13)
        Me.lblAutoridadAgro.TabIndex = 149
        Me.lblAutoridadAgro.Tag = "IdRec=9346;"
        Me.lblAutoridadAgro.Text = "(11b) Autoridad Agroalimentaria Destino"
        '
        'chkLugarEntrega
        '
        Me.chkLugarEntrega.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLugarEntrega.Location = New System.Drawing.Point(14, 90)
        Me.chkLugarEntrega.Name = "chkLugarEntrega"
        Me.chkLugarEntrega.Size = New System.Drawing.Size(236, 19)
        Me.chkLugarEntrega.TabIndex = 147
        Me.chkLugarEntrega.Text = "7 Lugar de Entrega"
        '
        'fraIntra
        '
        Me.fraIntra.Controls.Add(Me.cbxTipoDestino)
        Me.fraIntra.Controls.Add(Me.lblTipoDestinoIntra)
        Me.fraIntra.Controls.Add(Me.chkLugarEntrega)
        Me.fraIntra.Location = New System.Drawing.Point(8, 132)
        Me.fraIntra.Name = "fraIntra"
        Me.fraIntra.Size = New System.Drawing.Size(269, 122)
        Me.fraIntra.TabIndex = 32
        Me.fraIntra.TabStop = False
        Me.fraIntra.Text = "Intracomunitario"
        '
        'cbxTipoDestino
        '
        cbxTipoDestino_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoDestino_DesignTimeLayout.LayoutString")
        Me.cbxTipoDestino.DesignTimeLayout = cbxTipoDestino_DesignTimeLayout
        Me.cbxTipoDestino.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoDestino.DisplayMember = "Text"
        Me.cbxTipoDestino.Location = New System.Drawing.Point(14, 40)
        Me.cbxTipoDestino.Name = "cbxTipoDestino"
        Me.cbxTipoDestino.SelectedIndex = -1
        Me.cbxTipoDestino.SelectedItem = Nothing
        Me.cbxTipoDestino.Size = New System.Drawing.Size(236, 21)
        Me.cbxTipoDestino.TabIndex = 150
        '
        'lblTipoDestinoIntra
        '
        Me.lblTipoDestinoIntra.Location = New System.Drawing.Point(14, 24)
        Me.lblTipoDestinoIntra.Name = "lblTipoDestinoIntra"
        Me.lblTipoDestinoIntra.Size = New System.Drawing.Size(96, 13)
        Me.lblTipoDestinoIntra.TabIndex = 149
        Me.lblTipoDestinoIntra.Tag = "IdRec=4709;"
        Me.lblTipoDestinoIntra.Text = "1a Tipo Destino"
        '
        'frmInterno
        '
        Me.frmInterno.Controls.Add(Me.CmbAutCompDestino)
        Me.frmInterno.Controls.Add(Me.cbxTipoDestinoInter)
        Me.frmInterno.Controls.Add(Me.lblTipoDestinoInter)
        Me.frmInterno.Controls.Add(Me.lblAutoridadAgro)
        Me.frmInterno.Location = New System.Drawing.Point(272, 132)
        Me.frmInterno.Name = "frmInterno"
        Me.frmInterno.Size = New System.Drawing.Size(269, 122)
        Me.frmInterno.TabIndex = 33
        Me.frmInterno.TabStop = False
        Me.frmInterno.Text = "Interno"
        '
        'CmbAutCompDestino
        '
        CmbAutCompDestino_DesignTimeLayout.LayoutString = resources.GetString("CmbAutCompDestino_DesignTimeLayout.LayoutString")
        Me.CmbAutCompDestino.DesignTimeLayout = CmbAutCompDestino_DesignTimeLayout
        Me.CmbAutCompDestino.DisabledBackColor = System.Drawing.Color.White
        Me.CmbAutCompDestino.DisplayMember = "DescCodigo"
        Me.CmbAutCompDestino.Location = New System.Drawing.Point(15, 90)
        Me.CmbAutCompDestino.Name = "CmbAutCompDestino"
        Me.CmbAutCompDestino.SelectedIndex = -1
        Me.CmbAutCompDestino.SelectedItem = Nothing
        Me.CmbAutCompDestino.Size = New System.Drawing.Size(236, 21)
        Me.CmbAutCompDestino.TabIndex = 153
        Me.CmbAutCompDestino.ValueMember = "IDCodigo"
        '
        'cbxTipoDestinoInter
        '
        cbxTipoDestinoInter_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoDestinoInter_DesignTimeLayout.LayoutString")
        Me.cbxTipoDestinoInter.DesignTimeLayout = cbxTipoDestinoInter_DesignTimeLayout
        Me.cbxTipoDestinoInter.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoDestinoInter.DisplayMember = "DescCodigo"
        Me.cbxTipoDestinoInter.Location = New System.Drawing.Point(15, 40)
        Me.cbxTipoDestinoInter.Name = "cbxTipoDestinoInter"
        Me.cbxTipoDestinoInter.SelectedIndex = -1
        Me.cbxTipoDestinoInter.SelectedItem = Nothing
        Me.cbxTipoDestinoInter.Size = New System.Drawing.Size(236, 21)
        Me.cbxTipoDestinoInter.TabIndex = 152
        Me.cbxTipoDestinoInter.ValueMember = "IDCodigo"
        '
        'lblTipoDestinoInter
        '
        Me.lblTipoDestinoInter.Location = New System.Drawing.Point(15, 24)
        Me.lblTipoDestinoInter.Name = "lblTipoDestinoInter"
        Me.lblTipoDestinoInter.Size = New System.Drawing.Size(106, 13)
        Me.lblTipoDestinoInter.TabIndex = 151
        Me.lblTipoDestinoInter.Tag = "IdRec=4709;"
        Me.lblTipoDestinoInter.Text = "(4a) Tipo Destino"
        '
        'frmDatosEMCS
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(549, 298)
        Me.Controls.Add(Me.frmInterno)
        Me.Controls.Add(Me.fraIntra)
        Me.Controls.Add(Me.FraContenedor)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmDatosEMCS"
        Me.Text = "Datos EMCS"
        Me.Panel1.ResumeLayout(False)
        Me.FraContenedor.ResumeLayout(False)
        Me.FraContenedor.PerformLayout()
        CType(Me.cbxCodigoAduanaIntra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraIntra.ResumeLayout(False)
        Me.fraIntra.PerformLayout()
        CType(Me.cbxTipoDestino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmInterno.ResumeLayout(False)
        Me.frmInterno.PerformLayout()
        CType(Me.CmbAutCompDestino, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipoDestinoInter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
