<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfirmacion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtPropuesta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblPropuesta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtContabilizado As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblContabilizado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtCerrado As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCerrado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescPeriodo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescEjercicio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvPeriodo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIncluirObsoletos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboIncluirObsoletos As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfirmacion))
        Me.BtnCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtPropuesta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblPropuesta = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtContabilizado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblContabilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCerrado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCerrado = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDescPeriodo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDescEjercicio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvPeriodo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIncluirObsoletos = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboIncluirObsoletos = New Cyrinex.Expertis.Engine.UI.ComboBox
        CType(Me.cboIncluirObsoletos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(219, 136)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(84, 27)
        Me.BtnCancel.TabIndex = 7
        Me.BtnCancel.Text = "Cancelar"
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(115, 136)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(84, 27)
        Me.BtnOk.TabIndex = 6
        Me.BtnOk.Text = "Aceptar"
        '
        'TxtPropuesta
        '
        Me.TxtPropuesta.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPropuesta.Enabled = False
        Me.TxtPropuesta.Location = New System.Drawing.Point(120, 56)
        Me.TxtPropuesta.Name = "TxtPropuesta"
        Me.TxtPropuesta.Size = New System.Drawing.Size(27, 21)
        Me.TxtPropuesta.TabIndex = 2
        '
        'LblPropuesta
        '
        Me.LblPropuesta.Location = New System.Drawing.Point(8, 60)
        Me.LblPropuesta.Name = "LblPropuesta"
        Me.LblPropuesta.Size = New System.Drawing.Size(91, 13)
        Me.LblPropuesta.TabIndex = 6
        Me.LblPropuesta.Tag = "IdRec=8902;"
        Me.LblPropuesta.Text = "Prop. Correcta"
        Me.LblPropuesta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtContabilizado
        '
        Me.TxtContabilizado.DisabledBackColor = System.Drawing.Color.White
        Me.TxtContabilizado.Enabled = False
        Me.TxtContabilizado.Location = New System.Drawing.Point(120, 104)
        Me.TxtContabilizado.Name = "TxtContabilizado"
        Me.TxtContabilizado.Size = New System.Drawing.Size(27, 21)
        Me.TxtContabilizado.TabIndex = 4
        '
        'LblContabilizado
        '
        Me.LblContabilizado.Location = New System.Drawing.Point(8, 108)
        Me.LblContabilizado.Name = "LblContabilizado"
        Me.LblContabilizado.Size = New System.Drawing.Size(84, 13)
        Me.LblContabilizado.TabIndex = 8
        Me.LblContabilizado.Tag = "IdRec=4725;"
        Me.LblContabilizado.Text = "Contabilizado"
        Me.LblContabilizado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCerrado
        '
        Me.TxtCerrado.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCerrado.Enabled = False
        Me.TxtCerrado.Location = New System.Drawing.Point(120, 80)
        Me.TxtCerrado.Name = "TxtCerrado"
        Me.TxtCerrado.Size = New System.Drawing.Size(27, 21)
        Me.TxtCerrado.TabIndex = 3
        '
        'LblCerrado
        '
        Me.LblCerrado.Location = New System.Drawing.Point(8, 84)
        Me.LblCerrado.Name = "LblCerrado"
        Me.LblCerrado.Size = New System.Drawing.Size(54, 13)
        Me.LblCerrado.TabIndex = 10
        Me.LblCerrado.Tag = "IdRec=7078;"
        Me.LblCerrado.Text = "Cerrado"
        Me.LblCerrado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPeriodo
        '
        Me.LblPeriodo.Location = New System.Drawing.Point(8, 37)
        Me.LblPeriodo.Name = "LblPeriodo"
        Me.LblPeriodo.Size = New System.Drawing.Size(50, 13)
        Me.LblPeriodo.TabIndex = 12
        Me.LblPeriodo.Tag = "IdRec=7079;"
        Me.LblPeriodo.Text = "Período"
        Me.LblPeriodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblDescPeriodo
        '
        Me.ULblDescPeriodo.Location = New System.Drawing.Point(200, 32)
        Me.ULblDescPeriodo.Name = "ULblDescPeriodo"
        Me.ULblDescPeriodo.Size = New System.Drawing.Size(208, 21)
        Me.ULblDescPeriodo.TabIndex = 13
        '
        'LblEjercicio
        '
        Me.LblEjercicio.Location = New System.Drawing.Point(8, 8)
        Me.LblEjercicio.Name = "LblEjercicio"
        Me.LblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.LblEjercicio.TabIndex = 14
        Me.LblEjercicio.Tag = "IdRec=4467;"
        Me.LblEjercicio.Text = "Ejercicio"
        Me.LblEjercicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblDescEjercicio
        '
        Me.ULblDescEjercicio.Location = New System.Drawing.Point(200, 8)
        Me.ULblDescEjercicio.Name = "ULblDescEjercicio"
        Me.ULblDescEjercicio.Size = New System.Drawing.Size(208, 21)
        Me.ULblDescEjercicio.TabIndex = 15
        '
        'AdvPeriodo
        '
        Me.AdvPeriodo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("FechaHasta", Me.ULblDescPeriodo)})
        Me.AdvPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPeriodo.DisplayField = "IDMesCierre"
        Me.AdvPeriodo.EntityName = "Cierre"
        Me.AdvPeriodo.Location = New System.Drawing.Point(120, 32)
        Me.AdvPeriodo.Name = "AdvPeriodo"
        Me.AdvPeriodo.SecondaryDataFields = "IDMesCierre"
        Me.AdvPeriodo.Size = New System.Drawing.Size(75, 23)
        Me.AdvPeriodo.TabIndex = 1
        Me.AdvPeriodo.ViewName = "tbMaestroCierre"
        '
        'AdvEjercicio
        '
        Me.AdvEjercicio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEjercicio", Me.ULblDescEjercicio)})
        Me.AdvEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEjercicio.DisplayField = "IDEjercicio"
        Me.AdvEjercicio.EntityName = "EjercicioContable"
        Me.AdvEjercicio.Location = New System.Drawing.Point(120, 8)
        Me.AdvEjercicio.Name = "AdvEjercicio"
        Me.AdvEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.AdvEjercicio.Size = New System.Drawing.Size(75, 23)
        Me.AdvEjercicio.TabIndex = 0
        Me.AdvEjercicio.ViewName = "tbMaestroEjercicio"
        '
        'lblIncluirObsoletos
        '
        Me.lblIncluirObsoletos.Location = New System.Drawing.Point(193, 107)
        Me.lblIncluirObsoletos.Name = "lblIncluirObsoletos"
        Me.lblIncluirObsoletos.Size = New System.Drawing.Size(103, 13)
        Me.lblIncluirObsoletos.TabIndex = 16
        Me.lblIncluirObsoletos.Text = "Incluir Obsoletos"
        Me.lblIncluirObsoletos.Visible = False
        '
        'cboIncluirObsoletos
        '
        GridEXLayout1.LayoutString = resources.GetString("cboIncluirObsoletos_DesignTimeLayout.LayoutString")
        Me.cboIncluirObsoletos.DesignTimeLayout = GridEXLayout1
        Me.cboIncluirObsoletos.DisabledBackColor = System.Drawing.Color.White
        Me.cboIncluirObsoletos.Location = New System.Drawing.Point(302, 103)
        Me.cboIncluirObsoletos.Name = "cboIncluirObsoletos"
        Me.cboIncluirObsoletos.SelectedIndex = -1
        Me.cboIncluirObsoletos.SelectedItem = Nothing
        Me.cboIncluirObsoletos.Size = New System.Drawing.Size(100, 21)
        Me.cboIncluirObsoletos.TabIndex = 5
        Me.cboIncluirObsoletos.Visible = False
        '
        'frmConfirmacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(418, 175)
        Me.Controls.Add(Me.cboIncluirObsoletos)
        Me.Controls.Add(Me.lblIncluirObsoletos)
        Me.Controls.Add(Me.AdvEjercicio)
        Me.Controls.Add(Me.AdvPeriodo)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.LblPropuesta)
        Me.Controls.Add(Me.TxtPropuesta)
        Me.Controls.Add(Me.LblContabilizado)
        Me.Controls.Add(Me.TxtContabilizado)
        Me.Controls.Add(Me.LblCerrado)
        Me.Controls.Add(Me.TxtCerrado)
        Me.Controls.Add(Me.LblPeriodo)
        Me.Controls.Add(Me.ULblDescPeriodo)
        Me.Controls.Add(Me.LblEjercicio)
        Me.Controls.Add(Me.ULblDescEjercicio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfirmacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.cboIncluirObsoletos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
