Option Compare Text
Option Explicit On
Option Strict On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRutaDescargaFicheros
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRutaDescargaFicheros))
        Me.PblButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblRutaFichero = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnRutaFichero = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtRutaFichero = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FldRutaFichero = New System.Windows.Forms.FolderBrowserDialog
        Me.PblButtons.suspendlayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PblButtons
        '
        Me.PblButtons.Controls.Add(Me.BtnCancelar)
        Me.PblButtons.Controls.Add(Me.BtnAceptar)
        Me.PblButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PblButtons.Location = New System.Drawing.Point(0, 57)
        Me.PblButtons.Name = "PblButtons"
        Me.PblButtons.Size = New System.Drawing.Size(323, 38)
        Me.PblButtons.TabIndex = 5
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(165, 3)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(93, 29)
        Me.BtnCancelar.TabIndex = 7
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(66, 3)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(93, 29)
        Me.BtnAceptar.TabIndex = 6
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.LblRutaFichero)
        Me.Frame1.Controls.Add(Me.BtnRutaFichero)
        Me.Frame1.Controls.Add(Me.TxtRutaFichero)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(323, 57)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Opciones"
        '
        'LblRutaFichero
        '
        Me.LblRutaFichero.Location = New System.Drawing.Point(6, 14)
        Me.LblRutaFichero.Name = "LblRutaFichero"
        Me.LblRutaFichero.Size = New System.Drawing.Size(78, 13)
        Me.LblRutaFichero.TabIndex = 3
        Me.LblRutaFichero.Text = "Ruta Fichero"
        '
        'BtnRutaFichero
        '
        Me.BtnRutaFichero.Image = CType(resources.GetObject("BtnRutaFichero.Image"), System.Drawing.Image)
        Me.BtnRutaFichero.Location = New System.Drawing.Point(287, 30)
        Me.BtnRutaFichero.Name = "BtnRutaFichero"
        Me.BtnRutaFichero.Size = New System.Drawing.Size(30, 21)
        Me.BtnRutaFichero.TabIndex = 2
        '
        'TxtRutaFichero
        '
        Me.TxtRutaFichero.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRutaFichero.Location = New System.Drawing.Point(6, 30)
        Me.TxtRutaFichero.Name = "TxtRutaFichero"
        Me.TxtRutaFichero.ReadOnly = True
        Me.TxtRutaFichero.Size = New System.Drawing.Size(275, 21)
        Me.TxtRutaFichero.TabIndex = 1
        '
        'FldRutaFichero
        '
        Me.FldRutaFichero.Description = "Seleccione Ruta de Descarga de los Documentos"
        '
        'frmRutaDescargaFicheros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(323, 95)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.PblButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRutaDescargaFicheros"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ruta Descarga Documentos"
        Me.PblButtons.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PblButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnRutaFichero As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtRutaFichero As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FldRutaFichero As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents LblRutaFichero As Cyrinex.Expertis.Engine.UI.Label
End Class
