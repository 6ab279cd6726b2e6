Partial Class frmADDExcedencia
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Public WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents cmbIdExcedencia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblIdExcedencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim _GridEXLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmADDExcedencia))
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbIdExcedencia = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblIdExcedencia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.pnlBottom.suspendlayout()
        CType(Me.cmbIdExcedencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmbCancelar)
        Me.pnlBottom.Controls.Add(Me.CmbAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 86)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(368, 48)
        Me.pnlBottom.TabIndex = 2
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(193, 10)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 4
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(81, 10)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 3
        Me.CmbAceptar.Text = "Aceptar"
        '
        'cmbIdExcedencia
        '
        _GridEXLayout.LayoutString = resources.GetString("cmbIdExcedencia_DesignTimeLayout.LayoutString")
        Me.cmbIdExcedencia.DesignTimeLayout = _GridEXLayout
        Me.cmbIdExcedencia.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIdExcedencia.DisplayMember = "DescExcedencia"
        Me.cmbIdExcedencia.EntityName = "RHTipoExcedencia"
        Me.cmbIdExcedencia.Location = New System.Drawing.Point(188, 56)
        Me.cmbIdExcedencia.Name = "cmbIdExcedencia"
        Me.cmbIdExcedencia.PrimaryDataFields = "IdExcedencia"
        Me.cmbIdExcedencia.SecondaryDataFields = "IdExcedencia"
        Me.cmbIdExcedencia.SelectedIndex = -1
        Me.cmbIdExcedencia.SelectedItem = Nothing
        Me.cmbIdExcedencia.Size = New System.Drawing.Size(136, 21)
        Me.cmbIdExcedencia.TabIndex = 1
        '
        'lblIdExcedencia
        '
        Me.lblIdExcedencia.Location = New System.Drawing.Point(44, 56)
        Me.lblIdExcedencia.Name = "lblIdExcedencia"
        Me.lblIdExcedencia.Size = New System.Drawing.Size(112, 13)
        Me.lblIdExcedencia.TabIndex = 51
        Me.lblIdExcedencia.Text = "Motivo excedencia"
        '
        'cbxFechaInicio
        '
        Me.cbxFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicio.Location = New System.Drawing.Point(188, 32)
        Me.cbxFechaInicio.Name = "cbxFechaInicio"
        Me.cbxFechaInicio.Size = New System.Drawing.Size(112, 21)
        Me.cbxFechaInicio.TabIndex = 0
        '
        'lblFechaInicio
        '
        Me.lblFechaInicio.Location = New System.Drawing.Point(44, 32)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(141, 13)
        Me.lblFechaInicio.TabIndex = 48
        Me.lblFechaInicio.Text = "Fecha inicio excedencia"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(235, 13)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Rellene los siguientes datos obligatorios"
        '
        'frmADDExcedencia
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(368, 134)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbIdExcedencia)
        Me.Controls.Add(Me.lblIdExcedencia)
        Me.Controls.Add(Me.cbxFechaInicio)
        Me.Controls.Add(Me.lblFechaInicio)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "frmADDExcedencia"
        Me.Tag = ""
        Me.Text = "Generación automática de la Excedencia"
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.cmbIdExcedencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
