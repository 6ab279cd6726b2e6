<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPreviewImage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPreviewImage))
        Me.BtnCerrar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.PnlImage = New Cyrinex.Expertis.Engine.UI.Panel()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnCerrar
        '
        Me.BtnCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCerrar.Icon = CType(resources.GetObject("BtnCerrar.Icon"), System.Drawing.Icon)
        Me.BtnCerrar.Location = New System.Drawing.Point(582, 445)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(93, 34)
        Me.BtnCerrar.TabIndex = 0
        Me.BtnCerrar.Text = "&Cerrar"
        '
        'PicPreview
        '
        Me.PicPreview.Location = New System.Drawing.Point(0, 0)
        Me.PicPreview.Name = "PicPreview"
        Me.PicPreview.Size = New System.Drawing.Size(546, 375)
        Me.PicPreview.TabIndex = 1
        Me.PicPreview.TabStop = False
        '
        'PnlImage
        '
        Me.PnlImage.Location = New System.Drawing.Point(341, 389)
        Me.PnlImage.Name = "PnlImage"
        Me.PnlImage.Size = New System.Drawing.Size(200, 100)
        Me.PnlImage.TabIndex = 2
        '
        'FrmPreviewImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 491)
        Me.Controls.Add(Me.PnlImage)
        Me.Controls.Add(Me.BtnCerrar)
        Me.Controls.Add(Me.PicPreview)
        Me.HelpButton = False
        Me.MinimizeBox = False
        Me.Name = "FrmPreviewImage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vista Previa Imagen"
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnCerrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PicPreview As System.Windows.Forms.PictureBox
    Friend WithEvents PnlImage As Cyrinex.Expertis.Engine.UI.Panel
End Class
