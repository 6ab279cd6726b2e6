Option Strict Off
Option Explicit On
Partial Class FrmComprador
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
    Friend WithEvents GridCompradores As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridCompradores_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmComprador))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.GridCompradores = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel1.suspendlayout()
        CType(Me.GridCompradores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CmbAceptar)
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 229)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(697, 48)
        Me.Panel1.TabIndex = 3
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(251, 10)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 15
        Me.CmbAceptar.Text = "Aceptar"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(351, 10)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 16
        Me.cmbCancelar.Text = "Cancelar"
        '
        'GridCompradores
        '
        Me.GridCompradores.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdPais", "Pais", "IdPais")})
        GridCompradores_DesignTimeLayout.LayoutString = resources.GetString("GridCompradores_DesignTimeLayout.LayoutString")
        Me.GridCompradores.DesignTimeLayout = GridCompradores_DesignTimeLayout
        Me.GridCompradores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCompradores.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCompradores.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCompradores.EntityName = Nothing
        Me.GridCompradores.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridCompradores.FrozenColumns = 3
        Me.GridCompradores.Location = New System.Drawing.Point(0, 0)
        Me.GridCompradores.Name = "GridCompradores"
        Me.GridCompradores.PrimaryDataFields = Nothing
        Me.GridCompradores.SecondaryDataFields = Nothing
        Me.GridCompradores.Size = New System.Drawing.Size(697, 229)
        Me.GridCompradores.TabIndex = 4
        Me.GridCompradores.ViewName = Nothing
        '
        'FrmComprador
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(697, 277)
        Me.Controls.Add(Me.GridCompradores)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmComprador"
        Me.Text = "Contratantes"
        Me.Panel1.resumelayout(False)
        CType(Me.GridCompradores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
