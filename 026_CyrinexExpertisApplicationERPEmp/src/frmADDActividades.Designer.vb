Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmADDActividades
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmADDActividades))
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlAceptarCancelar = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlSegmentacion = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtSegmentacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblSegmentacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlFicha = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlTexto = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlTopFicha = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cbxHora = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblHora = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblMensaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxTipoActividad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSituacionActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDSituacionActividad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblCampaña = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProducto = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDCampaña = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxIDProducto = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.pnlAceptarCancelar.suspendlayout()
        Me.pnlSegmentacion.suspendlayout()
        Me.pnlFicha.suspendlayout()
        Me.pnlTexto.suspendlayout()
        Me.pnlTopFicha.suspendlayout()
        CType(Me.cbxTipoActividad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDSituacionActividad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDCampaña, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDProducto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlAceptarCancelar
        '
        Me.pnlAceptarCancelar.Controls.Add(Me.cmdCancelar)
        Me.pnlAceptarCancelar.Controls.Add(Me.cmdAceptar)
        Me.pnlAceptarCancelar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlAceptarCancelar.Location = New System.Drawing.Point(0, 408)
        Me.pnlAceptarCancelar.Name = "pnlAceptarCancelar"
        Me.pnlAceptarCancelar.Size = New System.Drawing.Size(458, 42)
        Me.pnlAceptarCancelar.TabIndex = 2
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(232, 4)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(88, 32)
        Me.cmdCancelar.TabIndex = 5
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(136, 4)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(88, 32)
        Me.cmdAceptar.TabIndex = 4
        Me.cmdAceptar.Text = "Aceptar"
        '
        'pnlSegmentacion
        '
        Me.pnlSegmentacion.Controls.Add(Me.txtSegmentacion)
        Me.pnlSegmentacion.Controls.Add(Me.lblSegmentacion)
        Me.pnlSegmentacion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlSegmentacion.Location = New System.Drawing.Point(0, 289)
        Me.pnlSegmentacion.Name = "pnlSegmentacion"
        Me.pnlSegmentacion.Size = New System.Drawing.Size(458, 119)
        Me.pnlSegmentacion.TabIndex = 1
        '
        'txtSegmentacion
        '
        Me.txtSegmentacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtSegmentacion.Location = New System.Drawing.Point(101, 2)
        Me.txtSegmentacion.MaxLength = 3000
        Me.txtSegmentacion.Multiline = True
        Me.txtSegmentacion.Name = "txtSegmentacion"
        Me.txtSegmentacion.Size = New System.Drawing.Size(349, 115)
        Me.txtSegmentacion.TabIndex = 35
        '
        'lblSegmentacion
        '
        Me.lblSegmentacion.AutoSize = False
        Me.lblSegmentacion.Location = New System.Drawing.Point(8, 1)
        Me.lblSegmentacion.Name = "lblSegmentacion"
        Me.lblSegmentacion.Size = New System.Drawing.Size(87, 41)
        Me.lblSegmentacion.TabIndex = 36
        Me.lblSegmentacion.Text = "Criterio segmentación"
        '
        'pnlFicha
        '
        Me.pnlFicha.Controls.Add(Me.pnlTexto)
        Me.pnlFicha.Controls.Add(Me.pnlTopFicha)
        Me.pnlFicha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFicha.Location = New System.Drawing.Point(0, 0)
        Me.pnlFicha.Name = "pnlFicha"
        Me.pnlFicha.Size = New System.Drawing.Size(458, 289)
        Me.pnlFicha.TabIndex = 0
        '
        'pnlTexto
        '
        Me.pnlTexto.Controls.Add(Me.txtTexto)
        Me.pnlTexto.Controls.Add(Me.lblTexto)
        Me.pnlTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTexto.Location = New System.Drawing.Point(0, 183)
        Me.pnlTexto.Name = "pnlTexto"
        Me.pnlTexto.Size = New System.Drawing.Size(458, 106)
        Me.pnlTexto.TabIndex = 1
        '
        'txtTexto
        '
        Me.txtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTexto.Location = New System.Drawing.Point(101, 1)
        Me.txtTexto.MaxLength = 3000
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(349, 103)
        Me.txtTexto.TabIndex = 26
        '
        'lblTexto
        '
        Me.lblTexto.Location = New System.Drawing.Point(8, 4)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(39, 13)
        Me.lblTexto.TabIndex = 27
        Me.lblTexto.Text = "Texto"
        '
        'pnlTopFicha
        '
        Me.pnlTopFicha.Controls.Add(Me.cbxHora)
        Me.pnlTopFicha.Controls.Add(Me.lblHora)
        Me.pnlTopFicha.Controls.Add(Me.ulDescOperario)
        Me.pnlTopFicha.Controls.Add(Me.lblMensaje)
        Me.pnlTopFicha.Controls.Add(Me.lblOperario)
        Me.pnlTopFicha.Controls.Add(Me.AdvIDOperario)
        Me.pnlTopFicha.Controls.Add(Me.lblFecha)
        Me.pnlTopFicha.Controls.Add(Me.cbxFecha)
        Me.pnlTopFicha.Controls.Add(Me.cbxTipoActividad)
        Me.pnlTopFicha.Controls.Add(Me.lblTipoActividad)
        Me.pnlTopFicha.Controls.Add(Me.lblSituacionActividad)
        Me.pnlTopFicha.Controls.Add(Me.cbxIDSituacionActividad)
        Me.pnlTopFicha.Controls.Add(Me.lblCampaña)
        Me.pnlTopFicha.Controls.Add(Me.lblProducto)
        Me.pnlTopFicha.Controls.Add(Me.cbxIDCampaña)
        Me.pnlTopFicha.Controls.Add(Me.cbxIDProducto)
        Me.pnlTopFicha.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopFicha.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopFicha.Name = "pnlTopFicha"
        Me.pnlTopFicha.Size = New System.Drawing.Size(458, 183)
        Me.pnlTopFicha.TabIndex = 0
        '
        'cbxHora
        '
        Me.cbxHora.CustomFormat = "#:00"
        Me.cbxHora.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Time
        Me.cbxHora.DisabledBackColor = System.Drawing.Color.White
        Me.cbxHora.EditStyle = Janus.Windows.CalendarCombo.EditStyle.DateTextBox
        Me.cbxHora.Location = New System.Drawing.Point(266, 159)
        Me.cbxHora.Name = "cbxHora"
        Me.cbxHora.ShowDropDown = False
        Me.cbxHora.Size = New System.Drawing.Size(83, 21)
        Me.cbxHora.TabIndex = 6
        '
        'lblHora
        '
        Me.lblHora.Location = New System.Drawing.Point(226, 163)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(34, 13)
        Me.lblHora.TabIndex = 48
        Me.lblHora.Text = "Hora"
        '
        'ulDescOperario
        '
        Me.ulDescOperario.Location = New System.Drawing.Point(220, 133)
        Me.ulDescOperario.Name = "ulDescOperario"
        Me.ulDescOperario.Size = New System.Drawing.Size(230, 23)
        Me.ulDescOperario.TabIndex = 47
        '
        'lblMensaje
        '
        Me.lblMensaje.AutoSize = False
        Me.lblMensaje.Location = New System.Drawing.Point(8, 4)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.Size = New System.Drawing.Size(442, 31)
        Me.lblMensaje.TabIndex = 46
        Me.lblMensaje.Text = "Se procederá a la generación masiva de Actividades. Para ello es necesario introd" & _
            "ucir los siguientes datos:"
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(8, 138)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(62, 13)
        Me.lblOperario.TabIndex = 45
        Me.lblOperario.Text = "Vendedor"
        '
        'AdvIDOperario
        '
        Me.AdvIDOperario.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.ulDescOperario)})
        Me.AdvIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOperario.EntityName = "Operario"
        Me.AdvIDOperario.Location = New System.Drawing.Point(101, 133)
        Me.AdvIDOperario.Name = "AdvIDOperario"
        Me.AdvIDOperario.PrimaryDataFields = "IDOperario"
        Me.AdvIDOperario.SecondaryDataFields = "IDOperario"
        Me.AdvIDOperario.Size = New System.Drawing.Size(115, 23)
        Me.AdvIDOperario.TabIndex = 4
        Me.AdvIDOperario.ViewName = "tbMaestroOperario"
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(8, 163)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 44
        Me.lblFecha.Text = "Fecha"
        '
        'cbxFecha
        '
        Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFecha.Location = New System.Drawing.Point(101, 159)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(115, 21)
        Me.cbxFecha.TabIndex = 5
        '
        'cbxTipoActividad
        '
        Me.cbxTipoActividad.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout1.LayoutString = resources.GetString("cbxTipoActividad_DesignTimeLayout.LayoutString")
        Me.cbxTipoActividad.DesignTimeLayout = GridEXLayout1
        Me.cbxTipoActividad.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoActividad.DisplayMember = "DescTipoActividad"
        Me.cbxTipoActividad.EntityName = "TipoActividad"
        Me.cbxTipoActividad.Location = New System.Drawing.Point(101, 85)
        Me.cbxTipoActividad.Name = "cbxTipoActividad"
        Me.cbxTipoActividad.PrimaryDataFields = "IDTipoActividad"
        Me.cbxTipoActividad.SecondaryDataFields = "IDTipoActividad"
        Me.cbxTipoActividad.SelectedIndex = -1
        Me.cbxTipoActividad.SelectedItem = Nothing
        Me.cbxTipoActividad.Size = New System.Drawing.Size(349, 21)
        Me.cbxTipoActividad.TabIndex = 2
        Me.cbxTipoActividad.ViewName = "tbMaestroTipoActividad"
        '
        'lblTipoActividad
        '
        Me.lblTipoActividad.Location = New System.Drawing.Point(8, 89)
        Me.lblTipoActividad.Name = "lblTipoActividad"
        Me.lblTipoActividad.Size = New System.Drawing.Size(87, 13)
        Me.lblTipoActividad.TabIndex = 43
        Me.lblTipoActividad.Text = "Tipo Actividad"
        '
        'lblSituacionActividad
        '
        Me.lblSituacionActividad.Location = New System.Drawing.Point(8, 113)
        Me.lblSituacionActividad.Name = "lblSituacionActividad"
        Me.lblSituacionActividad.Size = New System.Drawing.Size(59, 13)
        Me.lblSituacionActividad.TabIndex = 42
        Me.lblSituacionActividad.Text = "Situación"
        '
        'cbxIDSituacionActividad
        '
        Me.cbxIDSituacionActividad.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout3.LayoutString = resources.GetString("cbxIDSituacionActividad_DesignTimeLayout.LayoutString")
        Me.cbxIDSituacionActividad.DesignTimeLayout = GridEXLayout3
        Me.cbxIDSituacionActividad.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDSituacionActividad.DisplayMember = "DescSituacionActividad"
        Me.cbxIDSituacionActividad.EntityName = "SituacionActividad"
        Me.cbxIDSituacionActividad.Location = New System.Drawing.Point(101, 109)
        Me.cbxIDSituacionActividad.Name = "cbxIDSituacionActividad"
        Me.cbxIDSituacionActividad.SecondaryDataFields = "IDSituacionActividad"
        Me.cbxIDSituacionActividad.SelectedIndex = -1
        Me.cbxIDSituacionActividad.SelectedItem = Nothing
        Me.cbxIDSituacionActividad.Size = New System.Drawing.Size(349, 21)
        Me.cbxIDSituacionActividad.TabIndex = 3
        Me.cbxIDSituacionActividad.ViewName = "tbMaestroSituacionActividad"
        '
        'lblCampaña
        '
        Me.lblCampaña.Location = New System.Drawing.Point(8, 41)
        Me.lblCampaña.Name = "lblCampaña"
        Me.lblCampaña.Size = New System.Drawing.Size(62, 13)
        Me.lblCampaña.TabIndex = 41
        Me.lblCampaña.Text = "Campaña"
        '
        'lblProducto
        '
        Me.lblProducto.Location = New System.Drawing.Point(8, 65)
        Me.lblProducto.Name = "lblProducto"
        Me.lblProducto.Size = New System.Drawing.Size(57, 13)
        Me.lblProducto.TabIndex = 40
        Me.lblProducto.Text = "Producto"
        '
        'cbxIDCampaña
        '
        Me.cbxIDCampaña.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout2.LayoutString = resources.GetString("cbxIDCampaña_DesignTimeLayout.LayoutString")
        Me.cbxIDCampaña.DesignTimeLayout = GridEXLayout2
        Me.cbxIDCampaña.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDCampaña.DisplayMember = "DescCampaña"
        Me.cbxIDCampaña.EntityName = "Campana"
        Me.cbxIDCampaña.Location = New System.Drawing.Point(101, 37)
        Me.cbxIDCampaña.Name = "cbxIDCampaña"
        Me.cbxIDCampaña.PrimaryDataFields = "IDCampaña"
        Me.cbxIDCampaña.SecondaryDataFields = "IDCampaña"
        Me.cbxIDCampaña.SelectedIndex = -1
        Me.cbxIDCampaña.SelectedItem = Nothing
        Me.cbxIDCampaña.Size = New System.Drawing.Size(349, 21)
        Me.cbxIDCampaña.TabIndex = 0
        Me.cbxIDCampaña.ViewName = "tbMaestroCampaña"
        '
        'cbxIDProducto
        '
        Me.cbxIDProducto.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout4.LayoutString = resources.GetString("cbxIDProducto_DesignTimeLayout.LayoutString")
        Me.cbxIDProducto.DesignTimeLayout = GridEXLayout4
        Me.cbxIDProducto.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDProducto.DisplayMember = "DescProducto"
        Me.cbxIDProducto.EntityName = "Producto"
        Me.cbxIDProducto.Location = New System.Drawing.Point(101, 61)
        Me.cbxIDProducto.Name = "cbxIDProducto"
        Me.cbxIDProducto.SecondaryDataFields = "IDProducto"
        Me.cbxIDProducto.SelectedIndex = -1
        Me.cbxIDProducto.SelectedItem = Nothing
        Me.cbxIDProducto.Size = New System.Drawing.Size(349, 21)
        Me.cbxIDProducto.TabIndex = 1
        Me.cbxIDProducto.ViewName = "tbMaestroProducto"
        '
        'frmADDActividades
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(458, 450)
        Me.Controls.Add(Me.pnlFicha)
        Me.Controls.Add(Me.pnlSegmentacion)
        Me.Controls.Add(Me.pnlAceptarCancelar)
        Me.Name = "frmADDActividades"
        Me.Text = "Generación masiva de actividades"
        Me.pnlAceptarCancelar.ResumeLayout(False)
        Me.pnlSegmentacion.ResumeLayout(False)
        Me.pnlSegmentacion.PerformLayout()
        Me.pnlFicha.ResumeLayout(False)
        Me.pnlTexto.ResumeLayout(False)
        Me.pnlTexto.PerformLayout()
        Me.pnlTopFicha.ResumeLayout(False)
        Me.pnlTopFicha.PerformLayout()
        CType(Me.cbxTipoActividad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDSituacionActividad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDCampaña, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDProducto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlAceptarCancelar As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents pnlSegmentacion As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlFicha As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlTexto As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtSegmentacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblSegmentacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTexto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxHora As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblHora As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblMensaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxTipoActividad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTipoActividad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSituacionActividad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDSituacionActividad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblCampaña As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblProducto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDCampaña As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxIDProducto As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents pnlTopFicha As Cyrinex.Expertis.Engine.UI.Panel
End Class
