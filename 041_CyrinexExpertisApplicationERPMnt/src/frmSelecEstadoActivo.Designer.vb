Partial Public Class frmSelecEstadoActivo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents FrmEstadoActivo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents CmbEstados As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents FrmDatosActivo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblActivoActual As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtActivoActual As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblEstadoActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtEstadoActivo As Cyrinex.Expertis.Engine.UI.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelecEstadoActivo))
        Dim Layout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmEstadoActivo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbEstados = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FrmDatosActivo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtEstadoActivo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblEstadoActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtActivoActual = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblActivoActual = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmEstadoActivo.SuspendLayout()
        CType(Me.CmbEstados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmDatosActivo.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.Location = New System.Drawing.Point(53, 232)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(88, 32)
        Me.BtnAceptar.TabIndex = 5
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.Location = New System.Drawing.Point(149, 232)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(88, 32)
        Me.BtnCancelar.TabIndex = 6
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'FrmEstadoActivo
        '
        Me.FrmEstadoActivo.Controls.Add(Me.CmbEstados)
        Me.FrmEstadoActivo.Location = New System.Drawing.Point(8, 168)
        Me.FrmEstadoActivo.Name = "FrmEstadoActivo"
        Me.FrmEstadoActivo.Size = New System.Drawing.Size(272, 56)
        Me.FrmEstadoActivo.TabIndex = 3
        Me.FrmEstadoActivo.TabStop = False
        Me.FrmEstadoActivo.Text = "Seleccionar el nuevo estado del Activo"
        '
        'CmbEstados
        '
        Me.CmbEstados.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Layout1.LayoutString = resources.GetString("CmbEstados_DesignTimeLayout.LayoutString")
        Me.CmbEstados.DesignTimeLayout = Layout1
        Me.CmbEstados.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstados.DisplayMember = "DescEstadoActivo"
        Me.CmbEstados.Location = New System.Drawing.Point(8, 24)
        Me.CmbEstados.Name = "CmbEstados"
        Me.CmbEstados.SelectedIndex = -1
        Me.CmbEstados.SelectedItem = Nothing
        Me.CmbEstados.Size = New System.Drawing.Size(256, 21)
        Me.CmbEstados.TabIndex = 4
        Me.CmbEstados.ValueMember = "IDEstadoActivo"
        '
        'FrmDatosActivo
        '
        Me.FrmDatosActivo.Controls.Add(Me.TxtEstadoActivo)
        Me.FrmDatosActivo.Controls.Add(Me.LblEstadoActivo)
        Me.FrmDatosActivo.Controls.Add(Me.TxtActivoActual)
        Me.FrmDatosActivo.Controls.Add(Me.LblActivoActual)
        Me.FrmDatosActivo.Location = New System.Drawing.Point(8, 8)
        Me.FrmDatosActivo.Name = "FrmDatosActivo"
        Me.FrmDatosActivo.Size = New System.Drawing.Size(272, 160)
        Me.FrmDatosActivo.TabIndex = 0
        Me.FrmDatosActivo.TabStop = False
        Me.FrmDatosActivo.Text = "Datos Activo"
        '
        'TxtEstadoActivo
        '
        Me.TxtEstadoActivo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtEstadoActivo.Enabled = False
        Me.TxtEstadoActivo.Location = New System.Drawing.Point(8, 120)
        Me.TxtEstadoActivo.Name = "TxtEstadoActivo"
        Me.TxtEstadoActivo.Size = New System.Drawing.Size(256, 21)
        Me.TxtEstadoActivo.TabIndex = 2
        '
        'LblEstadoActivo
        '
        Me.LblEstadoActivo.Location = New System.Drawing.Point(8, 96)
        Me.LblEstadoActivo.Name = "LblEstadoActivo"
        Me.LblEstadoActivo.Size = New System.Drawing.Size(84, 13)
        Me.LblEstadoActivo.TabIndex = 2
        Me.LblEstadoActivo.Text = "Estado Activo"
        Me.LblEstadoActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtActivoActual
        '
        Me.TxtActivoActual.DisabledBackColor = System.Drawing.Color.White
        Me.TxtActivoActual.Enabled = False
        Me.TxtActivoActual.Location = New System.Drawing.Point(8, 40)
        Me.TxtActivoActual.Multiline = True
        Me.TxtActivoActual.Name = "TxtActivoActual"
        Me.TxtActivoActual.Size = New System.Drawing.Size(256, 48)
        Me.TxtActivoActual.TabIndex = 1
        '
        'LblActivoActual
        '
        Me.LblActivoActual.Location = New System.Drawing.Point(8, 24)
        Me.LblActivoActual.Name = "LblActivoActual"
        Me.LblActivoActual.Size = New System.Drawing.Size(81, 13)
        Me.LblActivoActual.TabIndex = 0
        Me.LblActivoActual.Text = "Activo Actual"
        Me.LblActivoActual.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSelecEstadoActivo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(290, 272)
        Me.Controls.Add(Me.FrmEstadoActivo)
        Me.Controls.Add(Me.FrmDatosActivo)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnAceptar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelecEstadoActivo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleccionar Estado Activo"
        Me.FrmEstadoActivo.ResumeLayout(False)
        Me.FrmEstadoActivo.PerformLayout()
        CType(Me.CmbEstados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmDatosActivo.ResumeLayout(False)
        Me.FrmDatosActivo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
