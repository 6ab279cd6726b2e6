<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVariablesEnsayo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblEspecificacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCaracteristica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtCaracteristica As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents GridEnsayo As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEnsayo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVariablesEnsayo))
        Me.GridEnsayo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.lblEspecificacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCaracteristica = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCaracteristica = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.GridEnsayo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridEnsayo
        '
        GridEnsayo_DesignTimeLayout.LayoutString = resources.GetString("GridEnsayo_DesignTimeLayout.LayoutString")
        Me.GridEnsayo.DesignTimeLayout = GridEnsayo_DesignTimeLayout
        Me.GridEnsayo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEnsayo.EntityName = ""
        Me.GridEnsayo.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEnsayo.Location = New System.Drawing.Point(8, 56)
        Me.GridEnsayo.Name = "GridEnsayo"
        Me.GridEnsayo.PrimaryDataFields = Nothing
        Me.GridEnsayo.RequeryManually = True
        Me.GridEnsayo.SecondaryDataFields = Nothing
        Me.GridEnsayo.Size = New System.Drawing.Size(512, 170)
        Me.GridEnsayo.TabIndex = 0
        Me.GridEnsayo.ViewName = ""
        '
        'lblEspecificacion
        '
        Me.lblEspecificacion.Location = New System.Drawing.Point(88, 32)
        Me.lblEspecificacion.Name = "lblEspecificacion"
        Me.lblEspecificacion.Size = New System.Drawing.Size(431, 19)
        Me.lblEspecificacion.TabIndex = 4
        '
        'TxtCaracteristica
        '
        Me.TxtCaracteristica.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCaracteristica.Enabled = False
        Me.TxtCaracteristica.Location = New System.Drawing.Point(120, 9)
        Me.TxtCaracteristica.Name = "TxtCaracteristica"
        Me.TxtCaracteristica.Size = New System.Drawing.Size(400, 21)
        Me.TxtCaracteristica.TabIndex = 1
        '
        'LblCaracteristica
        '
        Me.LblCaracteristica.Location = New System.Drawing.Point(4, 9)
        Me.LblCaracteristica.Name = "LblCaracteristica"
        Me.LblCaracteristica.Size = New System.Drawing.Size(86, 13)
        Me.LblCaracteristica.TabIndex = 5
        Me.LblCaracteristica.Text = "Característica"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(328, 232)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(88, 23)
        Me.BtnAceptar.TabIndex = 6
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(432, 232)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(88, 23)
        Me.BtnCancelar.TabIndex = 7
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'frmVariablesEnsayo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(528, 263)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.GridEnsayo)
        Me.Controls.Add(Me.lblEspecificacion)
        Me.Controls.Add(Me.LblCaracteristica)
        Me.Controls.Add(Me.TxtCaracteristica)
        Me.EntityName = "OrdenRutaPautaVar"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVariablesEnsayo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Variables en Ensayos"
        Me.ViewName = "frmVariablesEnsayos"
        CType(Me.GridEnsayo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
