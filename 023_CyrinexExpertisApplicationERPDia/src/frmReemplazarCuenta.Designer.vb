Option Strict Off
Option Explicit On

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class frmReemplazarCuenta
	Inherits Cyrinex.Expertis.engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents jngApuntes As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCuentaNueva As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiCuentaAntigua As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents fwiAsientoHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiAsientoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAsientoDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiAsientoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiTipoApunte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiCuentaAntigua As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiCuentaNueva As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pctPeligro As System.Windows.Forms.PictureBox
    Friend WithEvents fwiTipoApunte As Cyrinex.Expertis.Engine.UI.ComboBox

    'NOTE: El Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jngApuntes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReemplazarCuenta))
        Dim fwiTipoApunte_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.jngApuntes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCuentaNueva = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiCuentaAntigua = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fwiAsientoHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiAsientoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAsientoDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiAsientoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiCuentaNueva = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiCuentaAntigua = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiTipoApunte = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiTipoApunte = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.pctPeligro = New System.Windows.Forms.PictureBox
        CType(Me.jngApuntes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WLFrame2.SuspendLayout()
        Me.WLFrame1.SuspendLayout()
        CType(Me.fwiTipoApunte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctPeligro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(517, 291)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(88, 26)
        Me.cmbCancelar.TabIndex = 8
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmbAceptar.Location = New System.Drawing.Point(421, 291)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(88, 26)
        Me.cmbAceptar.TabIndex = 7
        Me.cmbAceptar.Text = "Aceptar"
        '
        'jngApuntes
        '
        Me.jngApuntes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngApuntes.AllowCardSizing = False
        Me.jngApuntes.AllowColumnDrag = False
        Me.jngApuntes.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngApuntes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        jngApuntes_DesignTimeLayout.LayoutString = resources.GetString("jngApuntes_DesignTimeLayout.LayoutString")
        Me.jngApuntes.DesignTimeLayout = jngApuntes_DesignTimeLayout
        Me.jngApuntes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngApuntes.EntityName = "DiarioContable"
        Me.jngApuntes.KeyField = "IDApunte"
        Me.jngApuntes.Location = New System.Drawing.Point(5, 55)
        Me.jngApuntes.Name = "jngApuntes"
        Me.jngApuntes.PrimaryDataFields = Nothing
        Me.jngApuntes.SecondaryDataFields = "IDApunte"
        Me.jngApuntes.Size = New System.Drawing.Size(603, 153)
        Me.jngApuntes.TabIndex = 11
        Me.jngApuntes.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngApuntes.ViewName = "VFrmBorrarApuntesDiarioContable"
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Location = New System.Drawing.Point(64, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(544, 38)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Unicamente se muestran apuntes contables pertenecientes a periodos no cerrados. L" & _
            "os apuntes de periodos cerrados no permiten reemplazar sus cuentas contables."
        '
        'fwiCuentaNueva
        '
        Me.fwiCuentaNueva.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCuentaNueva.EntityName = "PlanContable"
        Me.fwiCuentaNueva.Location = New System.Drawing.Point(106, 36)
        Me.fwiCuentaNueva.Name = "fwiCuentaNueva"
        Me.fwiCuentaNueva.SecondaryDataFields = "IDCContable"
        Me.fwiCuentaNueva.Size = New System.Drawing.Size(99, 23)
        Me.fwiCuentaNueva.TabIndex = 6
        Me.fwiCuentaNueva.ViewName = "tbPlanContable"
        '
        'fwiCuentaAntigua
        '
        Me.fwiCuentaAntigua.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCuentaAntigua.EntityName = "PlanContable"
        Me.fwiCuentaAntigua.Location = New System.Drawing.Point(106, 12)
        Me.fwiCuentaAntigua.Name = "fwiCuentaAntigua"
        Me.fwiCuentaAntigua.SecondaryDataFields = "IDCContable"
        Me.fwiCuentaAntigua.Size = New System.Drawing.Size(99, 23)
        Me.fwiCuentaAntigua.TabIndex = 5
        Me.fwiCuentaAntigua.ViewName = "tbPlanContable"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(283, 16)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(93, 21)
        Me.fwiFechaHasta.TabIndex = 1
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(92, 16)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(93, 21)
        Me.fwiFechaDesde.TabIndex = 0
        '
        'fwiAsientoHasta
        '
        Me.fwiAsientoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAsientoHasta.Location = New System.Drawing.Point(288, 257)
        Me.fwiAsientoHasta.Name = "fwiAsientoHasta"
        Me.fwiAsientoHasta.Size = New System.Drawing.Size(80, 21)
        Me.fwiAsientoHasta.TabIndex = 3
        '
        'lblfwiAsientoHasta
        '
        Me.lblfwiAsientoHasta.Location = New System.Drawing.Point(202, 258)
        Me.lblfwiAsientoHasta.Name = "lblfwiAsientoHasta"
        Me.lblfwiAsientoHasta.Size = New System.Drawing.Size(85, 13)
        Me.lblfwiAsientoHasta.TabIndex = 16
        Me.lblfwiAsientoHasta.Text = "Asiento Hasta"
        '
        'fwiAsientoDesde
        '
        Me.fwiAsientoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAsientoDesde.Location = New System.Drawing.Point(96, 256)
        Me.fwiAsientoDesde.Name = "fwiAsientoDesde"
        Me.fwiAsientoDesde.Size = New System.Drawing.Size(80, 21)
        Me.fwiAsientoDesde.TabIndex = 2
        '
        'lblfwiAsientoDesde
        '
        Me.lblfwiAsientoDesde.Location = New System.Drawing.Point(9, 257)
        Me.lblfwiAsientoDesde.Name = "lblfwiAsientoDesde"
        Me.lblfwiAsientoDesde.Size = New System.Drawing.Size(89, 13)
        Me.lblfwiAsientoDesde.TabIndex = 17
        Me.lblfwiAsientoDesde.Text = "Asiento Desde"
        '
        'WLFrame2
        '
        Me.WLFrame2.Controls.Add(Me.lblfwiCuentaNueva)
        Me.WLFrame2.Controls.Add(Me.lblfwiCuentaAntigua)
        Me.WLFrame2.Controls.Add(Me.fwiCuentaAntigua)
        Me.WLFrame2.Controls.Add(Me.fwiCuentaNueva)
        Me.WLFrame2.Location = New System.Drawing.Point(392, 213)
        Me.WLFrame2.Name = "WLFrame2"
        Me.WLFrame2.Size = New System.Drawing.Size(216, 64)
        Me.WLFrame2.TabIndex = 10
        Me.WLFrame2.TabStop = False
        '
        'lblfwiCuentaNueva
        '
        Me.lblfwiCuentaNueva.Location = New System.Drawing.Point(8, 40)
        Me.lblfwiCuentaNueva.Name = "lblfwiCuentaNueva"
        Me.lblfwiCuentaNueva.Size = New System.Drawing.Size(88, 13)
        Me.lblfwiCuentaNueva.TabIndex = 8
        Me.lblfwiCuentaNueva.Text = "Cuenta Nueva"
        '
        'lblfwiCuentaAntigua
        '
        Me.lblfwiCuentaAntigua.Location = New System.Drawing.Point(8, 16)
        Me.lblfwiCuentaAntigua.Name = "lblfwiCuentaAntigua"
        Me.lblfwiCuentaAntigua.Size = New System.Drawing.Size(95, 13)
        Me.lblfwiCuentaAntigua.TabIndex = 7
        Me.lblfwiCuentaAntigua.Text = "Cuenta Antigua"
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.fwiTipoApunte)
        Me.WLFrame1.Controls.Add(Me.lblfwiTipoApunte)
        Me.WLFrame1.Controls.Add(Me.lblfwiFechaHasta)
        Me.WLFrame1.Controls.Add(Me.lblfwiFechaDesde)
        Me.WLFrame1.Controls.Add(Me.fwiFechaDesde)
        Me.WLFrame1.Controls.Add(Me.fwiFechaHasta)
        Me.WLFrame1.Location = New System.Drawing.Point(4, 213)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(386, 104)
        Me.WLFrame1.TabIndex = 9
        Me.WLFrame1.TabStop = False
        Me.WLFrame1.Text = "Criterios de selección:"
        '
        'fwiTipoApunte
        '
        fwiTipoApunte_DesignTimeLayout.LayoutString = resources.GetString("fwiTipoApunte_DesignTimeLayout.LayoutString")
        Me.fwiTipoApunte.DesignTimeLayout = fwiTipoApunte_DesignTimeLayout
        Me.fwiTipoApunte.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipoApunte.DisplayMember = "DescTipoApunte"
        Me.fwiTipoApunte.Location = New System.Drawing.Point(92, 72)
        Me.fwiTipoApunte.Name = "fwiTipoApunte"
        Me.fwiTipoApunte.SelectedIndex = -1
        Me.fwiTipoApunte.SelectedItem = Nothing
        Me.fwiTipoApunte.Size = New System.Drawing.Size(272, 21)
        Me.fwiTipoApunte.TabIndex = 5
        '
        'lblfwiTipoApunte
        '
        Me.lblfwiTipoApunte.Location = New System.Drawing.Point(8, 74)
        Me.lblfwiTipoApunte.Name = "lblfwiTipoApunte"
        Me.lblfwiTipoApunte.Size = New System.Drawing.Size(75, 13)
        Me.lblfwiTipoApunte.TabIndex = 4
        Me.lblfwiTipoApunte.Text = "Tipo Apunte"
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(200, 19)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblfwiFechaHasta.TabIndex = 3
        Me.lblfwiFechaHasta.Text = "Fecha Hasta"
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(6, 17)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiFechaDesde.TabIndex = 2
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'pctPeligro
        '
        Me.pctPeligro.Image = CType(resources.GetObject("pctPeligro.Image"), System.Drawing.Image)
        Me.pctPeligro.Location = New System.Drawing.Point(8, 0)
        Me.pctPeligro.Name = "pctPeligro"
        Me.pctPeligro.Size = New System.Drawing.Size(48, 48)
        Me.pctPeligro.TabIndex = 18
        Me.pctPeligro.TabStop = False
        '
        'frmReemplazarCuenta
        '
        Me.AcceptButton = Me.cmbAceptar
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmbCancelar
        Me.ClientSize = New System.Drawing.Size(616, 319)
        Me.Controls.Add(Me.pctPeligro)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.jngApuntes)
        Me.Controls.Add(Me.lblfwiAsientoHasta)
        Me.Controls.Add(Me.lblfwiAsientoDesde)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.fwiAsientoHasta)
        Me.Controls.Add(Me.fwiAsientoDesde)
        Me.Controls.Add(Me.WLFrame2)
        Me.Controls.Add(Me.WLFrame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReemplazarCuenta"
        Me.Text = "Reemplazar Cuenta"
        CType(Me.jngApuntes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WLFrame2.ResumeLayout(False)
        Me.WLFrame2.PerformLayout()
        Me.WLFrame1.ResumeLayout(False)
        Me.WLFrame1.PerformLayout()
        CType(Me.fwiTipoApunte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctPeligro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
