<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCopiaAccionFormativa
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cboAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblIdGrupoFormacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdGrupoFormacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents TxtNAccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblNAccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescGrupoFormacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCopiaAccionFormativa))
        Me.advIdGrupoFormacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescGrupoFormacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIdGrupoFormacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtNAccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNAccion = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'advIdGrupoFormacion
        '
        Me.advIdGrupoFormacion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescGrupoFormacion", Me.ulDescGrupoFormacion)})
        Me.advIdGrupoFormacion.DisabledBackColor = System.Drawing.Color.White
        Me.advIdGrupoFormacion.EntityName = "RHGrupoFormacion"
        Me.advIdGrupoFormacion.Location = New System.Drawing.Point(120, 15)
        Me.advIdGrupoFormacion.Name = "advIdGrupoFormacion"
        Me.advIdGrupoFormacion.PrimaryDataFields = "IdGrupoFormacion"
        Me.advIdGrupoFormacion.SecondaryDataFields = "IdGrupoFormacion"
        Me.advIdGrupoFormacion.Size = New System.Drawing.Size(104, 23)
        Me.advIdGrupoFormacion.TabIndex = 0
        '
        'ulDescGrupoFormacion
        '
        Me.ulDescGrupoFormacion.Location = New System.Drawing.Point(232, 15)
        Me.ulDescGrupoFormacion.Name = "ulDescGrupoFormacion"
        Me.ulDescGrupoFormacion.Size = New System.Drawing.Size(272, 23)
        Me.ulDescGrupoFormacion.TabIndex = 1
        '
        'lblIdGrupoFormacion
        '
        Me.lblIdGrupoFormacion.Location = New System.Drawing.Point(15, 19)
        Me.lblIdGrupoFormacion.Name = "lblIdGrupoFormacion"
        Me.lblIdGrupoFormacion.Size = New System.Drawing.Size(105, 13)
        Me.lblIdGrupoFormacion.TabIndex = 1
        Me.lblIdGrupoFormacion.Text = "Grupo Formación"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(15, 71)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 3
        Me.lblAño.Text = "Año"
        '
        'cboAño
        '
        Me.cboAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout1.LayoutString = resources.GetString("cboAño_DesignTimeLayout.LayoutString")
        Me.cboAño.DesignTimeLayout = GridEXLayout1
        Me.cboAño.DisabledBackColor = System.Drawing.Color.White
        Me.cboAño.DisplayMember = "Año"
        Me.cboAño.Location = New System.Drawing.Point(120, 67)
        Me.cboAño.MaxLength = 4
        Me.cboAño.Name = "cboAño"
        Me.cboAño.SelectedIndex = -1
        Me.cboAño.SelectedItem = Nothing
        Me.cboAño.Size = New System.Drawing.Size(104, 21)
        Me.cboAño.TabIndex = 4
        Me.cboAño.ValueMember = "Año"
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(15, 45)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(60, 13)
        Me.lblContador.TabIndex = 33
        Me.lblContador.Text = "Contador"
        '
        'advIdContador
        '
        Me.advIdContador.DisabledBackColor = System.Drawing.Color.White
        Me.advIdContador.EntityName = "EntidadContador"
        Me.advIdContador.Location = New System.Drawing.Point(120, 41)
        Me.advIdContador.Name = "advIdContador"
        Me.advIdContador.SecondaryDataFields = "IdContador"
        Me.advIdContador.Size = New System.Drawing.Size(104, 23)
        Me.advIdContador.TabIndex = 2
        Me.advIdContador.ViewName = "tbEntidadContador"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(261, 94)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 6
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CmbAceptar.Location = New System.Drawing.Point(161, 94)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 5
        Me.CmbAceptar.Text = "Aceptar"
        '
        'TxtNAccion
        '
        Me.TxtNAccion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNAccion.Location = New System.Drawing.Point(300, 41)
        Me.TxtNAccion.MaxLength = 10
        Me.TxtNAccion.Name = "TxtNAccion"
        Me.TxtNAccion.Size = New System.Drawing.Size(204, 21)
        Me.TxtNAccion.TabIndex = 3
        '
        'LblNAccion
        '
        Me.LblNAccion.Location = New System.Drawing.Point(232, 45)
        Me.LblNAccion.Name = "LblNAccion"
        Me.LblNAccion.Size = New System.Drawing.Size(62, 13)
        Me.LblNAccion.TabIndex = 35
        Me.LblNAccion.Text = "Nº Acción"
        '
        'frmCopiaAccionFormativa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(520, 129)
        Me.Controls.Add(Me.LblNAccion)
        Me.Controls.Add(Me.TxtNAccion)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.CmbAceptar)
        Me.Controls.Add(Me.lblContador)
        Me.Controls.Add(Me.advIdContador)
        Me.Controls.Add(Me.cboAño)
        Me.Controls.Add(Me.lblAño)
        Me.Controls.Add(Me.lblIdGrupoFormacion)
        Me.Controls.Add(Me.ulDescGrupoFormacion)
        Me.Controls.Add(Me.advIdGrupoFormacion)
        Me.Name = "frmCopiaAccionFormativa"
        Me.Text = "Copiar Acción Formativa"
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
