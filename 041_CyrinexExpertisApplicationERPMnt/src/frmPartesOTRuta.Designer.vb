<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartesOTRuta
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
    Friend WithEvents pnlAceptarCancelar As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents LblEuro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblHoras As Cyrinex.Expertis.Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim CmbFechaPlanificacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim CmbRutaOT_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartesOTRuta))
        CmbFechaPlanificacion_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        CmbRutaOT_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlAceptarCancelar = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmHora = New Cyrinex.Expertis.Engine.UI.Frame
        Me.NtbTasa = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.AdvHora = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescHora = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblEuro = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTasa = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblHora = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmRuta = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblDescRutaOT = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.CmbFechaPlanificacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmbRutaOT = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblFechaPlanificacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblHoras = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtTiempoHoras = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTiempo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtFechaParte = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblFechaParte = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlOrdenes = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TxtTotalOT = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTotalOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlAceptarCancelar.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCabecera.SuspendLayout()
        Me.FrmHora.SuspendLayout()
        Me.FrmRuta.SuspendLayout()
        CType(Me.CmbFechaPlanificacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbRutaOT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlOrdenes.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlAceptarCancelar
        '
        Me.pnlAceptarCancelar.Controls.Add(Me.BtnCancelar)
        Me.pnlAceptarCancelar.Controls.Add(Me.BtnAceptar)
        Me.pnlAceptarCancelar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlAceptarCancelar.Location = New System.Drawing.Point(0, 295)
        Me.pnlAceptarCancelar.Name = "pnlAceptarCancelar"
        Me.pnlAceptarCancelar.Size = New System.Drawing.Size(578, 40)
        Me.pnlAceptarCancelar.TabIndex = 1
        '
        'BtnCancelar
        '
        Me.BtnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancelar.Location = New System.Drawing.Point(293, 4)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(112, 32)
        Me.BtnCancelar.TabIndex = 9
        Me.BtnCancelar.Text = "Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(173, 4)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(112, 32)
        Me.BtnAceptar.TabIndex = 8
        Me.BtnAceptar.Text = "Aceptar"
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid.EntityName = "MntoOT"
        Me.Grid.Location = New System.Drawing.Point(0, 120)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.Grid.SecondaryDataFields = "IDOT"
        Me.Grid.Size = New System.Drawing.Size(578, 138)
        Me.Grid.TabIndex = 6
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vFrmPartesOpRuta"
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.FrmHora)
        Me.PnlCabecera.Controls.Add(Me.FrmRuta)
        Me.PnlCabecera.Controls.Add(Me.LblHoras)
        Me.PnlCabecera.Controls.Add(Me.TxtTiempoHoras)
        Me.PnlCabecera.Controls.Add(Me.LblTiempo)
        Me.PnlCabecera.Controls.Add(Me.TxtFechaParte)
        Me.PnlCabecera.Controls.Add(Me.LblFechaParte)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(578, 120)
        Me.PnlCabecera.TabIndex = 16
        '
        'FrmHora
        '
        Me.FrmHora.Controls.Add(Me.NtbTasa)
        Me.FrmHora.Controls.Add(Me.AdvHora)
        Me.FrmHora.Controls.Add(Me.ULblDescHora)
        Me.FrmHora.Controls.Add(Me.LblEuro)
        Me.FrmHora.Controls.Add(Me.LblTasa)
        Me.FrmHora.Controls.Add(Me.LblHora)
        Me.FrmHora.Location = New System.Drawing.Point(354, 33)
        Me.FrmHora.Name = "FrmHora"
        Me.FrmHora.Size = New System.Drawing.Size(216, 80)
        Me.FrmHora.TabIndex = 13
        Me.FrmHora.TabStop = False
        Me.FrmHora.Text = "Hora/Tasa"
        '
        'NtbTasa
        '
        Me.NtbTasa.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTasa.Location = New System.Drawing.Point(48, 42)
        Me.NtbTasa.Name = "NtbTasa"
        Me.NtbTasa.Size = New System.Drawing.Size(72, 21)
        Me.NtbTasa.TabIndex = 5
        '
        'AdvHora
        '
        Me.AdvHora.DisabledBackColor = System.Drawing.Color.White
        Me.AdvHora.DisplayField = "IDHora"
        Me.AdvHora.EntityName = "HoraCategoria"
        Me.AdvHora.Location = New System.Drawing.Point(48, 16)
        Me.AdvHora.Name = "AdvHora"
        Me.AdvHora.Size = New System.Drawing.Size(72, 23)
        Me.AdvHora.TabIndex = 4
        Me.AdvHora.ViewName = "AdvHoraCategoria"
        '
        'ULblDescHora
        '
        Me.ULblDescHora.ForeColor = System.Drawing.Color.FromArgb(96, 96, 80)
        Me.ULblDescHora.Location = New System.Drawing.Point(122, 16)
        Me.ULblDescHora.Name = "ULblDescHora"
        Me.ULblDescHora.Size = New System.Drawing.Size(86, 21)
        Me.ULblDescHora.TabIndex = 10
        '
        'LblEuro
        '
        Me.LblEuro.Location = New System.Drawing.Point(128, 48)
        Me.LblEuro.Name = "LblEuro"
        Me.LblEuro.Size = New System.Drawing.Size(0, 13)
        Me.LblEuro.TabIndex = 5
        Me.LblEuro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTasa
        '
        Me.LblTasa.Location = New System.Drawing.Point(8, 45)
        Me.LblTasa.Name = "LblTasa"
        Me.LblTasa.Size = New System.Drawing.Size(34, 13)
        Me.LblTasa.TabIndex = 3
        Me.LblTasa.Text = "Tasa"
        Me.LblTasa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblHora
        '
        Me.LblHora.Location = New System.Drawing.Point(8, 19)
        Me.LblHora.Name = "LblHora"
        Me.LblHora.Size = New System.Drawing.Size(34, 13)
        Me.LblHora.TabIndex = 0
        Me.LblHora.Text = "Hora"
        Me.LblHora.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmRuta
        '
        Me.FrmRuta.Controls.Add(Me.ULblDescRutaOT)
        Me.FrmRuta.Controls.Add(Me.CmbFechaPlanificacion)
        Me.FrmRuta.Controls.Add(Me.CmbRutaOT)
        Me.FrmRuta.Controls.Add(Me.LblFechaPlanificacion)
        Me.FrmRuta.Controls.Add(Me.LblRuta)
        Me.FrmRuta.Location = New System.Drawing.Point(7, 33)
        Me.FrmRuta.Name = "FrmRuta"
        Me.FrmRuta.Size = New System.Drawing.Size(344, 80)
        Me.FrmRuta.TabIndex = 12
        Me.FrmRuta.TabStop = False
        Me.FrmRuta.Text = "Ruta"
        '
        'ULblDescRutaOT
        '
        Me.TryDataBinding(Me.ULblDescRutaOT, New System.Windows.Forms.Binding("Text", Me.CmbRutaOT, "DescRutaOT", True))
        Me.ULblDescRutaOT.Location = New System.Drawing.Point(196, 16)
        Me.ULblDescRutaOT.Name = "ULblDescRutaOT"
        Me.ULblDescRutaOT.Size = New System.Drawing.Size(137, 21)
        Me.ULblDescRutaOT.TabIndex = 6
        '
        'CmbFechaPlanificacion
        '
        Me.CmbFechaPlanificacion.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbFechaPlanificacion_DesignTimeLayout.LayoutString = resources.GetString("CmbFechaPlanificacion_DesignTimeLayout.LayoutString")
        Me.CmbFechaPlanificacion.DesignTimeLayout = CmbFechaPlanificacion_DesignTimeLayout
        Me.CmbFechaPlanificacion.DisabledBackColor = System.Drawing.Color.White
        Me.CmbFechaPlanificacion.DisplayMember = "Fecha"
        Me.CmbFechaPlanificacion.Enabled = False
        Me.CmbFechaPlanificacion.EntityName = "MntoOT"
        Me.CmbFechaPlanificacion.Location = New System.Drawing.Point(88, 42)
        Me.CmbFechaPlanificacion.Name = "CmbFechaPlanificacion"
        Me.CmbFechaPlanificacion.SelectedIndex = -1
        Me.CmbFechaPlanificacion.SelectedItem = Nothing
        Me.CmbFechaPlanificacion.Size = New System.Drawing.Size(104, 21)
        Me.CmbFechaPlanificacion.TabIndex = 3
        Me.CmbFechaPlanificacion.ValueMember = "Fecha"
        Me.CmbFechaPlanificacion.ViewName = "vfrmpartesoprutafecharuta"
        '
        'CmbRutaOT
        '
        CmbRutaOT_DesignTimeLayout.LayoutString = resources.GetString("CmbRutaOT_DesignTimeLayout.LayoutString")
        Me.CmbRutaOT.DesignTimeLayout = CmbRutaOT_DesignTimeLayout
        Me.CmbRutaOT.DisabledBackColor = System.Drawing.Color.White
        Me.CmbRutaOT.EntityName = "MntoOT"
        Me.CmbRutaOT.Location = New System.Drawing.Point(88, 16)
        Me.CmbRutaOT.Name = "CmbRutaOT"
        Me.CmbRutaOT.SelectedIndex = -1
        Me.CmbRutaOT.SelectedItem = Nothing
        Me.CmbRutaOT.Size = New System.Drawing.Size(104, 21)
        Me.CmbRutaOT.TabIndex = 2
        Me.CmbRutaOT.ValueMember = "IDRutaOT"
        Me.CmbRutaOT.ViewName = "vFrmPartesOpRutaIDRuta"
        '
        'LblFechaPlanificacion
        '
        Me.LblFechaPlanificacion.AutoSize = False
        Me.LblFechaPlanificacion.Location = New System.Drawing.Point(8, 37)
        Me.LblFechaPlanificacion.Name = "LblFechaPlanificacion"
        Me.LblFechaPlanificacion.Size = New System.Drawing.Size(81, 30)
        Me.LblFechaPlanificacion.TabIndex = 3
        Me.LblFechaPlanificacion.Text = "Fecha Planificación"
        Me.LblFechaPlanificacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRuta
        '
        Me.LblRuta.Location = New System.Drawing.Point(8, 16)
        Me.LblRuta.Name = "LblRuta"
        Me.LblRuta.Size = New System.Drawing.Size(33, 13)
        Me.LblRuta.TabIndex = 1
        Me.LblRuta.Text = "Ruta"
        Me.LblRuta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblHoras
        '
        Me.LblHoras.Location = New System.Drawing.Point(457, 9)
        Me.LblHoras.Name = "LblHoras"
        Me.LblHoras.Size = New System.Drawing.Size(40, 13)
        Me.LblHoras.TabIndex = 11
        Me.LblHoras.Text = "Horas"
        Me.LblHoras.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtTiempoHoras
        '
        Me.TxtTiempoHoras.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTiempoHoras.Location = New System.Drawing.Point(409, 9)
        Me.TxtTiempoHoras.Name = "TxtTiempoHoras"
        Me.TxtTiempoHoras.Size = New System.Drawing.Size(40, 21)
        Me.TxtTiempoHoras.TabIndex = 1
        '
        'LblTiempo
        '
        Me.LblTiempo.Location = New System.Drawing.Point(361, 9)
        Me.LblTiempo.Name = "LblTiempo"
        Me.LblTiempo.Size = New System.Drawing.Size(49, 13)
        Me.LblTiempo.TabIndex = 9
        Me.LblTiempo.Text = "Tiempo"
        Me.LblTiempo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtFechaParte
        '
        Me.TxtFechaParte.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFechaParte.Enabled = False
        Me.TxtFechaParte.Location = New System.Drawing.Point(151, 9)
        Me.TxtFechaParte.Name = "TxtFechaParte"
        Me.TxtFechaParte.ReadOnly = True
        Me.TxtFechaParte.Size = New System.Drawing.Size(110, 21)
        Me.TxtFechaParte.TabIndex = 0
        '
        'LblFechaParte
        '
        Me.LblFechaParte.Location = New System.Drawing.Point(7, 9)
        Me.LblFechaParte.Name = "LblFechaParte"
        Me.LblFechaParte.Size = New System.Drawing.Size(140, 13)
        Me.LblFechaParte.TabIndex = 7
        Me.LblFechaParte.Text = "Fecha Parte de Trabajo"
        Me.LblFechaParte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlOrdenes
        '
        Me.PnlOrdenes.Controls.Add(Me.TxtTotalOT)
        Me.PnlOrdenes.Controls.Add(Me.LblTotalOT)
        Me.PnlOrdenes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlOrdenes.Location = New System.Drawing.Point(0, 258)
        Me.PnlOrdenes.Name = "PnlOrdenes"
        Me.PnlOrdenes.Size = New System.Drawing.Size(578, 37)
        Me.PnlOrdenes.TabIndex = 15
        '
        'TxtTotalOT
        '
        Me.TxtTotalOT.DecimalDigits = 0
        Me.TxtTotalOT.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTotalOT.Enabled = False
        Me.TxtTotalOT.Location = New System.Drawing.Point(248, 8)
        Me.TxtTotalOT.Name = "TxtTotalOT"
        Me.TxtTotalOT.ReadOnly = True
        Me.TxtTotalOT.Size = New System.Drawing.Size(64, 21)
        Me.TxtTotalOT.TabIndex = 7
        '
        'LblTotalOT
        '
        Me.LblTotalOT.Location = New System.Drawing.Point(8, 8)
        Me.LblTotalOT.Name = "LblTotalOT"
        Me.LblTotalOT.Size = New System.Drawing.Size(235, 13)
        Me.LblTotalOT.TabIndex = 9
        Me.LblTotalOT.Text = "Ordenes de trabajo asociadas a la ruta:"
        Me.LblTotalOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmPartesOTRuta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(578, 335)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.PnlCabecera)
        Me.Controls.Add(Me.PnlOrdenes)
        Me.Controls.Add(Me.pnlAceptarCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPartesOTRuta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Partes de Operarios - Rutas"
        Me.pnlAceptarCancelar.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        Me.FrmHora.ResumeLayout(False)
        Me.FrmHora.PerformLayout()
        Me.FrmRuta.ResumeLayout(False)
        Me.FrmRuta.PerformLayout()
        CType(Me.CmbFechaPlanificacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbRutaOT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlOrdenes.ResumeLayout(False)
        Me.PnlOrdenes.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmRuta As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtTiempoHoras As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblTiempo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtFechaParte As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblFechaParte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmHora As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlOrdenes As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TxtTotalOT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblTotalOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbTasa As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents AdvHora As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblDescHora As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblTasa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblHora As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescRutaOT As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents CmbFechaPlanificacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbRutaOT As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblFechaPlanificacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblRuta As Cyrinex.Expertis.Engine.UI.Label
End Class
