<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLeerFichero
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLeerFichero))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtFichero = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnExaminar = New Cyrinex.Expertis.Engine.UI.Button
        Me.OpenDlg = New System.Windows.Forms.OpenFileDialog
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 47)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(391, 45)
        Me.PnlButtons.TabIndex = 3
        '
        'FrmDatos
        '
        Me.FrmDatos.Controls.Add(Me.BtnExaminar)
        Me.FrmDatos.Controls.Add(Me.TxtFichero)
        Me.FrmDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatos.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatos.Name = "FrmDatos"
        Me.FrmDatos.Size = New System.Drawing.Size(391, 47)
        Me.FrmDatos.TabIndex = 0
        Me.FrmDatos.TabStop = False
        Me.FrmDatos.Text = "Fichero: "
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(97, 7)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(90, 32)
        Me.BtnAceptar.TabIndex = 4
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(204, 7)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(90, 32)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'TxtFichero
        '
        Me.TxtFichero.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFichero.Location = New System.Drawing.Point(35, 20)
        Me.TxtFichero.Name = "TxtFichero"
        Me.TxtFichero.ReadOnly = True
        Me.TxtFichero.Size = New System.Drawing.Size(351, 21)
        Me.TxtFichero.TabIndex = 2
        '
        'BtnExaminar
        '
        Me.BtnExaminar.ImageIndex = 0
        Me.BtnExaminar.ImageList = Me.ImgList
        Me.BtnExaminar.Location = New System.Drawing.Point(6, 20)
        Me.BtnExaminar.Name = "BtnExaminar"
        Me.BtnExaminar.Size = New System.Drawing.Size(23, 21)
        Me.BtnExaminar.TabIndex = 1
        '
        'OpenDlg
        '
        Me.OpenDlg.AddExtension = False
        Me.OpenDlg.AutoUpgradeEnabled = False
        Me.OpenDlg.FileName = "FICHERO_IMPORTAR"
        Me.OpenDlg.InitialDirectory = "Desktop"
        Me.OpenDlg.Title = "Seleccione Fichero"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "folder_view.ico")
        '
        'frmLeerFichero
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(391, 92)
        Me.Controls.Add(Me.FrmDatos)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLeerFichero"
        Me.Text = "Lectura Fichero"
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnExaminar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtFichero As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents OpenDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
End Class
