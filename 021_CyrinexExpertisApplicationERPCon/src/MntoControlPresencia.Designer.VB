<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoControlPresencia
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdOperarios_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoControlPresencia))
        Dim GrdAusencias_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FrmDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtMotivoAusencia = New System.Windows.Forms.TextBox
        Me.TxtOperario = New System.Windows.Forms.TextBox
        Me.BtnListadoAusencias = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnTecladoAusencias = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnListado = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnTeclado = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAusencia = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblHora = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmListadoOperarios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdOperarios = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TimerHora = New System.Windows.Forms.Timer(Me.components)
        Me.FrmListadoAusencias = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdAusencias = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrmDetalle = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnTecladoHoraEntrada = New Cyrinex.Expertis.Engine.UI.Button
        Me.ClbHoraEntrada = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblHoraEntrada = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmDatos.SuspendLayout()
        Me.FrmListadoOperarios.SuspendLayout()
        CType(Me.GrdOperarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmListadoAusencias.SuspendLayout()
        CType(Me.GrdAusencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmDetalle.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrmDatos
        '
        Me.FrmDatos.Controls.Add(Me.TxtMotivoAusencia)
        Me.FrmDatos.Controls.Add(Me.TxtOperario)
        Me.FrmDatos.Controls.Add(Me.BtnListadoAusencias)
        Me.FrmDatos.Controls.Add(Me.BtnTecladoAusencias)
        Me.FrmDatos.Controls.Add(Me.BtnListado)
        Me.FrmDatos.Controls.Add(Me.BtnTeclado)
        Me.FrmDatos.Controls.Add(Me.BtnCancelar)
        Me.FrmDatos.Controls.Add(Me.BtnAusencia)
        Me.FrmDatos.Controls.Add(Me.BtnAceptar)
        Me.FrmDatos.Controls.Add(Me.LblHora)
        Me.FrmDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatos.Location = New System.Drawing.Point(0, 10)
        Me.FrmDatos.Name = "FrmDatos"
        Me.FrmDatos.Size = New System.Drawing.Size(957, 82)
        Me.FrmDatos.TabIndex = 0
        Me.FrmDatos.TabStop = False
        Me.FrmDatos.Text = "Introduzca Código Operario / Pase Tarjeta"
        '
        'TxtMotivoAusencia
        '
        Me.TxtMotivoAusencia.Location = New System.Drawing.Point(609, 17)
        Me.TxtMotivoAusencia.Name = "TxtMotivoAusencia"
        Me.TxtMotivoAusencia.Size = New System.Drawing.Size(119, 21)
        Me.TxtMotivoAusencia.TabIndex = 6
        '
        'TxtOperario
        '
        Me.TxtOperario.Location = New System.Drawing.Point(6, 17)
        Me.TxtOperario.MaxLength = 13
        Me.TxtOperario.Name = "TxtOperario"
        Me.TxtOperario.Size = New System.Drawing.Size(119, 21)
        Me.TxtOperario.TabIndex = 0
        Me.TxtOperario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnListadoAusencias
        '
        Me.BtnListadoAusencias.Location = New System.Drawing.Point(734, 47)
        Me.BtnListadoAusencias.Name = "BtnListadoAusencias"
        Me.BtnListadoAusencias.Size = New System.Drawing.Size(106, 25)
        Me.BtnListadoAusencias.TabIndex = 8
        Me.BtnListadoAusencias.Text = "Li&stado"
        Me.BtnListadoAusencias.Visible = False
        '
        'BtnTecladoAusencias
        '
        Me.BtnTecladoAusencias.Location = New System.Drawing.Point(734, 17)
        Me.BtnTecladoAusencias.Name = "BtnTecladoAusencias"
        Me.BtnTecladoAusencias.Size = New System.Drawing.Size(106, 25)
        Me.BtnTecladoAusencias.TabIndex = 7
        Me.BtnTecladoAusencias.Text = "T&eclado"
        Me.BtnTecladoAusencias.Visible = False
        '
        'BtnListado
        '
        Me.BtnListado.Location = New System.Drawing.Point(131, 47)
        Me.BtnListado.Name = "BtnListado"
        Me.BtnListado.Size = New System.Drawing.Size(106, 25)
        Me.BtnListado.TabIndex = 2
        Me.BtnListado.Text = "&Listado"
        '
        'BtnTeclado
        '
        Me.BtnTeclado.Location = New System.Drawing.Point(131, 17)
        Me.BtnTeclado.Name = "BtnTeclado"
        Me.BtnTeclado.Size = New System.Drawing.Size(106, 25)
        Me.BtnTeclado.TabIndex = 1
        Me.BtnTeclado.Text = "&Teclado"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(365, 17)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(116, 55)
        Me.BtnCancelar.TabIndex = 4
        Me.BtnCancelar.Text = "&Cancelar"
        Me.BtnCancelar.Visible = False
        '
        'BtnAusencia
        '
        Me.BtnAusencia.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.CheckButton
        Me.BtnAusencia.Location = New System.Drawing.Point(487, 17)
        Me.BtnAusencia.Name = "BtnAusencia"
        Me.BtnAusencia.Size = New System.Drawing.Size(116, 55)
        Me.BtnAusencia.TabIndex = 5
        Me.BtnAusencia.Text = "&Motivo Ausencia"
        Me.BtnAusencia.Visible = False
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(243, 17)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(116, 55)
        Me.BtnAceptar.TabIndex = 3
        Me.BtnAceptar.Text = "&Aceptar"
        Me.BtnAceptar.Visible = False
        '
        'LblHora
        '
        Me.LblHora.AutoSize = False
        Me.LblHora.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblHora.Location = New System.Drawing.Point(846, 17)
        Me.LblHora.Name = "LblHora"
        Me.LblHora.Size = New System.Drawing.Size(104, 55)
        Me.LblHora.TabIndex = 1
        Me.LblHora.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmListadoOperarios
        '
        Me.FrmListadoOperarios.Controls.Add(Me.GrdOperarios)
        Me.FrmListadoOperarios.Location = New System.Drawing.Point(363, 88)
        Me.FrmListadoOperarios.Name = "FrmListadoOperarios"
        Me.FrmListadoOperarios.Size = New System.Drawing.Size(547, 250)
        Me.FrmListadoOperarios.TabIndex = 1
        Me.FrmListadoOperarios.TabStop = False
        Me.FrmListadoOperarios.Text = "Listado Operarios"
        Me.FrmListadoOperarios.Visible = False
        '
        'GrdOperarios
        '
        Me.GrdOperarios.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdOperarios.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdOperarios.AllowDrop = True
        Me.GrdOperarios.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdOperarios.AlternatingColors = True
        Me.GrdOperarios.ColumnAutoResize = True
        GrdOperarios_DesignTimeLayout.LayoutString = resources.GetString("GrdOperarios_DesignTimeLayout.LayoutString")
        Me.GrdOperarios.DesignTimeLayout = GrdOperarios_DesignTimeLayout
        Me.GrdOperarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOperarios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.PerformActionOnSingleLine
        Me.GrdOperarios.EntityName = "Operario"
        Me.GrdOperarios.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdOperarios.KeyField = "IDOperario"
        Me.GrdOperarios.Location = New System.Drawing.Point(3, 17)
        Me.GrdOperarios.Name = "GrdOperarios"
        Me.GrdOperarios.PrimaryDataFields = Nothing
        Me.GrdOperarios.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Master
        Me.GrdOperarios.RowHeaderFormatStyle.FontSize = 16.0!
        Me.GrdOperarios.SecondaryDataFields = Nothing
        Me.GrdOperarios.SelectionMode = Janus.Windows.GridEX.SelectionMode.SingleSelection
        Me.GrdOperarios.Size = New System.Drawing.Size(541, 230)
        Me.GrdOperarios.TabIndex = 0
        Me.GrdOperarios.ViewName = "tbMaestroOperario"
        '
        'TimerHora
        '
        Me.TimerHora.Enabled = True
        Me.TimerHora.Interval = 1000
        '
        'FrmListadoAusencias
        '
        Me.FrmListadoAusencias.Controls.Add(Me.GrdAusencias)
        Me.FrmListadoAusencias.Controls.Add(Me.FrmDetalle)
        Me.FrmListadoAusencias.Location = New System.Drawing.Point(12, 246)
        Me.FrmListadoAusencias.Name = "FrmListadoAusencias"
        Me.FrmListadoAusencias.Size = New System.Drawing.Size(618, 305)
        Me.FrmListadoAusencias.TabIndex = 2
        Me.FrmListadoAusencias.TabStop = False
        Me.FrmListadoAusencias.Text = "Listado Motivos Ausencia"
        Me.FrmListadoAusencias.Visible = False
        '
        'GrdAusencias
        '
        Me.GrdAusencias.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdAusencias.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdAusencias.AllowDrop = True
        Me.GrdAusencias.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdAusencias.AlternatingColors = True
        Me.GrdAusencias.ColumnAutoResize = True
        GrdAusencias_DesignTimeLayout.LayoutString = resources.GetString("GrdAusencias_DesignTimeLayout.LayoutString")
        Me.GrdAusencias.DesignTimeLayout = GrdAusencias_DesignTimeLayout
        Me.GrdAusencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdAusencias.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.PerformActionOnSingleLine
        Me.GrdAusencias.EntityName = "Operario"
        Me.GrdAusencias.KeyField = "IDOperario"
        Me.GrdAusencias.Location = New System.Drawing.Point(3, 95)
        Me.GrdAusencias.Name = "GrdAusencias"
        Me.GrdAusencias.PrimaryDataFields = Nothing
        Me.GrdAusencias.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Master
        Me.GrdAusencias.RowHeaderFormatStyle.FontSize = 16.0!
        Me.GrdAusencias.SecondaryDataFields = Nothing
        Me.GrdAusencias.SelectionMode = Janus.Windows.GridEX.SelectionMode.SingleSelection
        Me.GrdAusencias.Size = New System.Drawing.Size(612, 207)
        Me.GrdAusencias.TabIndex = 12
        Me.GrdAusencias.ViewName = "tbMaestroOperario"
        '
        'FrmDetalle
        '
        Me.FrmDetalle.Controls.Add(Me.BtnTecladoHoraEntrada)
        Me.FrmDetalle.Controls.Add(Me.ClbHoraEntrada)
        Me.FrmDetalle.Controls.Add(Me.LblHoraEntrada)
        Me.FrmDetalle.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDetalle.Location = New System.Drawing.Point(3, 17)
        Me.FrmDetalle.Name = "FrmDetalle"
        Me.FrmDetalle.Size = New System.Drawing.Size(612, 78)
        Me.FrmDetalle.TabIndex = 9
        Me.FrmDetalle.TabStop = False
        Me.FrmDetalle.Text = "Detalle Parte"
        Me.FrmDetalle.Visible = False
        '
        'BtnTecladoHoraEntrada
        '
        Me.BtnTecladoHoraEntrada.Location = New System.Drawing.Point(228, 20)
        Me.BtnTecladoHoraEntrada.Name = "BtnTecladoHoraEntrada"
        Me.BtnTecladoHoraEntrada.Size = New System.Drawing.Size(106, 25)
        Me.BtnTecladoHoraEntrada.TabIndex = 11
        Me.BtnTecladoHoraEntrada.Text = "Tec&lado"
        '
        'ClbHoraEntrada
        '
        Me.ClbHoraEntrada.AutoSize = False
        Me.ClbHoraEntrada.CustomFormat = "HH:mm"
        Me.ClbHoraEntrada.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Time
        Me.ClbHoraEntrada.DisabledBackColor = System.Drawing.Color.White
        Me.ClbHoraEntrada.EditStyle = Janus.Windows.CalendarCombo.EditStyle.Normal
        Me.ClbHoraEntrada.Location = New System.Drawing.Point(156, 20)
        Me.ClbHoraEntrada.Name = "ClbHoraEntrada"
        Me.ClbHoraEntrada.ShowDropDown = False
        Me.ClbHoraEntrada.ShowUpDown = True
        Me.ClbHoraEntrada.Size = New System.Drawing.Size(66, 52)
        Me.ClbHoraEntrada.TabIndex = 10
        '
        'LblHoraEntrada
        '
        Me.LblHoraEntrada.AutoSize = False
        Me.LblHoraEntrada.Location = New System.Drawing.Point(6, 20)
        Me.LblHoraEntrada.Name = "LblHoraEntrada"
        Me.LblHoraEntrada.Size = New System.Drawing.Size(144, 54)
        Me.LblHoraEntrada.TabIndex = 8
        Me.LblHoraEntrada.Text = "HORA ENTRADA"
        Me.LblHoraEntrada.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(957, 10)
        Me.Panel1.TabIndex = 4
        '
        'MntoControlPresencia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(957, 563)
        Me.Controls.Add(Me.FrmDatos)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FrmListadoAusencias)
        Me.Controls.Add(Me.FrmListadoOperarios)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MinimizeBox = False
        Me.Name = "MntoControlPresencia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Control Presencia"
        Me.TopMost = True
        Me.FrmDatos.ResumeLayout(False)
        Me.FrmDatos.PerformLayout()
        Me.FrmListadoOperarios.ResumeLayout(False)
        CType(Me.GrdOperarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmListadoAusencias.ResumeLayout(False)
        CType(Me.GrdAusencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmDetalle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents FrmDatos As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents LblHora As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Protected WithEvents FrmListadoOperarios As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents GrdOperarios As Cyrinex.Expertis.Engine.UI.Grid
    Protected WithEvents TimerHora As System.Windows.Forms.Timer
    Protected WithEvents BtnAusencia As Cyrinex.Expertis.Engine.UI.Button
    Protected WithEvents FrmListadoAusencias As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents GrdAusencias As Cyrinex.Expertis.Engine.UI.Grid
    Protected WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Protected WithEvents FrmDetalle As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents BtnTeclado As Cyrinex.Expertis.Engine.UI.Button
    Protected WithEvents BtnListadoAusencias As Cyrinex.Expertis.Engine.UI.Button
    Protected WithEvents BtnTecladoAusencias As Cyrinex.Expertis.Engine.UI.Button
    Protected WithEvents TxtMotivoAusencia As System.Windows.Forms.TextBox
    Protected WithEvents LblHoraEntrada As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ClbHoraEntrada As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents BtnTecladoHoraEntrada As Cyrinex.Expertis.Engine.UI.Button
    Protected WithEvents BtnListado As Cyrinex.Expertis.Engine.UI.Button
    Protected WithEvents TxtOperario As System.Windows.Forms.TextBox
    Protected WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
End Class
