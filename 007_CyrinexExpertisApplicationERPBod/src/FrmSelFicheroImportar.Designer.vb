<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelFicheroImportar
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdFicheros_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSelFicheroImportar))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmFicheros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdFicheros = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlButtons.SuspendLayout()
        Me.FrmFicheros.SuspendLayout()
        CType(Me.GrdFicheros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 193)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(492, 45)
        Me.PnlButtons.TabIndex = 0
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(148, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(89, 32)
        Me.BtnAceptar.TabIndex = 0
        Me.BtnAceptar.Text = "Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(256, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(89, 32)
        Me.BtnCancelar.TabIndex = 1
        Me.BtnCancelar.Text = "Cancelar"
        '
        'FrmFicheros
        '
        Me.FrmFicheros.Controls.Add(Me.GrdFicheros)
        Me.FrmFicheros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmFicheros.Location = New System.Drawing.Point(0, 0)
        Me.FrmFicheros.Name = "FrmFicheros"
        Me.FrmFicheros.Size = New System.Drawing.Size(492, 193)
        Me.FrmFicheros.TabIndex = 1
        Me.FrmFicheros.TabStop = False
        Me.FrmFicheros.Text = "Seleccione Fichero"
        '
        'GrdFicheros
        '
        Me.GrdFicheros.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdFicheros.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GrdFicheros_DesignTimeLayout.LayoutString = resources.GetString("GrdFicheros_DesignTimeLayout.LayoutString")
        Me.GrdFicheros.DesignTimeLayout = GrdFicheros_DesignTimeLayout
        Me.GrdFicheros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdFicheros.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdFicheros.EntityName = Nothing
        Me.GrdFicheros.Location = New System.Drawing.Point(3, 17)
        Me.GrdFicheros.Name = "GrdFicheros"
        Me.GrdFicheros.PrimaryDataFields = Nothing
        Me.GrdFicheros.SecondaryDataFields = Nothing
        Me.GrdFicheros.Size = New System.Drawing.Size(486, 173)
        Me.GrdFicheros.TabIndex = 0
        Me.GrdFicheros.ViewName = Nothing
        '
        'FrmSelFicheroImportar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 238)
        Me.Controls.Add(Me.FrmFicheros)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSelFicheroImportar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fichero a Importar"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmFicheros.ResumeLayout(False)
        CType(Me.GrdFicheros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmFicheros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdFicheros As Cyrinex.Expertis.Engine.UI.Grid
End Class
