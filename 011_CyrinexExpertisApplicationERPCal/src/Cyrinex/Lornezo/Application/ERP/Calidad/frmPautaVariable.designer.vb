Imports Cyrinex.Expertis.Application.ERP.Calidad
Imports Cyrinex.Expertis.Engine.UI
Namespace Global.Cyrinex.Expertis.Application.ERP.Calidad
Partial Class frmPautaVariable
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

    Friend WithEvents CmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblCaracteristica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtCaracteristica As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents GridEnsayo As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlGrid As System.Windows.Forms.Panel
    Friend WithEvents txtEspecificacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents lblEspecificacion As Cyrinex.Expertis.Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEnsayo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEnsayo_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPautaVariable))
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtEspecificacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEspecificacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCaracteristica = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCaracteristica = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.GridEnsayo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlGrid = New System.Windows.Forms.Panel
        Me.PnlCabecera.suspendlayout()
        CType(Me.GridEnsayo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.suspendlayout()
        Me.PnlGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.txtEspecificacion)
        Me.PnlCabecera.Controls.Add(Me.lblEspecificacion)
        Me.PnlCabecera.Controls.Add(Me.LblCaracteristica)
        Me.PnlCabecera.Controls.Add(Me.TxtCaracteristica)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(514, 64)
        Me.PnlCabecera.TabIndex = 10
        '
        'txtEspecificacion
        '
        '
        'txtEspecificacion.Janus.Ex.TextBoxWrapper
        '
        Me.txtEspecificacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtEspecificacion.Enabled = False
        Me.txtEspecificacion.Location = New System.Drawing.Point(104, 32)
        Me.txtEspecificacion.Name = "txtEspecificacion"
        Me.txtEspecificacion.Size = New System.Drawing.Size(120, 21)
        Me.txtEspecificacion.TabIndex = 13
        '
        'lblEspecificacion
        '
        Me.lblEspecificacion.Location = New System.Drawing.Point(8, 32)
        Me.lblEspecificacion.Name = "lblEspecificacion"
        Me.lblEspecificacion.Size = New System.Drawing.Size(86, 13)
        Me.lblEspecificacion.TabIndex = 12
        Me.lblEspecificacion.Text = "Especificación"
        '
        'LblCaracteristica
        '
        Me.LblCaracteristica.Location = New System.Drawing.Point(8, 8)
        Me.LblCaracteristica.Name = "LblCaracteristica"
        Me.LblCaracteristica.Size = New System.Drawing.Size(86, 13)
        Me.LblCaracteristica.TabIndex = 11
        Me.LblCaracteristica.Text = "Característica"
        Me.LblCaracteristica.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCaracteristica
        '
        '
        'TxtCaracteristica.Janus.Ex.TextBoxWrapper
        '
        Me.TxtCaracteristica.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCaracteristica.Enabled = False
        Me.TxtCaracteristica.Location = New System.Drawing.Point(104, 8)
        Me.TxtCaracteristica.Name = "TxtCaracteristica"
        Me.TxtCaracteristica.Size = New System.Drawing.Size(400, 21)
        Me.TxtCaracteristica.TabIndex = 9
        '
        'GridEnsayo
        '
        GridEnsayo_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridEnsayo_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEnsayo_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEnsayo_DesignTimeLayout_Reference_0})
        GridEnsayo_DesignTimeLayout.LayoutString = resources.GetString("GridEnsayo_DesignTimeLayout.LayoutString")
        Me.GridEnsayo.DesignTimeLayout = GridEnsayo_DesignTimeLayout
        Me.GridEnsayo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEnsayo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEnsayo.EntityName = "PautaCalidadVariable"
        Me.GridEnsayo.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEnsayo.ImageList = Me.ImgList
        Me.GridEnsayo.Location = New System.Drawing.Point(0, 0)
        Me.GridEnsayo.Name = "GridEnsayo"
        Me.GridEnsayo.PrimaryDataFields = Nothing
        Me.GridEnsayo.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NoRelation
        Me.GridEnsayo.SecondaryDataFields = ""
        Me.GridEnsayo.Size = New System.Drawing.Size(514, 167)
        Me.GridEnsayo.TabIndex = 1
        Me.GridEnsayo.ViewName = "vCTLCalidadPautaVariable"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "xObservaciones.ico")
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.CmdCancelar)
        Me.PnlButtons.Controls.Add(Me.CmdAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 231)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(514, 48)
        Me.PnlButtons.TabIndex = 12
        '
        'CmdCancelar
        '
        Me.CmdCancelar.Location = New System.Drawing.Point(269, 8)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(102, 33)
        Me.CmdCancelar.TabIndex = 1
        Me.CmdCancelar.Text = "&Cancelar"
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(157, 8)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(102, 33)
        Me.CmdAceptar.TabIndex = 0
        Me.CmdAceptar.Text = "&Aceptar"
        '
        'PnlGrid
        '
        Me.PnlGrid.Controls.Add(Me.GridEnsayo)
        Me.PnlGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlGrid.Location = New System.Drawing.Point(0, 64)
        Me.PnlGrid.Name = "PnlGrid"
        Me.PnlGrid.Size = New System.Drawing.Size(514, 167)
        Me.PnlGrid.TabIndex = 13
        '
        'frmPautaVariable
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(514, 279)
        Me.Controls.Add(Me.PnlGrid)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.PnlCabecera)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPautaVariable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Variables"
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        CType(Me.GridEnsayo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.PnlGrid.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
