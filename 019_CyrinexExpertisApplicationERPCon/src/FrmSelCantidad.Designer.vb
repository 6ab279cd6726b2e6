<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelCantidad
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form invalida a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSelCantidad))
        Me.PnlOptions = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblCantidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCantidad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnClear = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlOtherButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlButtons4 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnSigno = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnComa = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum0 = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlButtons1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnNum3 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum2 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum1 = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlButtons2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnNum6 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum5 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum4 = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlButtons3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnNum9 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum8 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum7 = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PnlOptions.SuspendLayout()
        Me.PnlOtherButtons.SuspendLayout()
        Me.PnlButtons4.SuspendLayout()
        Me.PnlButtons1.SuspendLayout()
        Me.PnlButtons2.SuspendLayout()
        Me.PnlButtons3.SuspendLayout()
        Me.PnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlOptions
        '
        Me.PnlOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlOptions.Controls.Add(Me.LblCantidad)
        Me.PnlOptions.Controls.Add(Me.TxtCantidad)
        Me.PnlOptions.Controls.Add(Me.BtnClear)
        Me.PnlOptions.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlOptions.Location = New System.Drawing.Point(230, 0)
        Me.PnlOptions.Name = "PnlOptions"
        Me.PnlOptions.Size = New System.Drawing.Size(150, 198)
        Me.PnlOptions.TabIndex = 13
        '
        'LblCantidad
        '
        Me.LblCantidad.Location = New System.Drawing.Point(4, 133)
        Me.LblCantidad.Name = "LblCantidad"
        Me.LblCantidad.Size = New System.Drawing.Size(58, 13)
        Me.LblCantidad.TabIndex = 5
        Me.LblCantidad.Text = "Cantidad"
        '
        'TxtCantidad
        '
        Me.TxtCantidad.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCantidad.ForeColor = System.Drawing.Color.DodgerBlue
        Me.TxtCantidad.Location = New System.Drawing.Point(2, 154)
        Me.TxtCantidad.Multiline = True
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.ReadOnly = True
        Me.TxtCantidad.Size = New System.Drawing.Size(144, 41)
        Me.TxtCantidad.TabIndex = 3
        Me.TxtCantidad.TabStop = False
        Me.TxtCantidad.Text = "0"
        Me.TxtCantidad.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Location = New System.Drawing.Point(3, 2)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(143, 60)
        Me.BtnClear.TabIndex = 13
        Me.BtnClear.TabStop = False
        Me.BtnClear.Text = "C"
        Me.BtnClear.UseThemes = True
        Me.BtnClear.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'PnlOtherButtons
        '
        Me.PnlOtherButtons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlOtherButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlOtherButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlOtherButtons.Controls.Add(Me.PnlButtons4)
        Me.PnlOtherButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlOtherButtons.Location = New System.Drawing.Point(0, 198)
        Me.PnlOtherButtons.Name = "PnlOtherButtons"
        Me.PnlOtherButtons.Size = New System.Drawing.Size(380, 62)
        Me.PnlOtherButtons.TabIndex = 2
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnCancelar.Location = New System.Drawing.Point(306, 1)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(70, 60)
        Me.BtnCancelar.TabIndex = 15
        Me.BtnCancelar.TabStop = False
        Me.BtnCancelar.Text = "&Cancelar (F12)"
        Me.BtnCancelar.UseThemes = True
        Me.BtnCancelar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        Me.ImgList.Images.SetKeyName(2, "")
        Me.ImgList.Images.SetKeyName(3, "")
        Me.ImgList.Images.SetKeyName(4, "")
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnAceptar.Location = New System.Drawing.Point(232, 1)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(70, 60)
        Me.BtnAceptar.TabIndex = 14
        Me.BtnAceptar.TabStop = False
        Me.BtnAceptar.Text = "&Aceptar (F11)"
        Me.BtnAceptar.UseThemes = True
        Me.BtnAceptar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'PnlButtons4
        '
        Me.PnlButtons4.Controls.Add(Me.BtnSigno)
        Me.PnlButtons4.Controls.Add(Me.BtnComa)
        Me.PnlButtons4.Controls.Add(Me.BtnNum0)
        Me.PnlButtons4.Location = New System.Drawing.Point(1, 1)
        Me.PnlButtons4.Name = "PnlButtons4"
        Me.PnlButtons4.Size = New System.Drawing.Size(227, 61)
        Me.PnlButtons4.TabIndex = 10
        '
        'BtnSigno
        '
        Me.BtnSigno.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSigno.Location = New System.Drawing.Point(155, 0)
        Me.BtnSigno.Name = "BtnSigno"
        Me.BtnSigno.Size = New System.Drawing.Size(70, 60)
        Me.BtnSigno.TabIndex = 12
        Me.BtnSigno.TabStop = False
        Me.BtnSigno.Text = "+/-"
        Me.BtnSigno.UseThemes = True
        Me.BtnSigno.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnComa
        '
        Me.BtnComa.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnComa.Location = New System.Drawing.Point(79, 0)
        Me.BtnComa.Name = "BtnComa"
        Me.BtnComa.Size = New System.Drawing.Size(70, 60)
        Me.BtnComa.TabIndex = 11
        Me.BtnComa.TabStop = False
        Me.BtnComa.Text = ","
        Me.BtnComa.UseThemes = True
        Me.BtnComa.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum0
        '
        Me.BtnNum0.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum0.Location = New System.Drawing.Point(3, 0)
        Me.BtnNum0.Name = "BtnNum0"
        Me.BtnNum0.Size = New System.Drawing.Size(70, 60)
        Me.BtnNum0.TabIndex = 10
        Me.BtnNum0.TabStop = False
        Me.BtnNum0.Tag = "0"
        Me.BtnNum0.Text = "0"
        Me.BtnNum0.UseThemes = True
        Me.BtnNum0.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'PnlButtons1
        '
        Me.PnlButtons1.Controls.Add(Me.BtnNum3)
        Me.PnlButtons1.Controls.Add(Me.BtnNum2)
        Me.PnlButtons1.Controls.Add(Me.BtnNum1)
        Me.PnlButtons1.Location = New System.Drawing.Point(3, 3)
        Me.PnlButtons1.Name = "PnlButtons1"
        Me.PnlButtons1.Size = New System.Drawing.Size(227, 61)
        Me.PnlButtons1.TabIndex = 1
        '
        'BtnNum3
        '
        Me.BtnNum3.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum3.Location = New System.Drawing.Point(153, 0)
        Me.BtnNum3.Name = "BtnNum3"
        Me.BtnNum3.Size = New System.Drawing.Size(70, 60)
        Me.BtnNum3.TabIndex = 3
        Me.BtnNum3.TabStop = False
        Me.BtnNum3.Tag = "3"
        Me.BtnNum3.Text = "3"
        Me.BtnNum3.UseThemes = True
        Me.BtnNum3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum2
        '
        Me.BtnNum2.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum2.Location = New System.Drawing.Point(77, 0)
        Me.BtnNum2.Name = "BtnNum2"
        Me.BtnNum2.Size = New System.Drawing.Size(70, 60)
        Me.BtnNum2.TabIndex = 2
        Me.BtnNum2.TabStop = False
        Me.BtnNum2.Tag = "2"
        Me.BtnNum2.Text = "2"
        Me.BtnNum2.UseThemes = True
        Me.BtnNum2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum1
        '
        Me.BtnNum1.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum1.Location = New System.Drawing.Point(1, 0)
        Me.BtnNum1.Name = "BtnNum1"
        Me.BtnNum1.Size = New System.Drawing.Size(70, 60)
        Me.BtnNum1.TabIndex = 1
        Me.BtnNum1.TabStop = False
        Me.BtnNum1.Tag = "1"
        Me.BtnNum1.Text = "1"
        Me.BtnNum1.UseThemes = True
        Me.BtnNum1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'PnlButtons2
        '
        Me.PnlButtons2.Controls.Add(Me.BtnNum6)
        Me.PnlButtons2.Controls.Add(Me.BtnNum5)
        Me.PnlButtons2.Controls.Add(Me.BtnNum4)
        Me.PnlButtons2.Location = New System.Drawing.Point(1, 69)
        Me.PnlButtons2.Name = "PnlButtons2"
        Me.PnlButtons2.Size = New System.Drawing.Size(227, 61)
        Me.PnlButtons2.TabIndex = 4
        '
        'BtnNum6
        '
        Me.BtnNum6.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum6.Location = New System.Drawing.Point(155, 0)
        Me.BtnNum6.Name = "BtnNum6"
        Me.BtnNum6.Size = New System.Drawing.Size(70, 60)
        Me.BtnNum6.TabIndex = 6
        Me.BtnNum6.TabStop = False
        Me.BtnNum6.Tag = "6"
        Me.BtnNum6.Text = "6"
        Me.BtnNum6.UseThemes = True
        Me.BtnNum6.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum5
        '
        Me.BtnNum5.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum5.Location = New System.Drawing.Point(79, 0)
        Me.BtnNum5.Name = "BtnNum5"
        Me.BtnNum5.Size = New System.Drawing.Size(70, 60)
        Me.BtnNum5.TabIndex = 5
        Me.BtnNum5.TabStop = False
        Me.BtnNum5.Tag = "5"
        Me.BtnNum5.Text = "5"
        Me.BtnNum5.UseThemes = True
        Me.BtnNum5.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum4
        '
        Me.BtnNum4.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum4.Location = New System.Drawing.Point(3, 0)
        Me.BtnNum4.Name = "BtnNum4"
        Me.BtnNum4.Size = New System.Drawing.Size(70, 60)
        Me.BtnNum4.TabIndex = 4
        Me.BtnNum4.TabStop = False
        Me.BtnNum4.Tag = "4"
        Me.BtnNum4.Text = "4"
        Me.BtnNum4.UseThemes = True
        Me.BtnNum4.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'PnlButtons3
        '
        Me.PnlButtons3.Controls.Add(Me.BtnNum9)
        Me.PnlButtons3.Controls.Add(Me.BtnNum8)
        Me.PnlButtons3.Controls.Add(Me.BtnNum7)
        Me.PnlButtons3.Location = New System.Drawing.Point(1, 135)
        Me.PnlButtons3.Name = "PnlButtons3"
        Me.PnlButtons3.Size = New System.Drawing.Size(227, 61)
        Me.PnlButtons3.TabIndex = 7
        '
        'BtnNum9
        '
        Me.BtnNum9.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum9.Location = New System.Drawing.Point(155, 0)
        Me.BtnNum9.Name = "BtnNum9"
        Me.BtnNum9.Size = New System.Drawing.Size(70, 60)
        Me.BtnNum9.TabIndex = 9
        Me.BtnNum9.TabStop = False
        Me.BtnNum9.Tag = "9"
        Me.BtnNum9.Text = "9"
        Me.BtnNum9.UseThemes = True
        Me.BtnNum9.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum8
        '
        Me.BtnNum8.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum8.Location = New System.Drawing.Point(79, 0)
        Me.BtnNum8.Name = "BtnNum8"
        Me.BtnNum8.Size = New System.Drawing.Size(70, 60)
        Me.BtnNum8.TabIndex = 8
        Me.BtnNum8.TabStop = False
        Me.BtnNum8.Tag = "8"
        Me.BtnNum8.Text = "8"
        Me.BtnNum8.UseThemes = True
        Me.BtnNum8.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum7
        '
        Me.BtnNum7.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum7.Location = New System.Drawing.Point(3, 0)
        Me.BtnNum7.Name = "BtnNum7"
        Me.BtnNum7.Size = New System.Drawing.Size(70, 60)
        Me.BtnNum7.TabIndex = 7
        Me.BtnNum7.TabStop = False
        Me.BtnNum7.Tag = "7"
        Me.BtnNum7.Text = "7"
        Me.BtnNum7.UseThemes = True
        Me.BtnNum7.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.PnlButtons3)
        Me.PnlButtons.Controls.Add(Me.PnlButtons2)
        Me.PnlButtons.Controls.Add(Me.PnlButtons1)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlButtons.Location = New System.Drawing.Point(0, 0)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(230, 198)
        Me.PnlButtons.TabIndex = 0
        '
        'FrmSelCantidad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 260)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.PnlOptions)
        Me.Controls.Add(Me.PnlOtherButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSelCantidad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleccionar Cantidad"
        Me.PnlOptions.ResumeLayout(False)
        Me.PnlOptions.PerformLayout()
        Me.PnlOtherButtons.ResumeLayout(False)
        Me.PnlButtons4.ResumeLayout(False)
        Me.PnlButtons1.ResumeLayout(False)
        Me.PnlButtons2.ResumeLayout(False)
        Me.PnlButtons3.ResumeLayout(False)
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlOptions As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TxtCantidad As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents BtnClear As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlOtherButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlButtons4 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnSigno As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnComa As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum0 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblCantidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents PnlButtons1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnNum3 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum2 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum1 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlButtons2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnNum6 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum5 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum4 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlButtons3 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnNum9 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum8 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum7 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
End Class
