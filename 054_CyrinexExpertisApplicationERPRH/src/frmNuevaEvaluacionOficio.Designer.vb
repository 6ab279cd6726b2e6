Partial Class frmNuevaEvaluacionOficio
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
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlMensaje = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblMensaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.TabNuevaEvaluacion = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagePlantilla = New Janus.Windows.UI.Tab.UITabPage
        Me.ulDescPlantilla = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdPlantilla = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdPlantilla = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageEvaluacionRiesgo = New Janus.Windows.UI.Tab.UITabPage
        Me.ulDescOficio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdOficio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOficio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlMensaje.SuspendLayout()
        Me.pnlBotones.SuspendLayout()
        CType(Me.TabNuevaEvaluacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabNuevaEvaluacion.SuspendLayout()
        Me.TabPagePlantilla.SuspendLayout()
        Me.TabPageEvaluacionRiesgo.SuspendLayout()
        Me.SuspendLayout()
        'pnlMensaje
        Me.pnlMensaje.Controls.Add(Me.lblMensaje)
        Me.pnlMensaje.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMensaje.DockPadding.Left = 6
        Me.pnlMensaje.DockPadding.Top = 2
        Me.pnlMensaje.Location = New System.Drawing.Point(0, 0)
        Me.pnlMensaje.Name = "pnlMensaje"
        Me.pnlMensaje.Size = New System.Drawing.Size(456, 40)
        Me.pnlMensaje.TabIndex = 1
        'lblMensaje
        Me.lblMensaje.AutoSize = False
        Me.lblMensaje.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMensaje.Location = New System.Drawing.Point(6, 2)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.Size = New System.Drawing.Size(450, 38)
        Me.lblMensaje.TabIndex = 0
        Me.lblMensaje.Text = "Si desea asociar otra plantilla o traer los datos de una evaluación ya existente, " & _
            "realice ahora la selección"
        Me.lblMensaje.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'pnlBotones
        Me.pnlBotones.Controls.Add(Me.cmbCancelar)
        Me.pnlBotones.Controls.Add(Me.CmbAceptar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 166)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(456, 40)
        Me.pnlBotones.TabIndex = 5
        'cmbCancelar
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(231, 6)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 7
        Me.cmbCancelar.Text = "Cancelar"
        'CmbAceptar
        Me.CmbAceptar.Enabled = False
        Me.CmbAceptar.Location = New System.Drawing.Point(131, 6)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 6
        Me.CmbAceptar.Text = "Aceptar"
        'TabNuevaEvaluacion
        Me.TabNuevaEvaluacion.BackColor = System.Drawing.Color.White
        Me.TabNuevaEvaluacion.Controls.Add(Me.TabPagePlantilla)
        Me.TabNuevaEvaluacion.Controls.Add(Me.TabPageEvaluacionRiesgo)
        Me.TabNuevaEvaluacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabNuevaEvaluacion.Location = New System.Drawing.Point(0, 40)
        Me.TabNuevaEvaluacion.Name = "TabNuevaEvaluacion"
        Me.TabNuevaEvaluacion.Size = New System.Drawing.Size(456, 126)
        Me.TabNuevaEvaluacion.TabIndex = 0
        Me.TabNuevaEvaluacion.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagePlantilla, Me.TabPageEvaluacionRiesgo})
        Me.TabNuevaEvaluacion.UseThemes = True
        'TabPagePlantilla
        Me.TabPagePlantilla.Controls.Add(Me.ulDescPlantilla)
        Me.TabPagePlantilla.Controls.Add(Me.advIdPlantilla)
        Me.TabPagePlantilla.Controls.Add(Me.lblIdPlantilla)
        Me.TabPagePlantilla.Key = "Plantilla"
        Me.TabPagePlantilla.Location = New System.Drawing.Point(1, 22)
        Me.TabPagePlantilla.Name = "TabPagePlantilla"
        Me.TabPagePlantilla.Size = New System.Drawing.Size(454, 103)
        Me.TabPagePlantilla.TabIndex = 1
        Me.TabPagePlantilla.Text = "Plantilla Genérica"
        'ulDescPlantilla
        Me.ulDescPlantilla.Location = New System.Drawing.Point(152, 40)
        Me.ulDescPlantilla.Name = "ulDescPlantilla"
        Me.ulDescPlantilla.Size = New System.Drawing.Size(296, 24)
        Me.ulDescPlantilla.TabIndex = 2
        'advIdPlantilla
        Me.advIdPlantilla.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescPlantilla", Me.ulDescPlantilla)})
        Me.advIdPlantilla.EntityName = "RHPlantillaCabecera"
        Me.advIdPlantilla.Location = New System.Drawing.Point(72, 40)
        Me.advIdPlantilla.Name = "advIdPlantilla"
        Me.advIdPlantilla.SecondaryDataFields = "IdPlantilla"
        Me.advIdPlantilla.Size = New System.Drawing.Size(72, 23)
        Me.advIdPlantilla.TabIndex = 1
        'lblIdPlantilla
        Me.lblIdPlantilla.Location = New System.Drawing.Point(10, 43)
        Me.lblIdPlantilla.Name = "lblIdPlantilla"
        Me.lblIdPlantilla.Size = New System.Drawing.Size(49, 17)
        Me.lblIdPlantilla.TabIndex = 0
        Me.lblIdPlantilla.Text = "Plantilla"
        'TabPageEvaluacionRiesgo
        Me.TabPageEvaluacionRiesgo.Controls.Add(Me.ulDescOficio)
        Me.TabPageEvaluacionRiesgo.Controls.Add(Me.advIdOficio)
        Me.TabPageEvaluacionRiesgo.Controls.Add(Me.lblOficio)
        Me.TabPageEvaluacionRiesgo.Controls.Add(Me.ulDescSeccion)
        Me.TabPageEvaluacionRiesgo.Controls.Add(Me.advIdSeccion)
        Me.TabPageEvaluacionRiesgo.Controls.Add(Me.lblSeccion)
        Me.TabPageEvaluacionRiesgo.Controls.Add(Me.ulDescEmpresa)
        Me.TabPageEvaluacionRiesgo.Controls.Add(Me.advIdEmpresa)
        Me.TabPageEvaluacionRiesgo.Controls.Add(Me.lblEmpresa)
        Me.TabPageEvaluacionRiesgo.Key = "Evaluacion"
        Me.TabPageEvaluacionRiesgo.Location = New System.Drawing.Point(1, 22)
        Me.TabPageEvaluacionRiesgo.Name = "TabPageEvaluacionRiesgo"
        Me.TabPageEvaluacionRiesgo.Size = New System.Drawing.Size(454, 103)
        Me.TabPageEvaluacionRiesgo.TabIndex = 1
        Me.TabPageEvaluacionRiesgo.Text = "Evaluación Riesgos"
        Me.TabPageEvaluacionRiesgo.Visible = False
        'ulDescOficio
        Me.ulDescOficio.Location = New System.Drawing.Point(152, 68)
        Me.ulDescOficio.Name = "ulDescOficio"
        Me.ulDescOficio.Size = New System.Drawing.Size(296, 23)
        Me.ulDescOficio.TabIndex = 8
        'advIdOficio
        Me.advIdOficio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOficio", Me.ulDescOficio)})
        Me.advIdOficio.EntityName = "RHSeccionOficio"
        Me.advIdOficio.Location = New System.Drawing.Point(72, 68)
        Me.advIdOficio.Name = "advIdOficio"
        Me.advIdOficio.PrimaryDataFields = "IdOficio"
        Me.advIdOficio.SecondaryDataFields = "IdOficio"
        Me.advIdOficio.Size = New System.Drawing.Size(72, 23)
        Me.advIdOficio.TabIndex = 4
        'lblOficio
        Me.lblOficio.Location = New System.Drawing.Point(10, 72)
        Me.lblOficio.Name = "lblOficio"
        Me.lblOficio.Size = New System.Drawing.Size(36, 17)
        Me.lblOficio.TabIndex = 6
        Me.lblOficio.Text = "Oficio"
        'ulDescSeccion
        Me.ulDescSeccion.Location = New System.Drawing.Point(152, 40)
        Me.ulDescSeccion.Name = "ulDescSeccion"
        Me.ulDescSeccion.Size = New System.Drawing.Size(296, 23)
        Me.ulDescSeccion.TabIndex = 5
        'advIdSeccion
        Me.advIdSeccion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSeccion", Me.ulDescSeccion)})
        Me.advIdSeccion.EntityName = "RHSeccion"
        Me.advIdSeccion.Location = New System.Drawing.Point(72, 40)
        Me.advIdSeccion.Name = "advIdSeccion"
        Me.advIdSeccion.PrimaryDataFields = "IdSeccion"
        Me.advIdSeccion.SecondaryDataFields = "IdSeccion"
        Me.advIdSeccion.Size = New System.Drawing.Size(72, 23)
        Me.advIdSeccion.TabIndex = 3
        'lblSeccion
        Me.lblSeccion.Location = New System.Drawing.Point(10, 43)
        Me.lblSeccion.Name = "lblSeccion"
        Me.lblSeccion.Size = New System.Drawing.Size(48, 17)
        Me.lblSeccion.TabIndex = 3
        Me.lblSeccion.Text = "Sección"
        'ulDescEmpresa
        Me.ulDescEmpresa.Location = New System.Drawing.Point(152, 12)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(296, 23)
        Me.ulDescEmpresa.TabIndex = 2
        'advIdEmpresa
        Me.advIdEmpresa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEmpresa", Me.ulDescEmpresa)})
        Me.advIdEmpresa.EntityName = "RHEmpresa"
        Me.advIdEmpresa.Location = New System.Drawing.Point(72, 12)
        Me.advIdEmpresa.Name = "advIdEmpresa"
        Me.advIdEmpresa.PrimaryDataFields = "IdEmpresa"
        Me.advIdEmpresa.SecondaryDataFields = "IdEmpresa"
        Me.advIdEmpresa.Size = New System.Drawing.Size(72, 23)
        Me.advIdEmpresa.TabIndex = 2
        'lblEmpresa
        Me.lblEmpresa.Location = New System.Drawing.Point(10, 15)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(54, 17)
        Me.lblEmpresa.TabIndex = 0
        Me.lblEmpresa.Text = "Empresa"
        'frmNuevaEvaluacionOficio
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(456, 206)
        Me.Controls.Add(Me.TabNuevaEvaluacion)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.pnlMensaje)
        Me.Name = "frmNuevaEvaluacionOficio"
        Me.Text = "Nueva Evaluación de Riesgo por Oficio"
        Me.pnlMensaje.ResumeLayout(False)
        Me.pnlBotones.ResumeLayout(False)
        CType(Me.TabNuevaEvaluacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabNuevaEvaluacion.ResumeLayout(False)
        Me.TabPagePlantilla.ResumeLayout(False)
        Me.TabPageEvaluacionRiesgo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMensaje As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TabNuevaEvaluacion As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPagePlantilla As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents ulDescPlantilla As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIdPlantilla As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdPlantilla As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TabPageEvaluacionRiesgo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents ulDescOficio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIdOficio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOficio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescSeccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIdSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblMensaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel

End Class
