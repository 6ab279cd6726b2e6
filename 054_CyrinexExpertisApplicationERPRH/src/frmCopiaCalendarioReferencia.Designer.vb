<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCopiaCalendarioReferencia
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cbxIDOficio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCopiaCalendarioReferencia))
        Dim cbxIDCategoria_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmHastaOperario = New Cyrinex.Expertis.Engine.UI.Frame
        Me.advIDSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDOficio = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblOficio = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDCategoria = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOperarioHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOperarioDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.advOperarioHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advOperarioDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FrmAñoCalendario = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtIDCalendario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCalendario = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAñoCalendario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmHastaOperario.SuspendLayout()
        CType(Me.cbxIDOficio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDCategoria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmAñoCalendario.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelar
        '
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Location = New System.Drawing.Point(159, 275)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(94, 29)
        Me.btnCancelar.TabIndex = 3
        Me.btnCancelar.Text = "Cancelar"
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(61, 275)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(94, 29)
        Me.btnAceptar.TabIndex = 2
        Me.btnAceptar.Text = "Aceptar"
        '
        'FrmHastaOperario
        '
        Me.FrmHastaOperario.Controls.Add(Me.advIDSeccion)
        Me.FrmHastaOperario.Controls.Add(Me.lblIDSeccion)
        Me.FrmHastaOperario.Controls.Add(Me.advIDEmpresa)
        Me.FrmHastaOperario.Controls.Add(Me.lblIDEmpresa)
        Me.FrmHastaOperario.Controls.Add(Me.cbxIDOficio)
        Me.FrmHastaOperario.Controls.Add(Me.lblOficio)
        Me.FrmHastaOperario.Controls.Add(Me.cbxIDCategoria)
        Me.FrmHastaOperario.Controls.Add(Me.LblCategoria)
        Me.FrmHastaOperario.Controls.Add(Me.lblOperarioHasta)
        Me.FrmHastaOperario.Controls.Add(Me.lblOperarioDesde)
        Me.FrmHastaOperario.Controls.Add(Me.advOperarioHasta)
        Me.FrmHastaOperario.Controls.Add(Me.advOperarioDesde)
        Me.FrmHastaOperario.Location = New System.Drawing.Point(4, 87)
        Me.FrmHastaOperario.Name = "FrmHastaOperario"
        Me.FrmHastaOperario.Size = New System.Drawing.Size(304, 183)
        Me.FrmHastaOperario.TabIndex = 1
        Me.FrmHastaOperario.TabStop = False
        Me.FrmHastaOperario.Text = "Operarios de Destino"
        '
        'advIDSeccion
        '
        Me.advIDSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSeccion.EntityName = "RHSeccion"
        Me.advIDSeccion.Location = New System.Drawing.Point(168, 150)
        Me.advIDSeccion.Name = "advIDSeccion"
        Me.advIDSeccion.PrimaryDataFields = "IDSeccion"
        Me.advIDSeccion.SecondaryDataFields = "IDSeccion"
        Me.advIDSeccion.Size = New System.Drawing.Size(120, 23)
        Me.advIDSeccion.TabIndex = 5
        '
        'lblIDSeccion
        '
        Me.lblIDSeccion.Location = New System.Drawing.Point(16, 155)
        Me.lblIDSeccion.Name = "lblIDSeccion"
        Me.lblIDSeccion.Size = New System.Drawing.Size(51, 13)
        Me.lblIDSeccion.TabIndex = 18
        Me.lblIDSeccion.Text = "Sección"
        '
        'advIDEmpresa
        '
        Me.advIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEmpresa.EntityName = "RHEmpresa"
        Me.advIDEmpresa.Location = New System.Drawing.Point(168, 124)
        Me.advIDEmpresa.Name = "advIDEmpresa"
        Me.advIDEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.Size = New System.Drawing.Size(120, 23)
        Me.advIDEmpresa.TabIndex = 4
        '
        'lblIDEmpresa
        '
        Me.lblIDEmpresa.Location = New System.Drawing.Point(16, 129)
        Me.lblIDEmpresa.Name = "lblIDEmpresa"
        Me.lblIDEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIDEmpresa.TabIndex = 16
        Me.lblIDEmpresa.Text = "Empresa"
        '
        'cbxIDOficio
        '
        Me.cbxIDOficio.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxIDOficio_DesignTimeLayout.LayoutString = resources.GetString("cbxIDOficio_DesignTimeLayout.LayoutString")
        Me.cbxIDOficio.DesignTimeLayout = cbxIDOficio_DesignTimeLayout
        Me.cbxIDOficio.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDOficio.DisplayMember = "DescOficio"
        Me.cbxIDOficio.EntityName = "Oficio"
        Me.cbxIDOficio.Location = New System.Drawing.Point(168, 100)
        Me.cbxIDOficio.Name = "cbxIDOficio"
        Me.cbxIDOficio.SecondaryDataFields = "IDOficio"
        Me.cbxIDOficio.SelectedIndex = -1
        Me.cbxIDOficio.SelectedItem = Nothing
        Me.cbxIDOficio.Size = New System.Drawing.Size(120, 21)
        Me.cbxIDOficio.TabIndex = 3
        Me.cbxIDOficio.ValueMember = "IDOficio"
        '
        'lblOficio
        '
        Me.lblOficio.Location = New System.Drawing.Point(16, 104)
        Me.lblOficio.Name = "lblOficio"
        Me.lblOficio.Size = New System.Drawing.Size(39, 13)
        Me.lblOficio.TabIndex = 12
        Me.lblOficio.Text = "Oficio"
        '
        'cbxIDCategoria
        '
        Me.cbxIDCategoria.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxIDCategoria_DesignTimeLayout.LayoutString = resources.GetString("cbxIDCategoria_DesignTimeLayout.LayoutString")
        Me.cbxIDCategoria.DesignTimeLayout = cbxIDCategoria_DesignTimeLayout
        Me.cbxIDCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDCategoria.DisplayMember = "IDCategoria"
        Me.cbxIDCategoria.EntityName = "Categoria"
        Me.cbxIDCategoria.Location = New System.Drawing.Point(168, 76)
        Me.cbxIDCategoria.Name = "cbxIDCategoria"
        Me.cbxIDCategoria.SecondaryDataFields = "IDCategoria"
        Me.cbxIDCategoria.SelectedIndex = -1
        Me.cbxIDCategoria.SelectedItem = Nothing
        Me.cbxIDCategoria.Size = New System.Drawing.Size(120, 21)
        Me.cbxIDCategoria.TabIndex = 2
        Me.cbxIDCategoria.ValueMember = "IDCategoria"
        '
        'LblCategoria
        '
        Me.LblCategoria.Location = New System.Drawing.Point(16, 80)
        Me.LblCategoria.Name = "LblCategoria"
        Me.LblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.LblCategoria.TabIndex = 10
        Me.LblCategoria.Text = "Categoría"
        '
        'lblOperarioHasta
        '
        Me.lblOperarioHasta.Location = New System.Drawing.Point(16, 55)
        Me.lblOperarioHasta.Name = "lblOperarioHasta"
        Me.lblOperarioHasta.Size = New System.Drawing.Size(93, 13)
        Me.lblOperarioHasta.TabIndex = 3
        Me.lblOperarioHasta.Text = "Operario Hasta"
        '
        'lblOperarioDesde
        '
        Me.lblOperarioDesde.Location = New System.Drawing.Point(16, 29)
        Me.lblOperarioDesde.Name = "lblOperarioDesde"
        Me.lblOperarioDesde.Size = New System.Drawing.Size(97, 13)
        Me.lblOperarioDesde.TabIndex = 2
        Me.lblOperarioDesde.Text = "Operario Desde"
        '
        'advOperarioHasta
        '
        Me.advOperarioHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advOperarioHasta.DisplayField = "IDOperario"
        Me.advOperarioHasta.EntityName = "RHOperario"
        Me.advOperarioHasta.Location = New System.Drawing.Point(168, 50)
        Me.advOperarioHasta.Name = "advOperarioHasta"
        Me.advOperarioHasta.SecondaryDataFields = "IDOperario"
        Me.advOperarioHasta.Size = New System.Drawing.Size(120, 23)
        Me.advOperarioHasta.TabIndex = 1
        '
        'advOperarioDesde
        '
        Me.advOperarioDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advOperarioDesde.DisplayField = "IDOperario"
        Me.advOperarioDesde.EntityName = "RHOperario"
        Me.advOperarioDesde.Location = New System.Drawing.Point(168, 24)
        Me.advOperarioDesde.Name = "advOperarioDesde"
        Me.advOperarioDesde.SecondaryDataFields = "IDOperario"
        Me.advOperarioDesde.Size = New System.Drawing.Size(120, 23)
        Me.advOperarioDesde.TabIndex = 0
        '
        'FrmAñoCalendario
        '
        Me.FrmAñoCalendario.Controls.Add(Me.txtIDCalendario)
        Me.FrmAñoCalendario.Controls.Add(Me.lblCalendario)
        Me.FrmAñoCalendario.Controls.Add(Me.txtAñoCalendario)
        Me.FrmAñoCalendario.Controls.Add(Me.lblAño)
        Me.FrmAñoCalendario.Location = New System.Drawing.Point(4, 5)
        Me.FrmAñoCalendario.Name = "FrmAñoCalendario"
        Me.FrmAñoCalendario.Size = New System.Drawing.Size(304, 81)
        Me.FrmAñoCalendario.TabIndex = 0
        Me.FrmAñoCalendario.TabStop = False
        Me.FrmAñoCalendario.Text = "Datos origen del Calendario"
        '
        'txtIDCalendario
        '
        Me.txtIDCalendario.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDCalendario.Enabled = False
        Me.txtIDCalendario.Location = New System.Drawing.Point(168, 49)
        Me.txtIDCalendario.Name = "txtIDCalendario"
        Me.txtIDCalendario.Size = New System.Drawing.Size(120, 21)
        Me.txtIDCalendario.TabIndex = 1
        '
        'lblCalendario
        '
        Me.lblCalendario.Location = New System.Drawing.Point(16, 53)
        Me.lblCalendario.Name = "lblCalendario"
        Me.lblCalendario.Size = New System.Drawing.Size(152, 13)
        Me.lblCalendario.TabIndex = 2
        Me.lblCalendario.Text = "Calendario de Referencia"
        '
        'txtAñoCalendario
        '
        Me.txtAñoCalendario.DisabledBackColor = System.Drawing.Color.White
        Me.txtAñoCalendario.Enabled = False
        Me.txtAñoCalendario.Location = New System.Drawing.Point(168, 24)
        Me.txtAñoCalendario.Name = "txtAñoCalendario"
        Me.txtAñoCalendario.Size = New System.Drawing.Size(72, 21)
        Me.txtAñoCalendario.TabIndex = 0
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(16, 28)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 0
        Me.lblAño.Text = "Año"
        '
        'frmCopiaCalendarioReferencia
        '
        Me.ClientSize = New System.Drawing.Size(312, 308)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.FrmHastaOperario)
        Me.Controls.Add(Me.FrmAñoCalendario)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCopiaCalendarioReferencia"
        Me.Text = "Exportar Calendario de Referencia"
        Me.FrmHastaOperario.ResumeLayout(False)
        Me.FrmHastaOperario.PerformLayout()
        CType(Me.cbxIDOficio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDCategoria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmAñoCalendario.ResumeLayout(False)
        Me.FrmAñoCalendario.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmHastaOperario As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents advIDSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDOficio As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblOficio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDCategoria As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOperarioHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOperarioDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advOperarioHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advOperarioDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FrmAñoCalendario As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtIDCalendario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCalendario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtAñoCalendario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
End Class
