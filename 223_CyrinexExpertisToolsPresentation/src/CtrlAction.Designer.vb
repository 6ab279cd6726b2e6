<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlAction
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim CmbRecurso_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CtrlAction))
        Me.CmbRecurso = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.TxtPath = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnExaminar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.NtbTiempo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.BtnConfig = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblRecurso = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPath = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTiempo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblConfig = New Cyrinex.Expertis.Engine.UI.Label
        Me.SplAction = New System.Windows.Forms.SplitContainer
        Me.ChkActivated = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblWarningPPSX = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnBorrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.OpenDlg = New System.Windows.Forms.OpenFileDialog
        Me.FrmAct = New Cyrinex.Expertis.Engine.UI.Frame
        CType(Me.CmbRecurso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplAction.Panel1.SuspendLayout()
        Me.SplAction.Panel2.SuspendLayout()
        Me.SplAction.SuspendLayout()
        Me.FrmAct.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmbRecurso
        '
        Me.CmbRecurso.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbRecurso_DesignTimeLayout.LayoutString = resources.GetString("CmbRecurso_DesignTimeLayout.LayoutString")
        Me.CmbRecurso.DesignTimeLayout = CmbRecurso_DesignTimeLayout
        Me.CmbRecurso.DisabledBackColor = System.Drawing.Color.White
        Me.CmbRecurso.DisplayMember = "DescRecurso"
        Me.CmbRecurso.Location = New System.Drawing.Point(6, 16)
        Me.CmbRecurso.Name = "CmbRecurso"
        Me.CmbRecurso.SelectedIndex = -1
        Me.CmbRecurso.SelectedItem = Nothing
        Me.CmbRecurso.Size = New System.Drawing.Size(127, 21)
        Me.CmbRecurso.TabIndex = 0
        Me.CmbRecurso.ValueMember = "IDRecurso"
        '
        'TxtPath
        '
        Me.TxtPath.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPath.Location = New System.Drawing.Point(139, 16)
        Me.TxtPath.Name = "TxtPath"
        Me.TxtPath.ReadOnly = True
        Me.TxtPath.Size = New System.Drawing.Size(153, 21)
        Me.TxtPath.TabIndex = 1
        '
        'BtnExaminar
        '
        Me.BtnExaminar.ImageIndex = 5
        Me.BtnExaminar.ImageList = Me.ImgList
        Me.BtnExaminar.Location = New System.Drawing.Point(298, 16)
        Me.BtnExaminar.Name = "BtnExaminar"
        Me.BtnExaminar.Size = New System.Drawing.Size(23, 21)
        Me.BtnExaminar.TabIndex = 2
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "photo_scenery.ico")
        Me.ImgList.Images.SetKeyName(1, "movie.ico")
        Me.ImgList.Images.SetKeyName(2, "id_cards.ico")
        Me.ImgList.Images.SetKeyName(3, "index.ico")
        Me.ImgList.Images.SetKeyName(4, "environment_network.ico")
        Me.ImgList.Images.SetKeyName(5, "folder_view.ico")
        Me.ImgList.Images.SetKeyName(6, "gears.ico")
        Me.ImgList.Images.SetKeyName(7, "delete2.ico")
        '
        'NtbTiempo
        '
        Me.NtbTiempo.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTiempo.Location = New System.Drawing.Point(333, 16)
        Me.NtbTiempo.Name = "NtbTiempo"
        Me.NtbTiempo.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.SetToMinValue
        Me.NtbTiempo.Size = New System.Drawing.Size(91, 21)
        Me.NtbTiempo.TabIndex = 3
        Me.NtbTiempo.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        '
        'BtnConfig
        '
        Me.BtnConfig.ImageIndex = 6
        Me.BtnConfig.ImageList = Me.ImgList
        Me.BtnConfig.Location = New System.Drawing.Point(430, 16)
        Me.BtnConfig.Name = "BtnConfig"
        Me.BtnConfig.Size = New System.Drawing.Size(45, 23)
        Me.BtnConfig.TabIndex = 4
        '
        'LblRecurso
        '
        Me.LblRecurso.Location = New System.Drawing.Point(3, 0)
        Me.LblRecurso.Name = "LblRecurso"
        Me.LblRecurso.Size = New System.Drawing.Size(53, 13)
        Me.LblRecurso.TabIndex = 6
        Me.LblRecurso.Text = "Recurso"
        '
        'LblPath
        '
        Me.LblPath.Location = New System.Drawing.Point(136, 0)
        Me.LblPath.Name = "LblPath"
        Me.LblPath.Size = New System.Drawing.Size(48, 13)
        Me.LblPath.TabIndex = 7
        Me.LblPath.Text = "Fichero"
        '
        'LblTiempo
        '
        Me.LblTiempo.Location = New System.Drawing.Point(330, 0)
        Me.LblTiempo.Name = "LblTiempo"
        Me.LblTiempo.Size = New System.Drawing.Size(94, 13)
        Me.LblTiempo.TabIndex = 8
        Me.LblTiempo.Text = "Tiempo (Secs.)"
        '
        'LblConfig
        '
        Me.LblConfig.Location = New System.Drawing.Point(427, 0)
        Me.LblConfig.Name = "LblConfig"
        Me.LblConfig.Size = New System.Drawing.Size(48, 13)
        Me.LblConfig.TabIndex = 9
        Me.LblConfig.Text = "Config."
        '
        'SplAction
        '
        Me.SplAction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplAction.Location = New System.Drawing.Point(3, 17)
        Me.SplAction.Name = "SplAction"
        '
        'SplAction.Panel1
        '
        Me.SplAction.Panel1.Controls.Add(Me.ChkActivated)
        Me.SplAction.Panel1.Controls.Add(Me.LblWarningPPSX)
        Me.SplAction.Panel1.Controls.Add(Me.LblRecurso)
        Me.SplAction.Panel1.Controls.Add(Me.LblConfig)
        Me.SplAction.Panel1.Controls.Add(Me.CmbRecurso)
        Me.SplAction.Panel1.Controls.Add(Me.LblTiempo)
        Me.SplAction.Panel1.Controls.Add(Me.TxtPath)
        Me.SplAction.Panel1.Controls.Add(Me.LblPath)
        Me.SplAction.Panel1.Controls.Add(Me.BtnExaminar)
        Me.SplAction.Panel1.Controls.Add(Me.NtbTiempo)
        Me.SplAction.Panel1.Controls.Add(Me.BtnConfig)
        '
        'SplAction.Panel2
        '
        Me.SplAction.Panel2.Controls.Add(Me.BtnBorrar)
        Me.SplAction.Size = New System.Drawing.Size(620, 60)
        Me.SplAction.SplitterDistance = 565
        Me.SplAction.SplitterWidth = 1
        Me.SplAction.TabIndex = 10
        '
        'ChkActivated
        '
        Me.ChkActivated.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkActivated.Checked = True
        Me.ChkActivated.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkActivated.Location = New System.Drawing.Point(481, 16)
        Me.ChkActivated.Name = "ChkActivated"
        Me.ChkActivated.Size = New System.Drawing.Size(72, 21)
        Me.ChkActivated.TabIndex = 5
        Me.ChkActivated.Text = "Activado"
        '
        'LblWarningPPSX
        '
        Me.LblWarningPPSX.Location = New System.Drawing.Point(3, 40)
        Me.LblWarningPPSX.Name = "LblWarningPPSX"
        Me.LblWarningPPSX.Size = New System.Drawing.Size(363, 13)
        Me.LblWarningPPSX.TabIndex = 10
        Me.LblWarningPPSX.Text = "* Requiere Microsoft Office 2007 - 2010 instalado en el equipo"
        Me.LblWarningPPSX.Visible = False
        '
        'BtnBorrar
        '
        Me.BtnBorrar.ImageKey = "delete2.ico"
        Me.BtnBorrar.ImageList = Me.ImgList
        Me.BtnBorrar.ImageSize = New System.Drawing.Size(28, 28)
        Me.BtnBorrar.Location = New System.Drawing.Point(7, 7)
        Me.BtnBorrar.Name = "BtnBorrar"
        Me.BtnBorrar.Size = New System.Drawing.Size(34, 50)
        Me.BtnBorrar.TabIndex = 6
        '
        'OpenDlg
        '
        Me.OpenDlg.InitialDirectory = "Desktop"
        '
        'FrmAct
        '
        Me.FrmAct.Controls.Add(Me.SplAction)
        Me.FrmAct.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmAct.Location = New System.Drawing.Point(0, 0)
        Me.FrmAct.Name = "FrmAct"
        Me.FrmAct.Size = New System.Drawing.Size(626, 80)
        Me.FrmAct.TabIndex = 11
        Me.FrmAct.TabStop = False
        Me.FrmAct.Text = "Acción:"
        '
        'CtrlAction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FrmAct)
        Me.Name = "CtrlAction"
        Me.Size = New System.Drawing.Size(626, 80)
        CType(Me.CmbRecurso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplAction.Panel1.ResumeLayout(False)
        Me.SplAction.Panel1.PerformLayout()
        Me.SplAction.Panel2.ResumeLayout(False)
        Me.SplAction.ResumeLayout(False)
        Me.FrmAct.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmbRecurso As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents TxtPath As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents BtnExaminar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents NtbTiempo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents BtnConfig As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblRecurso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPath As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTiempo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblConfig As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents SplAction As System.Windows.Forms.SplitContainer
    Friend WithEvents BtnBorrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents OpenDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FrmAct As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblWarningPPSX As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkActivated As Cyrinex.Expertis.Engine.UI.CheckBox


End Class
