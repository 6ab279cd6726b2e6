<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIInfoMailings
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridActividades_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIInfoMailings))
        Dim GridPersonas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtApellido2 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtNombre = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtApellido1 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNombre = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblApellido1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblApellido2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtFicheroAdjunto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFicheroAdjunto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaEnvio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.txtFicheroMensaje = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFicheroMensaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAsunto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAsunto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lbEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabConsulta = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagePorActividad = New Janus.Windows.UI.Tab.UITabPage
        Me.GridActividades = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePorPersona = New Janus.Windows.UI.Tab.UITabPage
        Me.GridPersonas = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FraCriterios.SuspendLayout()
        CType(Me.TabConsulta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabConsulta.SuspendLayout()
        Me.TabPagePorActividad.SuspendLayout()
        CType(Me.GridActividades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePorPersona.SuspendLayout()
        CType(Me.GridPersonas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(298, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabConsulta)
        Me.MainPanel.Controls.Add(Me.FraCriterios)
        Me.MainPanel.Size = New System.Drawing.Size(784, 369)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(784, 369)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "xClaseLocal.ico")
        Me.ImageList1.Images.SetKeyName(1, "mail_view.ico")
        Me.ImageList1.Images.SetKeyName(2, "id_cards.ico")
        '
        'FraCriterios
        '
        Me.FraCriterios.Controls.Add(Me.txtApellido2)
        Me.FraCriterios.Controls.Add(Me.txtNombre)
        Me.FraCriterios.Controls.Add(Me.txtApellido1)
        Me.FraCriterios.Controls.Add(Me.lblNombre)
        Me.FraCriterios.Controls.Add(Me.lblApellido1)
        Me.FraCriterios.Controls.Add(Me.lblApellido2)
        Me.FraCriterios.Controls.Add(Me.txtFicheroAdjunto)
        Me.FraCriterios.Controls.Add(Me.lblFicheroAdjunto)
        Me.FraCriterios.Controls.Add(Me.lblFechaEnvio)
        Me.FraCriterios.Controls.Add(Me.cbxFechaEnvio)
        Me.FraCriterios.Controls.Add(Me.txtFicheroMensaje)
        Me.FraCriterios.Controls.Add(Me.lblFicheroMensaje)
        Me.FraCriterios.Controls.Add(Me.txtAsunto)
        Me.FraCriterios.Controls.Add(Me.lblAsunto)
        Me.FraCriterios.Controls.Add(Me.lbEmpresa)
        Me.FraCriterios.Controls.Add(Me.AdvIDEmpresa)
        Me.FraCriterios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCriterios.Location = New System.Drawing.Point(0, 264)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(784, 105)
        Me.FraCriterios.TabIndex = 0
        Me.FraCriterios.TabStop = False
        Me.FraCriterios.Text = "Criterios de Selección"
        '
        'txtApellido2
        '
        Me.txtApellido2.DisabledBackColor = System.Drawing.Color.White
        Me.txtApellido2.Location = New System.Drawing.Point(305, 75)
        Me.txtApellido2.Name = "txtApellido2"
        Me.txtApellido2.Size = New System.Drawing.Size(164, 21)
        Me.txtApellido2.TabIndex = 3
        Me.txtApellido2.Visible = False
        '
        'txtNombre
        '
        Me.txtNombre.DisabledBackColor = System.Drawing.Color.White
        Me.txtNombre.Location = New System.Drawing.Point(69, 50)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(164, 21)
        Me.txtNombre.TabIndex = 1
        Me.txtNombre.Visible = False
        '
        'txtApellido1
        '
        Me.txtApellido1.DisabledBackColor = System.Drawing.Color.White
        Me.txtApellido1.Location = New System.Drawing.Point(69, 75)
        Me.txtApellido1.Name = "txtApellido1"
        Me.txtApellido1.Size = New System.Drawing.Size(164, 21)
        Me.txtApellido1.TabIndex = 2
        Me.txtApellido1.Visible = False
        '
        'lblNombre
        '
        Me.lblNombre.Location = New System.Drawing.Point(5, 54)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(52, 13)
        Me.lblNombre.TabIndex = 46
        Me.lblNombre.Text = "Nombre"
        Me.lblNombre.Visible = False
        '
        'lblApellido1
        '
        Me.lblApellido1.Location = New System.Drawing.Point(5, 78)
        Me.lblApellido1.Name = "lblApellido1"
        Me.lblApellido1.Size = New System.Drawing.Size(63, 13)
        Me.lblApellido1.TabIndex = 47
        Me.lblApellido1.Text = "Apellido 1"
        Me.lblApellido1.Visible = False
        '
        'lblApellido2
        '
        Me.lblApellido2.Location = New System.Drawing.Point(241, 78)
        Me.lblApellido2.Name = "lblApellido2"
        Me.lblApellido2.Size = New System.Drawing.Size(63, 13)
        Me.lblApellido2.TabIndex = 48
        Me.lblApellido2.Text = "Apellido 2"
        Me.lblApellido2.Visible = False
        '
        'txtFicheroAdjunto
        '
        Me.txtFicheroAdjunto.DisabledBackColor = System.Drawing.Color.White
        Me.txtFicheroAdjunto.Location = New System.Drawing.Point(587, 74)
        Me.txtFicheroAdjunto.Name = "txtFicheroAdjunto"
        Me.txtFicheroAdjunto.Size = New System.Drawing.Size(184, 21)
        Me.txtFicheroAdjunto.TabIndex = 7
        '
        'lblFicheroAdjunto
        '
        Me.lblFicheroAdjunto.Location = New System.Drawing.Point(482, 78)
        Me.lblFicheroAdjunto.Name = "lblFicheroAdjunto"
        Me.lblFicheroAdjunto.Size = New System.Drawing.Size(95, 13)
        Me.lblFicheroAdjunto.TabIndex = 40
        Me.lblFicheroAdjunto.Text = "Fichero adjunto"
        '
        'lblFechaEnvio
        '
        Me.lblFechaEnvio.Location = New System.Drawing.Point(238, 30)
        Me.lblFechaEnvio.Name = "lblFechaEnvio"
        Me.lblFechaEnvio.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaEnvio.TabIndex = 39
        Me.lblFechaEnvio.Text = "Fecha Envío"
        '
        'cbxFechaEnvio
        '
        Me.cbxFechaEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaEnvio.Location = New System.Drawing.Point(317, 26)
        Me.cbxFechaEnvio.Name = "cbxFechaEnvio"
        Me.cbxFechaEnvio.Size = New System.Drawing.Size(118, 21)
        Me.cbxFechaEnvio.TabIndex = 4
        '
        'txtFicheroMensaje
        '
        Me.txtFicheroMensaje.DisabledBackColor = System.Drawing.Color.White
        Me.txtFicheroMensaje.Location = New System.Drawing.Point(587, 50)
        Me.txtFicheroMensaje.Name = "txtFicheroMensaje"
        Me.txtFicheroMensaje.Size = New System.Drawing.Size(184, 21)
        Me.txtFicheroMensaje.TabIndex = 6
        '
        'lblFicheroMensaje
        '
        Me.lblFicheroMensaje.Location = New System.Drawing.Point(482, 54)
        Me.lblFicheroMensaje.Name = "lblFicheroMensaje"
        Me.lblFicheroMensaje.Size = New System.Drawing.Size(101, 13)
        Me.lblFicheroMensaje.TabIndex = 38
        Me.lblFicheroMensaje.Text = "Fichero mensaje"
        '
        'txtAsunto
        '
        Me.txtAsunto.DisabledBackColor = System.Drawing.Color.White
        Me.txtAsunto.Location = New System.Drawing.Point(587, 26)
        Me.txtAsunto.Name = "txtAsunto"
        Me.txtAsunto.Size = New System.Drawing.Size(184, 21)
        Me.txtAsunto.TabIndex = 5
        '
        'lblAsunto
        '
        Me.lblAsunto.Location = New System.Drawing.Point(482, 30)
        Me.lblAsunto.Name = "lblAsunto"
        Me.lblAsunto.Size = New System.Drawing.Size(46, 13)
        Me.lblAsunto.TabIndex = 37
        Me.lblAsunto.Text = "Asunto"
        '
        'lbEmpresa
        '
        Me.lbEmpresa.Location = New System.Drawing.Point(5, 27)
        Me.lbEmpresa.Name = "lbEmpresa"
        Me.lbEmpresa.Size = New System.Drawing.Size(48, 13)
        Me.lbEmpresa.TabIndex = 36
        Me.lbEmpresa.Text = "Cuenta"
        '
        'AdvIDEmpresa
        '
        Me.AdvIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEmpresa.EntityName = "Empresa"
        Me.AdvIDEmpresa.Location = New System.Drawing.Point(69, 24)
        Me.AdvIDEmpresa.Name = "AdvIDEmpresa"
        Me.AdvIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.AdvIDEmpresa.Size = New System.Drawing.Size(123, 23)
        Me.AdvIDEmpresa.TabIndex = 0
        Me.AdvIDEmpresa.ViewName = "tbMaestroEmpresa"
        '
        'TabConsulta
        '
        Me.TabConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabConsulta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabConsulta.Location = New System.Drawing.Point(0, 0)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Size = New System.Drawing.Size(784, 264)
        Me.TabConsulta.TabIndex = 1
        Me.TabConsulta.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagePorActividad, Me.TabPagePorPersona})
        Me.TabConsulta.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Bottom
        Me.TabConsulta.UseThemes = True
        '
        'TabPagePorActividad
        '
        Me.TabPagePorActividad.Controls.Add(Me.GridActividades)
        Me.TabPagePorActividad.Key = "PorActividad"
        Me.TabPagePorActividad.Location = New System.Drawing.Point(1, 1)
        Me.TabPagePorActividad.Name = "TabPagePorActividad"
        Me.TabPagePorActividad.Size = New System.Drawing.Size(761, 262)
        Me.TabPagePorActividad.TabStop = True
        Me.TabPagePorActividad.Text = "Por Actividad"
        '
        'GridActividades
        '
        Me.GridActividades.AcceptsEscape = False
        Me.GridActividades.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridActividades.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridActividades.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridActividades_DesignTimeLayout.LayoutString = resources.GetString("GridActividades_DesignTimeLayout.LayoutString")
        Me.GridActividades.DesignTimeLayout = GridActividades_DesignTimeLayout
        Me.GridActividades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridActividades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.Enter
        Me.GridActividades.EntityName = "EmpresaActividadCorreo"
        Me.GridActividades.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridActividades.ImageList = Me.ImageList1
        Me.GridActividades.Location = New System.Drawing.Point(0, 0)
        Me.GridActividades.Name = "GridActividades"
        Me.GridActividades.PrimaryDataFields = Nothing
        Me.GridActividades.SecondaryDataFields = Nothing
        Me.GridActividades.Size = New System.Drawing.Size(761, 262)
        Me.GridActividades.TabIndex = 0
        Me.GridActividades.ViewName = "vCICRMInfoMailings"
        '
        'TabPagePorPersona
        '
        Me.TabPagePorPersona.Controls.Add(Me.GridPersonas)
        Me.TabPagePorPersona.Key = "PorPersona"
        Me.TabPagePorPersona.Location = New System.Drawing.Point(1, 1)
        Me.TabPagePorPersona.Name = "TabPagePorPersona"
        Me.TabPagePorPersona.Size = New System.Drawing.Size(761, 262)
        Me.TabPagePorPersona.TabStop = True
        Me.TabPagePorPersona.Text = "Por Persona"
        '
        'GridPersonas
        '
        Me.GridPersonas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridPersonas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridPersonas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridPersonas_DesignTimeLayout.LayoutString = resources.GetString("GridPersonas_DesignTimeLayout.LayoutString")
        Me.GridPersonas.DesignTimeLayout = GridPersonas_DesignTimeLayout
        Me.GridPersonas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPersonas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.Enter
        Me.GridPersonas.EntityName = "EmpresaActividadCorreo"
        Me.GridPersonas.ImageList = Me.ImageList1
        Me.GridPersonas.Location = New System.Drawing.Point(0, 0)
        Me.GridPersonas.Name = "GridPersonas"
        Me.GridPersonas.PrimaryDataFields = Nothing
        Me.GridPersonas.SecondaryDataFields = Nothing
        Me.GridPersonas.Size = New System.Drawing.Size(761, 262)
        Me.GridPersonas.TabIndex = 0
        Me.GridPersonas.ViewName = "vCICRMInfoMailingsPersonaContacto"
        '
        'CIInfoMailings
        '
        Me.ClientSize = New System.Drawing.Size(792, 457)
        Me.Name = "CIInfoMailings"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FraCriterios.ResumeLayout(False)
        Me.FraCriterios.PerformLayout()
        CType(Me.TabConsulta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabConsulta.ResumeLayout(False)
        Me.TabPagePorActividad.ResumeLayout(False)
        CType(Me.GridActividades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePorPersona.ResumeLayout(False)
        CType(Me.GridPersonas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TabConsulta As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPagePorActividad As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagePorPersona As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents txtFicheroAdjunto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFicheroAdjunto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaEnvio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaEnvio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents txtFicheroMensaje As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFicheroMensaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtAsunto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblAsunto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents GridActividades As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridPersonas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents txtApellido2 As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtNombre As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtApellido1 As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNombre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblApellido1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblApellido2 As Cyrinex.Expertis.Engine.UI.Label

End Class
