Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

    Partial Class frmInforme
        Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

        'Form reemplaza a Dispose para limpiar la lista de componentes.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Requerido por el Diseñador de Windows Forms
        Private components As System.ComponentModel.IContainer

        'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
        'Se puede modificar utilizando el Diseñador de Windows Forms. 
        'No lo modifique con el editor de código.
        Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
        Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
        Friend WithEvents chkAgrupar As Cyrinex.Expertis.Engine.UI.CheckBox
        Friend WithEvents advIdEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
        Friend WithEvents lbladvIdEjercicio As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents lblcadvIdEjercicio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Friend WithEvents rbtMayor7 As Cyrinex.Expertis.Engine.UI.RadioButton
        Friend WithEvents rbtMayor6 As Cyrinex.Expertis.Engine.UI.RadioButton
        Friend WithEvents rbtMayor5 As Cyrinex.Expertis.Engine.UI.RadioButton
        Friend WithEvents rbtMayor4 As Cyrinex.Expertis.Engine.UI.RadioButton
        Friend WithEvents rbtMayor3 As Cyrinex.Expertis.Engine.UI.RadioButton
        Friend WithEvents rbtMayor2 As Cyrinex.Expertis.Engine.UI.RadioButton
        Friend WithEvents rbtMayor1 As Cyrinex.Expertis.Engine.UI.RadioButton
        Friend WithEvents wlfMayor As Cyrinex.Expertis.Engine.UI.Frame
        Friend WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
        Friend WithEvents WLFrame4 As Cyrinex.Expertis.Engine.UI.Frame
        Friend WithEvents WLFrame3 As Cyrinex.Expertis.Engine.UI.Frame
        Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
        Friend WithEvents FwiPeriodo As Cyrinex.Expertis.Engine.UI.AdvSearch
        Friend WithEvents pnlCContable As Cyrinex.Expertis.Engine.UI.Panel
        Friend WithEvents lbladvCCHasta As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents lbladvCCDesde As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents advCCHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
        Friend WithEvents advCCDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
        Friend WithEvents rbtCContable As Cyrinex.Expertis.Engine.UI.RadioButton
        Friend WithEvents advIDAgrupacionDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
        Friend WithEvents advIDAgrupacionHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
        Friend WithEvents lbladvIDAgrupacionDesde As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents lbladvIDAgrupacionHasta As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents rbtAgrupacion As Cyrinex.Expertis.Engine.UI.RadioButton
        Friend WithEvents pnlAgrupacion As Cyrinex.Expertis.Engine.UI.Panel
        Friend WithEvents chkComparativo As Cyrinex.Expertis.Engine.UI.CheckBox
        Friend WithEvents lblfwiPeriodo As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents FraCGestion As Cyrinex.Expertis.Engine.UI.Frame
        Friend WithEvents lblcboCentroGestionHasta As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents cboCentroGestionHasta As Cyrinex.Expertis.Engine.UI.ComboBox
        Friend WithEvents lblcboCentroGestion As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents cboCentroGestionDesde As Cyrinex.Expertis.Engine.UI.ComboBox
        Friend WithEvents FraCCoste As Cyrinex.Expertis.Engine.UI.Frame
        Friend WithEvents cboCCosteH As Cyrinex.Expertis.Engine.UI.ComboBox
        Friend WithEvents cboCCosteD As Cyrinex.Expertis.Engine.UI.ComboBox
        Friend WithEvents lblcboCCosteH As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents lblcboCCosteD As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents FraNivelAnalit5 As Cyrinex.Expertis.Engine.UI.Frame
        Friend WithEvents lblcboNivel5AnalitH As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents cboNivel5AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
        Friend WithEvents lblcboNivel5AnalitD As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents cboNivel5AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
        Friend WithEvents FraNivelAnalit4 As Cyrinex.Expertis.Engine.UI.Frame
        Friend WithEvents lblcboNivel4AnalitH As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents cboNivel4AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
        Friend WithEvents lblcboNivel4AnalitD As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents cboNivel4AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
        Friend WithEvents FraNivelAnalit3 As Cyrinex.Expertis.Engine.UI.Frame
        Friend WithEvents lblcboNivel3AnalitH As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents cboNivel3AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
        Friend WithEvents lblcboNivel3AnalitD As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents cboNivel3AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
        Friend WithEvents FraNivelAnalit2 As Cyrinex.Expertis.Engine.UI.Frame
        Friend WithEvents lblcboNivel2AnalitH As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents cboNivel2AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
        Friend WithEvents lblcboNivel2AnalitD As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents cboNivel2AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
        Friend WithEvents FraNivelAnalit1 As Cyrinex.Expertis.Engine.UI.Frame
        Friend WithEvents lblcboNivel1AnalitH As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents cboNivel1AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
        Friend WithEvents lblcboNivel1AnalitD As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents cboNivel1AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
        Friend WithEvents chkSoloPresupuestados As Cyrinex.Expertis.Engine.UI.CheckBox
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Dim layout_cboCentroGestionHasta As New Janus.Windows.GridEX.GridEXLayout
            Dim layout_cboCentroGestionDesde As New Janus.Windows.GridEX.GridEXLayout
            Dim layout_cboCCosteH As New Janus.Windows.GridEX.GridEXLayout
            Dim layout_cboCCosteD As New Janus.Windows.GridEX.GridEXLayout
            Dim layout_cboNivel5AnalitH As New Janus.Windows.GridEX.GridEXLayout
            Dim layout_cboNivel5AnalitD As New Janus.Windows.GridEX.GridEXLayout
            Dim layout_cboNivel4AnalitH As New Janus.Windows.GridEX.GridEXLayout
            Dim layout_cboNivel4AnalitD As New Janus.Windows.GridEX.GridEXLayout
            Dim layout_cboNivel3AnalitH As New Janus.Windows.GridEX.GridEXLayout
            Dim layout_cboNivel3AnalitD As New Janus.Windows.GridEX.GridEXLayout
            Dim layout_cboNivel2AnalitH As New Janus.Windows.GridEX.GridEXLayout
            Dim layout_cboNivel2AnalitD As New Janus.Windows.GridEX.GridEXLayout
            Dim layout_cboNivel1AnalitH As New Janus.Windows.GridEX.GridEXLayout
            Dim layout_cboNivel1AnalitD As New Janus.Windows.GridEX.GridEXLayout
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInforme))
            Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
            Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
            Me.chkAgrupar = New Cyrinex.Expertis.Engine.UI.CheckBox
            Me.advIdEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
            Me.lblcadvIdEjercicio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
            Me.lbladvIdEjercicio = New Cyrinex.Expertis.Engine.UI.Label
            Me.rbtMayor7 = New Cyrinex.Expertis.Engine.UI.RadioButton
            Me.rbtMayor6 = New Cyrinex.Expertis.Engine.UI.RadioButton
            Me.rbtMayor5 = New Cyrinex.Expertis.Engine.UI.RadioButton
            Me.rbtMayor4 = New Cyrinex.Expertis.Engine.UI.RadioButton
            Me.rbtMayor3 = New Cyrinex.Expertis.Engine.UI.RadioButton
            Me.rbtMayor2 = New Cyrinex.Expertis.Engine.UI.RadioButton
            Me.rbtMayor1 = New Cyrinex.Expertis.Engine.UI.RadioButton
            Me.wlfMayor = New Cyrinex.Expertis.Engine.UI.Frame
            Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame
            Me.rbtAgrupacion = New Cyrinex.Expertis.Engine.UI.RadioButton
            Me.rbtCContable = New Cyrinex.Expertis.Engine.UI.RadioButton
            Me.pnlCContable = New Cyrinex.Expertis.Engine.UI.Panel
            Me.lbladvCCHasta = New Cyrinex.Expertis.Engine.UI.Label
            Me.lbladvCCDesde = New Cyrinex.Expertis.Engine.UI.Label
            Me.advCCHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
            Me.advCCDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
            Me.pnlAgrupacion = New Cyrinex.Expertis.Engine.UI.Panel
            Me.lbladvIDAgrupacionHasta = New Cyrinex.Expertis.Engine.UI.Label
            Me.lbladvIDAgrupacionDesde = New Cyrinex.Expertis.Engine.UI.Label
            Me.advIDAgrupacionHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
            Me.advIDAgrupacionDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
            Me.WLFrame4 = New Cyrinex.Expertis.Engine.UI.Frame
            Me.chkComparativo = New Cyrinex.Expertis.Engine.UI.CheckBox
            Me.chkSoloPresupuestados = New Cyrinex.Expertis.Engine.UI.CheckBox
            Me.WLFrame3 = New Cyrinex.Expertis.Engine.UI.Frame
            Me.lblfwiPeriodo = New Cyrinex.Expertis.Engine.UI.Label
            Me.FwiPeriodo = New Cyrinex.Expertis.Engine.UI.AdvSearch
            Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
            Me.FraCGestion = New Cyrinex.Expertis.Engine.UI.Frame
            Me.lblcboCentroGestionHasta = New Cyrinex.Expertis.Engine.UI.Label
            Me.cboCentroGestionHasta = New Cyrinex.Expertis.Engine.UI.ComboBox
            Me.lblcboCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
            Me.cboCentroGestionDesde = New Cyrinex.Expertis.Engine.UI.ComboBox
            Me.FraCCoste = New Cyrinex.Expertis.Engine.UI.Frame
            Me.cboCCosteH = New Cyrinex.Expertis.Engine.UI.ComboBox
            Me.cboCCosteD = New Cyrinex.Expertis.Engine.UI.ComboBox
            Me.lblcboCCosteH = New Cyrinex.Expertis.Engine.UI.Label
            Me.lblcboCCosteD = New Cyrinex.Expertis.Engine.UI.Label
            Me.FraNivelAnalit5 = New Cyrinex.Expertis.Engine.UI.Frame
            Me.lblcboNivel5AnalitH = New Cyrinex.Expertis.Engine.UI.Label
            Me.cboNivel5AnalitH = New Cyrinex.Expertis.Engine.UI.ComboBox
            Me.lblcboNivel5AnalitD = New Cyrinex.Expertis.Engine.UI.Label
            Me.cboNivel5AnalitD = New Cyrinex.Expertis.Engine.UI.ComboBox
            Me.FraNivelAnalit4 = New Cyrinex.Expertis.Engine.UI.Frame
            Me.lblcboNivel4AnalitH = New Cyrinex.Expertis.Engine.UI.Label
            Me.cboNivel4AnalitH = New Cyrinex.Expertis.Engine.UI.ComboBox
            Me.lblcboNivel4AnalitD = New Cyrinex.Expertis.Engine.UI.Label
            Me.cboNivel4AnalitD = New Cyrinex.Expertis.Engine.UI.ComboBox
            Me.FraNivelAnalit3 = New Cyrinex.Expertis.Engine.UI.Frame
            Me.lblcboNivel3AnalitH = New Cyrinex.Expertis.Engine.UI.Label
            Me.cboNivel3AnalitH = New Cyrinex.Expertis.Engine.UI.ComboBox
            Me.lblcboNivel3AnalitD = New Cyrinex.Expertis.Engine.UI.Label
            Me.cboNivel3AnalitD = New Cyrinex.Expertis.Engine.UI.ComboBox
            Me.FraNivelAnalit2 = New Cyrinex.Expertis.Engine.UI.Frame
            Me.lblcboNivel2AnalitH = New Cyrinex.Expertis.Engine.UI.Label
            Me.cboNivel2AnalitH = New Cyrinex.Expertis.Engine.UI.ComboBox
            Me.lblcboNivel2AnalitD = New Cyrinex.Expertis.Engine.UI.Label
            Me.cboNivel2AnalitD = New Cyrinex.Expertis.Engine.UI.ComboBox
            Me.FraNivelAnalit1 = New Cyrinex.Expertis.Engine.UI.Frame
            Me.lblcboNivel1AnalitH = New Cyrinex.Expertis.Engine.UI.Label
            Me.cboNivel1AnalitH = New Cyrinex.Expertis.Engine.UI.ComboBox
            Me.lblcboNivel1AnalitD = New Cyrinex.Expertis.Engine.UI.Label
            Me.cboNivel1AnalitD = New Cyrinex.Expertis.Engine.UI.ComboBox
            Me.wlfMayor.SuspendLayout()
            Me.WLFrame2.SuspendLayout()
            Me.pnlCContable.SuspendLayout()
            Me.pnlAgrupacion.SuspendLayout()
            Me.WLFrame4.SuspendLayout()
            Me.WLFrame3.SuspendLayout()
            Me.WLFrame1.SuspendLayout()
            Me.FraCGestion.SuspendLayout()
            CType(Me.cboCentroGestionHasta, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.cboCentroGestionDesde, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.FraCCoste.SuspendLayout()
            CType(Me.cboCCosteH, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.cboCCosteD, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.FraNivelAnalit5.SuspendLayout()
            CType(Me.cboNivel5AnalitH, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.cboNivel5AnalitD, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.FraNivelAnalit4.SuspendLayout()
            CType(Me.cboNivel4AnalitH, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.cboNivel4AnalitD, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.FraNivelAnalit3.SuspendLayout()
            CType(Me.cboNivel3AnalitH, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.cboNivel3AnalitD, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.FraNivelAnalit2.SuspendLayout()
            CType(Me.cboNivel2AnalitH, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.cboNivel2AnalitD, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.FraNivelAnalit1.SuspendLayout()
            CType(Me.cboNivel1AnalitH, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.cboNivel1AnalitD, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'cmdCancelar
            '
            Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.cmdCancelar.Location = New System.Drawing.Point(614, 380)
            Me.cmdCancelar.Name = "cmdCancelar"
            Me.cmdCancelar.Size = New System.Drawing.Size(96, 37)
            Me.cmdCancelar.TabIndex = 8
            Me.cmdCancelar.Text = "Cancelar"
            '
            'cmdAceptar
            '
            Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.cmdAceptar.Location = New System.Drawing.Point(512, 380)
            Me.cmdAceptar.Name = "cmdAceptar"
            Me.cmdAceptar.Size = New System.Drawing.Size(96, 37)
            Me.cmdAceptar.TabIndex = 7
            Me.cmdAceptar.Text = "Aceptar"
            '
            'chkAgrupar
            '
            Me.chkAgrupar.Location = New System.Drawing.Point(21, 39)
            Me.chkAgrupar.Name = "chkAgrupar"
            Me.chkAgrupar.Size = New System.Drawing.Size(183, 21)
            Me.chkAgrupar.TabIndex = 1
            Me.chkAgrupar.Text = "Agrupar en C. Coste"
            '
            'advIdEjercicio
            '
            Me.advIdEjercicio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEjercicio", Me.lblcadvIdEjercicio)})
            Me.advIdEjercicio.DisabledBackColor = System.Drawing.Color.White
            Me.advIdEjercicio.EntityName = "EjercicioContable"
            Me.advIdEjercicio.Location = New System.Drawing.Point(139, 13)
            Me.advIdEjercicio.Name = "advIdEjercicio"
            Me.advIdEjercicio.SecondaryDataFields = "IDEjercicio"
            Me.advIdEjercicio.Size = New System.Drawing.Size(106, 23)
            Me.advIdEjercicio.TabIndex = 0
            '
            'lblcadvIdEjercicio
            '
            Me.lblcadvIdEjercicio.Location = New System.Drawing.Point(251, 14)
            Me.lblcadvIdEjercicio.Name = "lblcadvIdEjercicio"
            Me.lblcadvIdEjercicio.Size = New System.Drawing.Size(427, 21)
            Me.lblcadvIdEjercicio.TabIndex = 34
            '
            'lbladvIdEjercicio
            '
            Me.lbladvIdEjercicio.Location = New System.Drawing.Point(25, 18)
            Me.lbladvIdEjercicio.Name = "lbladvIdEjercicio"
            Me.lbladvIdEjercicio.Size = New System.Drawing.Size(110, 13)
            Me.lbladvIdEjercicio.TabIndex = 33
            Me.lbladvIdEjercicio.Text = "Ejercicio Contable"
            '
            'rbtMayor7
            '
            Me.rbtMayor7.Location = New System.Drawing.Point(15, 152)
            Me.rbtMayor7.Name = "rbtMayor7"
            Me.rbtMayor7.Size = New System.Drawing.Size(70, 21)
            Me.rbtMayor7.TabIndex = 6
            Me.rbtMayor7.Text = "Auxiliar"
            '
            'rbtMayor6
            '
            Me.rbtMayor6.Location = New System.Drawing.Point(15, 130)
            Me.rbtMayor6.Name = "rbtMayor6"
            Me.rbtMayor6.Size = New System.Drawing.Size(70, 21)
            Me.rbtMayor6.TabIndex = 5
            Me.rbtMayor6.Text = "Mayor 6"
            '
            'rbtMayor5
            '
            Me.rbtMayor5.Location = New System.Drawing.Point(15, 108)
            Me.rbtMayor5.Name = "rbtMayor5"
            Me.rbtMayor5.Size = New System.Drawing.Size(70, 21)
            Me.rbtMayor5.TabIndex = 4
            Me.rbtMayor5.Text = "Mayor 5"
            '
            'rbtMayor4
            '
            Me.rbtMayor4.Location = New System.Drawing.Point(15, 86)
            Me.rbtMayor4.Name = "rbtMayor4"
            Me.rbtMayor4.Size = New System.Drawing.Size(70, 21)
            Me.rbtMayor4.TabIndex = 3
            Me.rbtMayor4.Text = "Mayor 4"
            '
            'rbtMayor3
            '
            Me.rbtMayor3.Location = New System.Drawing.Point(15, 64)
            Me.rbtMayor3.Name = "rbtMayor3"
            Me.rbtMayor3.Size = New System.Drawing.Size(70, 21)
            Me.rbtMayor3.TabIndex = 2
            Me.rbtMayor3.Text = "Mayor 3"
            '
            'rbtMayor2
            '
            Me.rbtMayor2.Location = New System.Drawing.Point(15, 42)
            Me.rbtMayor2.Name = "rbtMayor2"
            Me.rbtMayor2.Size = New System.Drawing.Size(70, 21)
            Me.rbtMayor2.TabIndex = 1
            Me.rbtMayor2.Text = "Mayor 2"
            '
            'rbtMayor1
            '
            Me.rbtMayor1.Checked = True
            Me.rbtMayor1.Location = New System.Drawing.Point(15, 20)
            Me.rbtMayor1.Name = "rbtMayor1"
            Me.rbtMayor1.Size = New System.Drawing.Size(70, 21)
            Me.rbtMayor1.TabIndex = 0
            Me.rbtMayor1.TabStop = True
            Me.rbtMayor1.Text = "Mayor 1"
            '
            'wlfMayor
            '
            Me.wlfMayor.Controls.Add(Me.rbtMayor1)
            Me.wlfMayor.Controls.Add(Me.rbtMayor2)
            Me.wlfMayor.Controls.Add(Me.rbtMayor3)
            Me.wlfMayor.Controls.Add(Me.rbtMayor4)
            Me.wlfMayor.Controls.Add(Me.rbtMayor5)
            Me.wlfMayor.Controls.Add(Me.rbtMayor6)
            Me.wlfMayor.Controls.Add(Me.rbtMayor7)
            Me.wlfMayor.Location = New System.Drawing.Point(7, 43)
            Me.wlfMayor.Name = "wlfMayor"
            Me.wlfMayor.Size = New System.Drawing.Size(108, 194)
            Me.wlfMayor.TabIndex = 1
            Me.wlfMayor.TabStop = False
            '
            'WLFrame2
            '
            Me.WLFrame2.Controls.Add(Me.rbtAgrupacion)
            Me.WLFrame2.Controls.Add(Me.rbtCContable)
            Me.WLFrame2.Controls.Add(Me.pnlCContable)
            Me.WLFrame2.Controls.Add(Me.pnlAgrupacion)
            Me.WLFrame2.Location = New System.Drawing.Point(122, 43)
            Me.WLFrame2.Name = "WLFrame2"
            Me.WLFrame2.Size = New System.Drawing.Size(250, 194)
            Me.WLFrame2.TabIndex = 2
            Me.WLFrame2.TabStop = False
            '
            'rbtAgrupacion
            '
            Me.rbtAgrupacion.Location = New System.Drawing.Point(136, 17)
            Me.rbtAgrupacion.Name = "rbtAgrupacion"
            Me.rbtAgrupacion.Size = New System.Drawing.Size(120, 16)
            Me.rbtAgrupacion.TabIndex = 1
            Me.rbtAgrupacion.Text = "Por Agrupación"
            '
            'rbtCContable
            '
            Me.rbtCContable.Checked = True
            Me.rbtCContable.Location = New System.Drawing.Point(16, 17)
            Me.rbtCContable.Name = "rbtCContable"
            Me.rbtCContable.Size = New System.Drawing.Size(120, 16)
            Me.rbtCContable.TabIndex = 0
            Me.rbtCContable.TabStop = True
            Me.rbtCContable.Text = "Por C. Contable"
            '
            'pnlCContable
            '
            Me.pnlCContable.Controls.Add(Me.lbladvCCHasta)
            Me.pnlCContable.Controls.Add(Me.lbladvCCDesde)
            Me.pnlCContable.Controls.Add(Me.advCCHasta)
            Me.pnlCContable.Controls.Add(Me.advCCDesde)
            Me.pnlCContable.Location = New System.Drawing.Point(18, 37)
            Me.pnlCContable.Name = "pnlCContable"
            Me.pnlCContable.Size = New System.Drawing.Size(216, 72)
            Me.pnlCContable.TabIndex = 0
            '
            'lbladvCCHasta
            '
            Me.lbladvCCHasta.Location = New System.Drawing.Point(3, 45)
            Me.lbladvCCHasta.Name = "lbladvCCHasta"
            Me.lbladvCCHasta.Size = New System.Drawing.Size(97, 13)
            Me.lbladvCCHasta.TabIndex = 34
            Me.lbladvCCHasta.Text = "C. Contable <="
            '
            'lbladvCCDesde
            '
            Me.lbladvCCDesde.Location = New System.Drawing.Point(3, 16)
            Me.lbladvCCDesde.Name = "lbladvCCDesde"
            Me.lbladvCCDesde.Size = New System.Drawing.Size(97, 13)
            Me.lbladvCCDesde.TabIndex = 35
            Me.lbladvCCDesde.Text = "C. Contable >="
            '
            'advCCHasta
            '
            Me.advCCHasta.DisabledBackColor = System.Drawing.Color.White
            Me.advCCHasta.EntityName = "CuentaPresupuestaria"
            Me.advCCHasta.Location = New System.Drawing.Point(101, 40)
            Me.advCCHasta.Name = "advCCHasta"
            Me.advCCHasta.SecondaryDataFields = "IDCContable"
            Me.advCCHasta.Size = New System.Drawing.Size(108, 23)
            Me.advCCHasta.TabIndex = 1
            '
            'advCCDesde
            '
            Me.advCCDesde.DisabledBackColor = System.Drawing.Color.White
            Me.advCCDesde.EntityName = "CuentaPresupuestaria"
            Me.advCCDesde.Location = New System.Drawing.Point(101, 11)
            Me.advCCDesde.Name = "advCCDesde"
            Me.advCCDesde.SecondaryDataFields = "IDCContable"
            Me.advCCDesde.Size = New System.Drawing.Size(108, 23)
            Me.advCCDesde.TabIndex = 0
            '
            'pnlAgrupacion
            '
            Me.pnlAgrupacion.Controls.Add(Me.lbladvIDAgrupacionHasta)
            Me.pnlAgrupacion.Controls.Add(Me.lbladvIDAgrupacionDesde)
            Me.pnlAgrupacion.Controls.Add(Me.advIDAgrupacionHasta)
            Me.pnlAgrupacion.Controls.Add(Me.advIDAgrupacionDesde)
            Me.pnlAgrupacion.Location = New System.Drawing.Point(18, 119)
            Me.pnlAgrupacion.Name = "pnlAgrupacion"
            Me.pnlAgrupacion.Size = New System.Drawing.Size(216, 64)
            Me.pnlAgrupacion.TabIndex = 1
            '
            'lbladvIDAgrupacionHasta
            '
            Me.lbladvIDAgrupacionHasta.Location = New System.Drawing.Point(3, 39)
            Me.lbladvIDAgrupacionHasta.Name = "lbladvIDAgrupacionHasta"
            Me.lbladvIDAgrupacionHasta.Size = New System.Drawing.Size(93, 13)
            Me.lbladvIDAgrupacionHasta.TabIndex = 3
            Me.lbladvIDAgrupacionHasta.Text = "Agrupación <="
            '
            'lbladvIDAgrupacionDesde
            '
            Me.lbladvIDAgrupacionDesde.Location = New System.Drawing.Point(3, 10)
            Me.lbladvIDAgrupacionDesde.Name = "lbladvIDAgrupacionDesde"
            Me.lbladvIDAgrupacionDesde.Size = New System.Drawing.Size(93, 13)
            Me.lbladvIDAgrupacionDesde.TabIndex = 2
            Me.lbladvIDAgrupacionDesde.Text = "Agrupación >="
            '
            'advIDAgrupacionHasta
            '
            Me.advIDAgrupacionHasta.DisabledBackColor = System.Drawing.Color.White
            Me.advIDAgrupacionHasta.EntityName = "Agrupacion"
            Me.advIDAgrupacionHasta.Location = New System.Drawing.Point(101, 34)
            Me.advIDAgrupacionHasta.Name = "advIDAgrupacionHasta"
            Me.advIDAgrupacionHasta.SecondaryDataFields = "IDAgrupacion"
            Me.advIDAgrupacionHasta.Size = New System.Drawing.Size(108, 23)
            Me.advIDAgrupacionHasta.TabIndex = 1
            '
            'advIDAgrupacionDesde
            '
            Me.advIDAgrupacionDesde.DisabledBackColor = System.Drawing.Color.White
            Me.advIDAgrupacionDesde.EntityName = "Agrupacion"
            Me.advIDAgrupacionDesde.Location = New System.Drawing.Point(101, 5)
            Me.advIDAgrupacionDesde.Name = "advIDAgrupacionDesde"
            Me.advIDAgrupacionDesde.SecondaryDataFields = "IDAgrupacion"
            Me.advIDAgrupacionDesde.Size = New System.Drawing.Size(108, 23)
            Me.advIDAgrupacionDesde.TabIndex = 0
            '
            'WLFrame4
            '
            Me.WLFrame4.Controls.Add(Me.chkComparativo)
            Me.WLFrame4.Controls.Add(Me.chkSoloPresupuestados)
            Me.WLFrame4.Controls.Add(Me.chkAgrupar)
            Me.WLFrame4.Location = New System.Drawing.Point(378, 43)
            Me.WLFrame4.Name = "WLFrame4"
            Me.WLFrame4.Size = New System.Drawing.Size(335, 92)
            Me.WLFrame4.TabIndex = 3
            Me.WLFrame4.TabStop = False
            '
            'chkComparativo
            '
            Me.chkComparativo.Location = New System.Drawing.Point(21, 17)
            Me.chkComparativo.Name = "chkComparativo"
            Me.chkComparativo.Size = New System.Drawing.Size(183, 21)
            Me.chkComparativo.TabIndex = 0
            Me.chkComparativo.Text = "Comparativo"
            '
            'chkSoloPresupuestados
            '
            Me.chkSoloPresupuestados.Location = New System.Drawing.Point(21, 62)
            Me.chkSoloPresupuestados.Name = "chkSoloPresupuestados"
            Me.chkSoloPresupuestados.Size = New System.Drawing.Size(183, 21)
            Me.chkSoloPresupuestados.TabIndex = 2
            Me.chkSoloPresupuestados.Text = "Mostrar sólo Presupuestados"
            '
            'WLFrame3
            '
            Me.WLFrame3.Controls.Add(Me.lblfwiPeriodo)
            Me.WLFrame3.Controls.Add(Me.FwiPeriodo)
            Me.WLFrame3.Location = New System.Drawing.Point(378, 135)
            Me.WLFrame3.Name = "WLFrame3"
            Me.WLFrame3.Size = New System.Drawing.Size(335, 51)
            Me.WLFrame3.TabIndex = 4
            Me.WLFrame3.TabStop = False
            '
            'lblfwiPeriodo
            '
            Me.lblfwiPeriodo.Location = New System.Drawing.Point(11, 23)
            Me.lblfwiPeriodo.Name = "lblfwiPeriodo"
            Me.lblfwiPeriodo.Size = New System.Drawing.Size(50, 13)
            Me.lblfwiPeriodo.TabIndex = 24
            Me.lblfwiPeriodo.Text = "Periodo"
            '
            'FwiPeriodo
            '
            Me.FwiPeriodo.DisabledBackColor = System.Drawing.Color.White
            Me.FwiPeriodo.DisplayField = "DescMesCierre"
            Me.FwiPeriodo.EntityName = "Cierre"
            Me.FwiPeriodo.Location = New System.Drawing.Point(62, 18)
            Me.FwiPeriodo.Name = "FwiPeriodo"
            Me.FwiPeriodo.SecondaryDataFields = "IDMesCierre"
            Me.FwiPeriodo.Size = New System.Drawing.Size(112, 23)
            Me.FwiPeriodo.TabIndex = 0
            '
            'WLFrame1
            '
            Me.WLFrame1.Controls.Add(Me.lbladvIdEjercicio)
            Me.WLFrame1.Controls.Add(Me.advIdEjercicio)
            Me.WLFrame1.Controls.Add(Me.lblcadvIdEjercicio)
            Me.WLFrame1.Location = New System.Drawing.Point(7, 2)
            Me.WLFrame1.Name = "WLFrame1"
            Me.WLFrame1.Size = New System.Drawing.Size(706, 41)
            Me.WLFrame1.TabIndex = 0
            Me.WLFrame1.TabStop = False
            '
            'FraCGestion
            '
            Me.FraCGestion.Controls.Add(Me.lblcboCentroGestionHasta)
            Me.FraCGestion.Controls.Add(Me.cboCentroGestionHasta)
            Me.FraCGestion.Controls.Add(Me.lblcboCentroGestion)
            Me.FraCGestion.Controls.Add(Me.cboCentroGestionDesde)
            Me.FraCGestion.Location = New System.Drawing.Point(378, 188)
            Me.FraCGestion.Name = "FraCGestion"
            Me.FraCGestion.Size = New System.Drawing.Size(334, 49)
            Me.FraCGestion.TabIndex = 5
            Me.FraCGestion.TabStop = False
            Me.FraCGestion.Text = "Centro Gestión"
            '
            'lblcboCentroGestionHasta
            '
            Me.lblcboCentroGestionHasta.Location = New System.Drawing.Point(178, 25)
            Me.lblcboCentroGestionHasta.Name = "lblcboCentroGestionHasta"
            Me.lblcboCentroGestionHasta.Size = New System.Drawing.Size(39, 13)
            Me.lblcboCentroGestionHasta.TabIndex = 49
            Me.lblcboCentroGestionHasta.Text = "Hasta"
            '
            'cboCentroGestionHasta
            '
            layout_cboCentroGestionHasta.LayoutString = resources.GetString("cboCentroGestionHasta_DesignTimeLayout.LayoutString")
            Me.cboCentroGestionHasta.DesignTimeLayout = layout_cboCentroGestionHasta
            Me.cboCentroGestionHasta.DisabledBackColor = System.Drawing.Color.White
            Me.cboCentroGestionHasta.EntityName = "CentroGestion"
            Me.cboCentroGestionHasta.Location = New System.Drawing.Point(221, 21)
            Me.cboCentroGestionHasta.Name = "cboCentroGestionHasta"
            Me.cboCentroGestionHasta.SecondaryDataFields = "IDCentroGestion"
            Me.cboCentroGestionHasta.SelectedIndex = -1
            Me.cboCentroGestionHasta.SelectedItem = Nothing
            Me.cboCentroGestionHasta.Size = New System.Drawing.Size(106, 21)
            Me.cboCentroGestionHasta.TabIndex = 1
            Me.cboCentroGestionHasta.ViewName = "tbMaestroCentroGestion"
            '
            'lblcboCentroGestion
            '
            Me.lblcboCentroGestion.Location = New System.Drawing.Point(11, 25)
            Me.lblcboCentroGestion.Name = "lblcboCentroGestion"
            Me.lblcboCentroGestion.Size = New System.Drawing.Size(43, 13)
            Me.lblcboCentroGestion.TabIndex = 50
            Me.lblcboCentroGestion.Text = "Desde"
            '
            'cboCentroGestionDesde
            '
            layout_cboCentroGestionDesde.LayoutString = resources.GetString("cboCentroGestionDesde_DesignTimeLayout.LayoutString")
            Me.cboCentroGestionDesde.DesignTimeLayout = layout_cboCentroGestionDesde
            Me.cboCentroGestionDesde.DisabledBackColor = System.Drawing.Color.White
            Me.cboCentroGestionDesde.EntityName = "CentroGestion"
            Me.cboCentroGestionDesde.Location = New System.Drawing.Point(62, 21)
            Me.cboCentroGestionDesde.Name = "cboCentroGestionDesde"
            Me.cboCentroGestionDesde.SecondaryDataFields = "IDCentroGestion"
            Me.cboCentroGestionDesde.SelectedIndex = -1
            Me.cboCentroGestionDesde.SelectedItem = Nothing
            Me.cboCentroGestionDesde.Size = New System.Drawing.Size(106, 21)
            Me.cboCentroGestionDesde.TabIndex = 0
            Me.cboCentroGestionDesde.ViewName = "tbMaestroCentroGestion"
            '
            'FraCCoste
            '
            Me.FraCCoste.Controls.Add(Me.cboCCosteH)
            Me.FraCCoste.Controls.Add(Me.cboCCosteD)
            Me.FraCCoste.Controls.Add(Me.lblcboCCosteH)
            Me.FraCCoste.Controls.Add(Me.lblcboCCosteD)
            Me.FraCCoste.Controls.Add(Me.FraNivelAnalit5)
            Me.FraCCoste.Controls.Add(Me.FraNivelAnalit4)
            Me.FraCCoste.Controls.Add(Me.FraNivelAnalit3)
            Me.FraCCoste.Controls.Add(Me.FraNivelAnalit2)
            Me.FraCCoste.Controls.Add(Me.FraNivelAnalit1)
            Me.FraCCoste.Location = New System.Drawing.Point(7, 243)
            Me.FraCCoste.Name = "FraCCoste"
            Me.FraCCoste.Size = New System.Drawing.Size(706, 127)
            Me.FraCCoste.TabIndex = 6
            Me.FraCCoste.TabStop = False
            Me.FraCCoste.Text = "Centro de Coste"
            '
            'cboCCosteH
            '
            layout_cboCCosteH.LayoutString = resources.GetString("cboCCosteH_DesignTimeLayout.LayoutString")
            Me.cboCCosteH.DesignTimeLayout = layout_cboCCosteH
            Me.cboCCosteH.DisabledBackColor = System.Drawing.Color.White
            Me.cboCCosteH.EntityName = "CentroCosteAnalitica"
            Me.cboCCosteH.Location = New System.Drawing.Point(595, 15)
            Me.cboCCosteH.Name = "cboCCosteH"
            Me.cboCCosteH.SecondaryDataFields = "IDCentroCoste"
            Me.cboCCosteH.SelectedIndex = -1
            Me.cboCCosteH.SelectedItem = Nothing
            Me.cboCCosteH.Size = New System.Drawing.Size(106, 21)
            Me.cboCCosteH.TabIndex = 1
            Me.cboCCosteH.ViewName = "tbMaestroCentroCosteAnalitica"
            '
            'cboCCosteD
            '
            layout_cboCCosteD.LayoutString = resources.GetString("cboCCosteD_DesignTimeLayout.LayoutString")
            Me.cboCCosteD.DesignTimeLayout = layout_cboCCosteD
            Me.cboCCosteD.DisabledBackColor = System.Drawing.Color.White
            Me.cboCCosteD.EntityName = "CentroCosteAnalitica"
            Me.cboCCosteD.Location = New System.Drawing.Point(433, 15)
            Me.cboCCosteD.Name = "cboCCosteD"
            Me.cboCCosteD.SecondaryDataFields = "IDCentroCoste"
            Me.cboCCosteD.SelectedIndex = -1
            Me.cboCCosteD.SelectedItem = Nothing
            Me.cboCCosteD.Size = New System.Drawing.Size(106, 21)
            Me.cboCCosteD.TabIndex = 0
            Me.cboCCosteD.ViewName = "tbMaestroCentroCosteAnalitica"
            '
            'lblcboCCosteH
            '
            Me.lblcboCCosteH.Location = New System.Drawing.Point(551, 19)
            Me.lblcboCCosteH.Name = "lblcboCCosteH"
            Me.lblcboCCosteH.Size = New System.Drawing.Size(39, 13)
            Me.lblcboCCosteH.TabIndex = 69
            Me.lblcboCCosteH.Text = "Hasta"
            '
            'lblcboCCosteD
            '
            Me.lblcboCCosteD.Location = New System.Drawing.Point(384, 19)
            Me.lblcboCCosteD.Name = "lblcboCCosteD"
            Me.lblcboCCosteD.Size = New System.Drawing.Size(43, 13)
            Me.lblcboCCosteD.TabIndex = 2
            Me.lblcboCCosteD.Text = "Desde"
            '
            'FraNivelAnalit5
            '
            Me.FraNivelAnalit5.Controls.Add(Me.lblcboNivel5AnalitH)
            Me.FraNivelAnalit5.Controls.Add(Me.cboNivel5AnalitH)
            Me.FraNivelAnalit5.Controls.Add(Me.lblcboNivel5AnalitD)
            Me.FraNivelAnalit5.Controls.Add(Me.cboNivel5AnalitD)
            Me.FraNivelAnalit5.Location = New System.Drawing.Point(567, 43)
            Me.FraNivelAnalit5.Name = "FraNivelAnalit5"
            Me.FraNivelAnalit5.Size = New System.Drawing.Size(134, 77)
            Me.FraNivelAnalit5.TabIndex = 6
            Me.FraNivelAnalit5.TabStop = False
            Me.FraNivelAnalit5.Text = "Nivel 5 Analítica"
            '
            'lblcboNivel5AnalitH
            '
            Me.lblcboNivel5AnalitH.Location = New System.Drawing.Point(6, 50)
            Me.lblcboNivel5AnalitH.Name = "lblcboNivel5AnalitH"
            Me.lblcboNivel5AnalitH.Size = New System.Drawing.Size(39, 13)
            Me.lblcboNivel5AnalitH.TabIndex = 60
            Me.lblcboNivel5AnalitH.Text = "Hasta"
            '
            'cboNivel5AnalitH
            '
            layout_cboNivel5AnalitH.LayoutString = resources.GetString("cboNivel5AnalitH_DesignTimeLayout.LayoutString")
            Me.cboNivel5AnalitH.DesignTimeLayout = layout_cboNivel5AnalitH
            Me.cboNivel5AnalitH.DisabledBackColor = System.Drawing.Color.White
            Me.cboNivel5AnalitH.EntityName = "CentroCosteAnalitica"
            Me.cboNivel5AnalitH.Location = New System.Drawing.Point(51, 46)
            Me.cboNivel5AnalitH.Name = "cboNivel5AnalitH"
            Me.cboNivel5AnalitH.SecondaryDataFields = "IDAnalitica5"
            Me.cboNivel5AnalitH.SelectedIndex = -1
            Me.cboNivel5AnalitH.SelectedItem = Nothing
            Me.cboNivel5AnalitH.Size = New System.Drawing.Size(77, 21)
            Me.cboNivel5AnalitH.TabIndex = 1
            Me.cboNivel5AnalitH.ViewName = "tbMaestroCentroCosteAnalitica"
            '
            'lblcboNivel5AnalitD
            '
            Me.lblcboNivel5AnalitD.Location = New System.Drawing.Point(6, 22)
            Me.lblcboNivel5AnalitD.Name = "lblcboNivel5AnalitD"
            Me.lblcboNivel5AnalitD.Size = New System.Drawing.Size(43, 13)
            Me.lblcboNivel5AnalitD.TabIndex = 61
            Me.lblcboNivel5AnalitD.Text = "Desde"
            '
            'cboNivel5AnalitD
            '
            layout_cboNivel5AnalitD.LayoutString = resources.GetString("cboNivel5AnalitD_DesignTimeLayout.LayoutString")
            Me.cboNivel5AnalitD.DesignTimeLayout = layout_cboNivel5AnalitD
            Me.cboNivel5AnalitD.DisabledBackColor = System.Drawing.Color.White
            Me.cboNivel5AnalitD.EntityName = "CentroCosteAnalitica"
            Me.cboNivel5AnalitD.Location = New System.Drawing.Point(51, 18)
            Me.cboNivel5AnalitD.Name = "cboNivel5AnalitD"
            Me.cboNivel5AnalitD.SecondaryDataFields = "IDAnalitica5"
            Me.cboNivel5AnalitD.SelectedIndex = -1
            Me.cboNivel5AnalitD.SelectedItem = Nothing
            Me.cboNivel5AnalitD.Size = New System.Drawing.Size(77, 21)
            Me.cboNivel5AnalitD.TabIndex = 0
            Me.cboNivel5AnalitD.ViewName = "tbMaestroCentroCosteAnalitica"
            '
            'FraNivelAnalit4
            '
            Me.FraNivelAnalit4.Controls.Add(Me.lblcboNivel4AnalitH)
            Me.FraNivelAnalit4.Controls.Add(Me.cboNivel4AnalitH)
            Me.FraNivelAnalit4.Controls.Add(Me.lblcboNivel4AnalitD)
            Me.FraNivelAnalit4.Controls.Add(Me.cboNivel4AnalitD)
            Me.FraNivelAnalit4.Location = New System.Drawing.Point(429, 43)
            Me.FraNivelAnalit4.Name = "FraNivelAnalit4"
            Me.FraNivelAnalit4.Size = New System.Drawing.Size(133, 77)
            Me.FraNivelAnalit4.TabIndex = 5
            Me.FraNivelAnalit4.TabStop = False
            Me.FraNivelAnalit4.Text = "Nivel 4 Analítica"
            '
            'lblcboNivel4AnalitH
            '
            Me.lblcboNivel4AnalitH.Location = New System.Drawing.Point(5, 50)
            Me.lblcboNivel4AnalitH.Name = "lblcboNivel4AnalitH"
            Me.lblcboNivel4AnalitH.Size = New System.Drawing.Size(39, 13)
            Me.lblcboNivel4AnalitH.TabIndex = 60
            Me.lblcboNivel4AnalitH.Text = "Hasta"
            '
            'cboNivel4AnalitH
            '
            layout_cboNivel4AnalitH.LayoutString = resources.GetString("cboNivel4AnalitH_DesignTimeLayout.LayoutString")
            Me.cboNivel4AnalitH.DesignTimeLayout = layout_cboNivel4AnalitH
            Me.cboNivel4AnalitH.DisabledBackColor = System.Drawing.Color.White
            Me.cboNivel4AnalitH.EntityName = "CentroCosteAnalitica"
            Me.cboNivel4AnalitH.Location = New System.Drawing.Point(50, 46)
            Me.cboNivel4AnalitH.Name = "cboNivel4AnalitH"
            Me.cboNivel4AnalitH.SecondaryDataFields = "IDAnalitica4"
            Me.cboNivel4AnalitH.SelectedIndex = -1
            Me.cboNivel4AnalitH.SelectedItem = Nothing
            Me.cboNivel4AnalitH.Size = New System.Drawing.Size(77, 21)
            Me.cboNivel4AnalitH.TabIndex = 1
            Me.cboNivel4AnalitH.ViewName = "tbMaestroCentroCosteAnalitica"
            '
            'lblcboNivel4AnalitD
            '
            Me.lblcboNivel4AnalitD.Location = New System.Drawing.Point(5, 22)
            Me.lblcboNivel4AnalitD.Name = "lblcboNivel4AnalitD"
            Me.lblcboNivel4AnalitD.Size = New System.Drawing.Size(43, 13)
            Me.lblcboNivel4AnalitD.TabIndex = 61
            Me.lblcboNivel4AnalitD.Text = "Desde"
            '
            'cboNivel4AnalitD
            '
            layout_cboNivel4AnalitD.LayoutString = resources.GetString("cboNivel4AnalitD_DesignTimeLayout.LayoutString")
            Me.cboNivel4AnalitD.DesignTimeLayout = layout_cboNivel4AnalitD
            Me.cboNivel4AnalitD.DisabledBackColor = System.Drawing.Color.White
            Me.cboNivel4AnalitD.EntityName = "CentroCosteAnalitica"
            Me.cboNivel4AnalitD.Location = New System.Drawing.Point(50, 18)
            Me.cboNivel4AnalitD.Name = "cboNivel4AnalitD"
            Me.cboNivel4AnalitD.SecondaryDataFields = "IDAnalitica4"
            Me.cboNivel4AnalitD.SelectedIndex = -1
            Me.cboNivel4AnalitD.SelectedItem = Nothing
            Me.cboNivel4AnalitD.Size = New System.Drawing.Size(77, 21)
            Me.cboNivel4AnalitD.TabIndex = 0
            Me.cboNivel4AnalitD.ViewName = "tbMaestroCentroCosteAnalitica"
            '
            'FraNivelAnalit3
            '
            Me.FraNivelAnalit3.Controls.Add(Me.lblcboNivel3AnalitH)
            Me.FraNivelAnalit3.Controls.Add(Me.cboNivel3AnalitH)
            Me.FraNivelAnalit3.Controls.Add(Me.lblcboNivel3AnalitD)
            Me.FraNivelAnalit3.Controls.Add(Me.cboNivel3AnalitD)
            Me.FraNivelAnalit3.Location = New System.Drawing.Point(289, 43)
            Me.FraNivelAnalit3.Name = "FraNivelAnalit3"
            Me.FraNivelAnalit3.Size = New System.Drawing.Size(134, 77)
            Me.FraNivelAnalit3.TabIndex = 4
            Me.FraNivelAnalit3.TabStop = False
            Me.FraNivelAnalit3.Text = "Nivel 3 Analítica"
            '
            'lblcboNivel3AnalitH
            '
            Me.lblcboNivel3AnalitH.Location = New System.Drawing.Point(7, 50)
            Me.lblcboNivel3AnalitH.Name = "lblcboNivel3AnalitH"
            Me.lblcboNivel3AnalitH.Size = New System.Drawing.Size(39, 13)
            Me.lblcboNivel3AnalitH.TabIndex = 60
            Me.lblcboNivel3AnalitH.Text = "Hasta"
            '
            'cboNivel3AnalitH
            '
            layout_cboNivel3AnalitH.LayoutString = resources.GetString("cboNivel3AnalitH_DesignTimeLayout.LayoutString")
            Me.cboNivel3AnalitH.DesignTimeLayout = layout_cboNivel3AnalitH
            Me.cboNivel3AnalitH.DisabledBackColor = System.Drawing.Color.White
            Me.cboNivel3AnalitH.EntityName = "CentroCosteAnalitica"
            Me.cboNivel3AnalitH.Location = New System.Drawing.Point(52, 46)
            Me.cboNivel3AnalitH.Name = "cboNivel3AnalitH"
            Me.cboNivel3AnalitH.SecondaryDataFields = "IDAnalitica3"
            Me.cboNivel3AnalitH.SelectedIndex = -1
            Me.cboNivel3AnalitH.SelectedItem = Nothing
            Me.cboNivel3AnalitH.Size = New System.Drawing.Size(77, 21)
            Me.cboNivel3AnalitH.TabIndex = 1
            Me.cboNivel3AnalitH.ViewName = "tbMaestroCentroCosteAnalitica"
            '
            'lblcboNivel3AnalitD
            '
            Me.lblcboNivel3AnalitD.Location = New System.Drawing.Point(7, 22)
            Me.lblcboNivel3AnalitD.Name = "lblcboNivel3AnalitD"
            Me.lblcboNivel3AnalitD.Size = New System.Drawing.Size(43, 13)
            Me.lblcboNivel3AnalitD.TabIndex = 61
            Me.lblcboNivel3AnalitD.Text = "Desde"
            '
            'cboNivel3AnalitD
            '
            layout_cboNivel3AnalitD.LayoutString = resources.GetString("cboNivel3AnalitD_DesignTimeLayout.LayoutString")
            Me.cboNivel3AnalitD.DesignTimeLayout = layout_cboNivel3AnalitD
            Me.cboNivel3AnalitD.DisabledBackColor = System.Drawing.Color.White
            Me.cboNivel3AnalitD.EntityName = "CentroCosteAnalitica"
            Me.cboNivel3AnalitD.Location = New System.Drawing.Point(52, 18)
            Me.cboNivel3AnalitD.Name = "cboNivel3AnalitD"
            Me.cboNivel3AnalitD.SecondaryDataFields = "IDAnalitica3"
            Me.cboNivel3AnalitD.SelectedIndex = -1
            Me.cboNivel3AnalitD.SelectedItem = Nothing
            Me.cboNivel3AnalitD.Size = New System.Drawing.Size(77, 21)
            Me.cboNivel3AnalitD.TabIndex = 0
            Me.cboNivel3AnalitD.ViewName = "tbMaestroCentroCosteAnalitica"
            '
            'FraNivelAnalit2
            '
            Me.FraNivelAnalit2.Controls.Add(Me.lblcboNivel2AnalitH)
            Me.FraNivelAnalit2.Controls.Add(Me.cboNivel2AnalitH)
            Me.FraNivelAnalit2.Controls.Add(Me.lblcboNivel2AnalitD)
            Me.FraNivelAnalit2.Controls.Add(Me.cboNivel2AnalitD)
            Me.FraNivelAnalit2.Location = New System.Drawing.Point(146, 43)
            Me.FraNivelAnalit2.Name = "FraNivelAnalit2"
            Me.FraNivelAnalit2.Size = New System.Drawing.Size(137, 77)
            Me.FraNivelAnalit2.TabIndex = 3
            Me.FraNivelAnalit2.TabStop = False
            Me.FraNivelAnalit2.Text = "Nivel 2 Analítica"
            '
            'lblcboNivel2AnalitH
            '
            Me.lblcboNivel2AnalitH.Location = New System.Drawing.Point(9, 50)
            Me.lblcboNivel2AnalitH.Name = "lblcboNivel2AnalitH"
            Me.lblcboNivel2AnalitH.Size = New System.Drawing.Size(39, 13)
            Me.lblcboNivel2AnalitH.TabIndex = 60
            Me.lblcboNivel2AnalitH.Text = "Hasta"
            '
            'cboNivel2AnalitH
            '
            layout_cboNivel2AnalitH.LayoutString = resources.GetString("cboNivel2AnalitH_DesignTimeLayout.LayoutString")
            Me.cboNivel2AnalitH.DesignTimeLayout = layout_cboNivel2AnalitH
            Me.cboNivel2AnalitH.DisabledBackColor = System.Drawing.Color.White
            Me.cboNivel2AnalitH.EntityName = "CentroCosteAnalitica"
            Me.cboNivel2AnalitH.Location = New System.Drawing.Point(54, 46)
            Me.cboNivel2AnalitH.Name = "cboNivel2AnalitH"
            Me.cboNivel2AnalitH.SecondaryDataFields = "IDAnalitica2"
            Me.cboNivel2AnalitH.SelectedIndex = -1
            Me.cboNivel2AnalitH.SelectedItem = Nothing
            Me.cboNivel2AnalitH.Size = New System.Drawing.Size(77, 21)
            Me.cboNivel2AnalitH.TabIndex = 1
            Me.cboNivel2AnalitH.ViewName = "tbMaestroCentroCosteAnalitica"
            '
            'lblcboNivel2AnalitD
            '
            Me.lblcboNivel2AnalitD.Location = New System.Drawing.Point(9, 22)
            Me.lblcboNivel2AnalitD.Name = "lblcboNivel2AnalitD"
            Me.lblcboNivel2AnalitD.Size = New System.Drawing.Size(43, 13)
            Me.lblcboNivel2AnalitD.TabIndex = 61
            Me.lblcboNivel2AnalitD.Text = "Desde"
            '
            'cboNivel2AnalitD
            '
            layout_cboNivel2AnalitD.LayoutString = resources.GetString("cboNivel2AnalitD_DesignTimeLayout.LayoutString")
            Me.cboNivel2AnalitD.DesignTimeLayout = layout_cboNivel2AnalitD
            Me.cboNivel2AnalitD.DisabledBackColor = System.Drawing.Color.White
            Me.cboNivel2AnalitD.EntityName = "CentroCosteAnalitica"
            Me.cboNivel2AnalitD.Location = New System.Drawing.Point(54, 18)
            Me.cboNivel2AnalitD.Name = "cboNivel2AnalitD"
            Me.cboNivel2AnalitD.SecondaryDataFields = "IDAnalitica2"
            Me.cboNivel2AnalitD.SelectedIndex = -1
            Me.cboNivel2AnalitD.SelectedItem = Nothing
            Me.cboNivel2AnalitD.Size = New System.Drawing.Size(77, 21)
            Me.cboNivel2AnalitD.TabIndex = 0
            Me.cboNivel2AnalitD.ViewName = "tbMaestroCentroCosteAnalitica"
            '
            'FraNivelAnalit1
            '
            Me.FraNivelAnalit1.Controls.Add(Me.lblcboNivel1AnalitH)
            Me.FraNivelAnalit1.Controls.Add(Me.cboNivel1AnalitH)
            Me.FraNivelAnalit1.Controls.Add(Me.lblcboNivel1AnalitD)
            Me.FraNivelAnalit1.Controls.Add(Me.cboNivel1AnalitD)
            Me.FraNivelAnalit1.Location = New System.Drawing.Point(4, 43)
            Me.FraNivelAnalit1.Name = "FraNivelAnalit1"
            Me.FraNivelAnalit1.Size = New System.Drawing.Size(136, 77)
            Me.FraNivelAnalit1.TabIndex = 2
            Me.FraNivelAnalit1.TabStop = False
            Me.FraNivelAnalit1.Text = "Nivel 1 Analítica"
            '
            'lblcboNivel1AnalitH
            '
            Me.lblcboNivel1AnalitH.Location = New System.Drawing.Point(8, 50)
            Me.lblcboNivel1AnalitH.Name = "lblcboNivel1AnalitH"
            Me.lblcboNivel1AnalitH.Size = New System.Drawing.Size(39, 13)
            Me.lblcboNivel1AnalitH.TabIndex = 55
            Me.lblcboNivel1AnalitH.Text = "Hasta"
            '
            'cboNivel1AnalitH
            '
            layout_cboNivel1AnalitH.LayoutString = resources.GetString("cboNivel1AnalitH_DesignTimeLayout.LayoutString")
            Me.cboNivel1AnalitH.DesignTimeLayout = layout_cboNivel1AnalitH
            Me.cboNivel1AnalitH.DisabledBackColor = System.Drawing.Color.White
            Me.cboNivel1AnalitH.EntityName = "CentroCosteAnalitica"
            Me.cboNivel1AnalitH.Location = New System.Drawing.Point(53, 46)
            Me.cboNivel1AnalitH.Name = "cboNivel1AnalitH"
            Me.cboNivel1AnalitH.SecondaryDataFields = "IDAnalitica1"
            Me.cboNivel1AnalitH.SelectedIndex = -1
            Me.cboNivel1AnalitH.SelectedItem = Nothing
            Me.cboNivel1AnalitH.Size = New System.Drawing.Size(77, 21)
            Me.cboNivel1AnalitH.TabIndex = 1
            Me.cboNivel1AnalitH.ViewName = "tbMaestroCentroCosteAnalitica"
            '
            'lblcboNivel1AnalitD
            '
            Me.lblcboNivel1AnalitD.Location = New System.Drawing.Point(8, 22)
            Me.lblcboNivel1AnalitD.Name = "lblcboNivel1AnalitD"
            Me.lblcboNivel1AnalitD.Size = New System.Drawing.Size(43, 13)
            Me.lblcboNivel1AnalitD.TabIndex = 56
            Me.lblcboNivel1AnalitD.Text = "Desde"
            '
            'cboNivel1AnalitD
            '
            layout_cboNivel1AnalitD.LayoutString = resources.GetString("cboNivel1AnalitD_DesignTimeLayout.LayoutString")
            Me.cboNivel1AnalitD.DesignTimeLayout = layout_cboNivel1AnalitD
            Me.cboNivel1AnalitD.DisabledBackColor = System.Drawing.Color.White
            Me.cboNivel1AnalitD.EntityName = "CentroCosteAnalitica"
            Me.cboNivel1AnalitD.Location = New System.Drawing.Point(53, 18)
            Me.cboNivel1AnalitD.Name = "cboNivel1AnalitD"
            Me.cboNivel1AnalitD.SecondaryDataFields = "IDAnalitica1"
            Me.cboNivel1AnalitD.SelectedIndex = -1
            Me.cboNivel1AnalitD.SelectedItem = Nothing
            Me.cboNivel1AnalitD.Size = New System.Drawing.Size(77, 21)
            Me.cboNivel1AnalitD.TabIndex = 0
            Me.cboNivel1AnalitD.ViewName = "tbMaestroCentroCosteAnalitica"
            '
            'frmInforme
            '
            Me.AcceptButton = Me.cmdAceptar
            Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
            Me.CancelButton = Me.cmdCancelar
            Me.ClientSize = New System.Drawing.Size(719, 425)
            Me.Controls.Add(Me.FraCCoste)
            Me.Controls.Add(Me.FraCGestion)
            Me.Controls.Add(Me.cmdCancelar)
            Me.Controls.Add(Me.cmdAceptar)
            Me.Controls.Add(Me.wlfMayor)
            Me.Controls.Add(Me.WLFrame2)
            Me.Controls.Add(Me.WLFrame4)
            Me.Controls.Add(Me.WLFrame3)
            Me.Controls.Add(Me.WLFrame1)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.HelpButton = False
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "frmInforme"
            Me.Text = "Selección del Informe"
            Me.wlfMayor.ResumeLayout(False)
            Me.WLFrame2.ResumeLayout(False)
            Me.pnlCContable.ResumeLayout(False)
            Me.pnlCContable.PerformLayout()
            Me.pnlAgrupacion.ResumeLayout(False)
            Me.pnlAgrupacion.PerformLayout()
            Me.WLFrame4.ResumeLayout(False)
            Me.WLFrame3.ResumeLayout(False)
            Me.WLFrame3.PerformLayout()
            Me.WLFrame1.ResumeLayout(False)
            Me.WLFrame1.PerformLayout()
            Me.FraCGestion.ResumeLayout(False)
            Me.FraCGestion.PerformLayout()
            CType(Me.cboCentroGestionHasta, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.cboCentroGestionDesde, System.ComponentModel.ISupportInitialize).EndInit()
            Me.FraCCoste.ResumeLayout(False)
            Me.FraCCoste.PerformLayout()
            CType(Me.cboCCosteH, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.cboCCosteD, System.ComponentModel.ISupportInitialize).EndInit()
            Me.FraNivelAnalit5.ResumeLayout(False)
            Me.FraNivelAnalit5.PerformLayout()
            CType(Me.cboNivel5AnalitH, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.cboNivel5AnalitD, System.ComponentModel.ISupportInitialize).EndInit()
            Me.FraNivelAnalit4.ResumeLayout(False)
            Me.FraNivelAnalit4.PerformLayout()
            CType(Me.cboNivel4AnalitH, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.cboNivel4AnalitD, System.ComponentModel.ISupportInitialize).EndInit()
            Me.FraNivelAnalit3.ResumeLayout(False)
            Me.FraNivelAnalit3.PerformLayout()
            CType(Me.cboNivel3AnalitH, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.cboNivel3AnalitD, System.ComponentModel.ISupportInitialize).EndInit()
            Me.FraNivelAnalit2.ResumeLayout(False)
            Me.FraNivelAnalit2.PerformLayout()
            CType(Me.cboNivel2AnalitH, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.cboNivel2AnalitD, System.ComponentModel.ISupportInitialize).EndInit()
            Me.FraNivelAnalit1.ResumeLayout(False)
            Me.FraNivelAnalit1.PerformLayout()
            CType(Me.cboNivel1AnalitH, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.cboNivel1AnalitD, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class

End Namespace
