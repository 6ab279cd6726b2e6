Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class frmBalanceGeneral
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents cmbImprimir As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents fwiCuentaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblfwiCuentaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiCuentaHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiCuentaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblfwiCuentaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiCuentaDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents WLFrame4 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents fwiMayor1 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiMayor2 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiMayor3 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiMayor4 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiMayor5 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiMayor6 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiAuxiliares As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblfwiMes As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiMes As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiOmitirNoOficial As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents fwiMes As Cyrinex.Expertis.Engine.UI.AdvSearch
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmbImprimir = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.fwiCuentaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblcfwiCuentaHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblfwiCuentaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiCuentaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblcfwiCuentaDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblfwiCuentaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.WLFrame4 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiMayor1 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiMayor2 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiMayor3 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiMayor4 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiMayor5 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiMayor6 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiAuxiliares = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiOmitirNoOficial = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblfwiMes = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcfwiMes = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.fwiMes = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbImprimir
        '
        Me.cmbImprimir.Location = New System.Drawing.Point(192, 211)
        Me.cmbImprimir.Name = "cmbImprimir"
        Me.cmbImprimir.Size = New System.Drawing.Size(84, 27)
        Me.cmbImprimir.TabIndex = 13
        Me.cmbImprimir.Text = "Aceptar"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.Location = New System.Drawing.Point(286, 211)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(84, 27)
        Me.cmbCancelar.TabIndex = 14
        Me.cmbCancelar.Text = "Cancelar"
        '
        'fwiCuentaHasta
        '
        Me.fwiCuentaHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.lblcfwiCuentaHasta)})
        Me.fwiCuentaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCuentaHasta.DisplayField = "IDCContable"
        Me.fwiCuentaHasta.EntityName = "PlanContable"
        Me.fwiCuentaHasta.Location = New System.Drawing.Point(101, 39)
        Me.fwiCuentaHasta.Name = "fwiCuentaHasta"
        Me.fwiCuentaHasta.PrimaryDataFields = "IDCContable"
        Me.fwiCuentaHasta.SecondaryDataFields = "IDCContable"
        Me.fwiCuentaHasta.Size = New System.Drawing.Size(104, 23)
        Me.fwiCuentaHasta.TabIndex = 1
        Me.fwiCuentaHasta.ViewName = "tbPlanContable"
        '
        'lblcfwiCuentaHasta
        '
        Me.lblcfwiCuentaHasta.Location = New System.Drawing.Point(210, 39)
        Me.lblcfwiCuentaHasta.Name = "lblcfwiCuentaHasta"
        Me.lblcfwiCuentaHasta.Size = New System.Drawing.Size(152, 21)
        Me.lblcfwiCuentaHasta.TabIndex = 16
        '
        'lblfwiCuentaHasta
        '
        Me.lblfwiCuentaHasta.Location = New System.Drawing.Point(12, 44)
        Me.lblfwiCuentaHasta.Name = "lblfwiCuentaHasta"
        Me.lblfwiCuentaHasta.Size = New System.Drawing.Size(84, 13)
        Me.lblfwiCuentaHasta.TabIndex = 15
        Me.lblfwiCuentaHasta.Text = "Cuenta Hasta"
        '
        'fwiCuentaDesde
        '
        Me.fwiCuentaDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.lblcfwiCuentaDesde)})
        Me.fwiCuentaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCuentaDesde.DisplayField = "IDCContable"
        Me.fwiCuentaDesde.EntityName = "PlanContable"
        Me.fwiCuentaDesde.Location = New System.Drawing.Point(101, 14)
        Me.fwiCuentaDesde.Name = "fwiCuentaDesde"
        Me.fwiCuentaDesde.PrimaryDataFields = "IDCContable"
        Me.fwiCuentaDesde.SecondaryDataFields = "IDCContable"
        Me.fwiCuentaDesde.Size = New System.Drawing.Size(104, 23)
        Me.fwiCuentaDesde.TabIndex = 0
        Me.fwiCuentaDesde.ViewName = "tbPlanContable"
        '
        'lblcfwiCuentaDesde
        '
        Me.lblcfwiCuentaDesde.Location = New System.Drawing.Point(210, 14)
        Me.lblcfwiCuentaDesde.Name = "lblcfwiCuentaDesde"
        Me.lblcfwiCuentaDesde.Size = New System.Drawing.Size(152, 21)
        Me.lblcfwiCuentaDesde.TabIndex = 18
        '
        'lblfwiCuentaDesde
        '
        Me.lblfwiCuentaDesde.Location = New System.Drawing.Point(12, 19)
        Me.lblfwiCuentaDesde.Name = "lblfwiCuentaDesde"
        Me.lblfwiCuentaDesde.Size = New System.Drawing.Size(88, 13)
        Me.lblfwiCuentaDesde.TabIndex = 17
        Me.lblfwiCuentaDesde.Text = "Cuenta Desde"
        '
        'WLFrame4
        '
        Me.WLFrame4.Location = New System.Drawing.Point(2, 2)
        Me.WLFrame4.Name = "WLFrame4"
        Me.WLFrame4.Size = New System.Drawing.Size(370, 64)
        Me.WLFrame4.TabIndex = 18
        Me.WLFrame4.TabStop = False
        '
        'fwiMayor1
        '
        Me.fwiMayor1.Location = New System.Drawing.Point(18, 70)
        Me.fwiMayor1.Name = "fwiMayor1"
        Me.fwiMayor1.Size = New System.Drawing.Size(116, 20)
        Me.fwiMayor1.TabIndex = 2
        Me.fwiMayor1.Text = "Dígitos Mayor 1"
        '
        'fwiMayor2
        '
        Me.fwiMayor2.Location = New System.Drawing.Point(18, 90)
        Me.fwiMayor2.Name = "fwiMayor2"
        Me.fwiMayor2.Size = New System.Drawing.Size(116, 20)
        Me.fwiMayor2.TabIndex = 3
        Me.fwiMayor2.Text = "Dígitos Mayor 2"
        '
        'fwiMayor3
        '
        Me.fwiMayor3.Location = New System.Drawing.Point(18, 110)
        Me.fwiMayor3.Name = "fwiMayor3"
        Me.fwiMayor3.Size = New System.Drawing.Size(116, 20)
        Me.fwiMayor3.TabIndex = 4
        Me.fwiMayor3.Text = "Dígitos Mayor 3"
        '
        'fwiMayor4
        '
        Me.fwiMayor4.Location = New System.Drawing.Point(18, 129)
        Me.fwiMayor4.Name = "fwiMayor4"
        Me.fwiMayor4.Size = New System.Drawing.Size(116, 20)
        Me.fwiMayor4.TabIndex = 5
        Me.fwiMayor4.Text = "Dígitos Mayor 4"
        '
        'fwiMayor5
        '
        Me.fwiMayor5.Location = New System.Drawing.Point(18, 148)
        Me.fwiMayor5.Name = "fwiMayor5"
        Me.fwiMayor5.Size = New System.Drawing.Size(116, 20)
        Me.fwiMayor5.TabIndex = 6
        Me.fwiMayor5.Text = "Dígitos Mayor 5"
        '
        'fwiMayor6
        '
        Me.fwiMayor6.Location = New System.Drawing.Point(18, 168)
        Me.fwiMayor6.Name = "fwiMayor6"
        Me.fwiMayor6.Size = New System.Drawing.Size(116, 20)
        Me.fwiMayor6.TabIndex = 7
        Me.fwiMayor6.Text = "Dígitos Mayor 6"
        '
        'fwiAuxiliares
        '
        Me.fwiAuxiliares.Location = New System.Drawing.Point(18, 187)
        Me.fwiAuxiliares.Name = "fwiAuxiliares"
        Me.fwiAuxiliares.Size = New System.Drawing.Size(132, 20)
        Me.fwiAuxiliares.TabIndex = 8
        Me.fwiAuxiliares.Text = "Cuentas Auxiliares"
        '
        'WLFrame1
        '
        Me.WLFrame1.Location = New System.Drawing.Point(2, 68)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(158, 150)
        Me.WLFrame1.TabIndex = 15
        Me.WLFrame1.TabStop = False
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.fwiOmitirNoOficial)
        Me.Frame2.Controls.Add(Me.lblfwiMes)
        Me.Frame2.Controls.Add(Me.lblcfwiMes)
        Me.Frame2.Controls.Add(Me.fwiMes)
        Me.Frame2.Location = New System.Drawing.Point(168, 63)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(204, 69)
        Me.Frame2.TabIndex = 16
        Me.Frame2.TabStop = False
        '
        'fwiOmitirNoOficial
        '
        Me.fwiOmitirNoOficial.Location = New System.Drawing.Point(12, 43)
        Me.fwiOmitirNoOficial.Name = "fwiOmitirNoOficial"
        Me.fwiOmitirNoOficial.Size = New System.Drawing.Size(183, 19)
        Me.fwiOmitirNoOficial.TabIndex = 23
        Me.fwiOmitirNoOficial.Text = "Omitir Asientos No Oficiales"
        '
        'lblfwiMes
        '
        Me.lblfwiMes.Location = New System.Drawing.Point(5, 20)
        Me.lblfwiMes.Name = "lblfwiMes"
        Me.lblfwiMes.Size = New System.Drawing.Size(29, 13)
        Me.lblfwiMes.TabIndex = 21
        Me.lblfwiMes.Text = "Mes"
        '
        'lblcfwiMes
        '
        Me.lblcfwiMes.Location = New System.Drawing.Point(84, 16)
        Me.lblcfwiMes.Name = "lblcfwiMes"
        Me.lblcfwiMes.Size = New System.Drawing.Size(107, 21)
        Me.lblcfwiMes.TabIndex = 22
        '
        'fwiMes
        '
        Me.fwiMes.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMesCierre", Me.lblcfwiMes)})
        Me.fwiMes.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMes.DisplayField = "IDMesCierre"
        Me.fwiMes.EntityName = "Cierre"
        Me.fwiMes.Location = New System.Drawing.Point(38, 16)
        Me.fwiMes.Name = "fwiMes"
        Me.fwiMes.SecondaryDataFields = "IDMesCierre"
        Me.fwiMes.Size = New System.Drawing.Size(41, 23)
        Me.fwiMes.TabIndex = 0
        Me.fwiMes.ViewName = "tbMaestroCierre"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.fwiMonedaB)
        Me.Frame1.Controls.Add(Me.fwiMonedaA)
        Me.Frame1.Location = New System.Drawing.Point(168, 135)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(204, 34)
        Me.Frame1.TabIndex = 19
        Me.Frame1.TabStop = False
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(117, 11)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(79, 19)
        Me.fwiMonedaB.TabIndex = 14
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(20, 11)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(79, 19)
        Me.fwiMonedaA.TabIndex = 13
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'frmBalanceGeneral
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(378, 245)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmbImprimir)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.lblfwiCuentaHasta)
        Me.Controls.Add(Me.lblfwiCuentaDesde)
        Me.Controls.Add(Me.lblcfwiCuentaHasta)
        Me.Controls.Add(Me.fwiCuentaHasta)
        Me.Controls.Add(Me.lblcfwiCuentaDesde)
        Me.Controls.Add(Me.fwiCuentaDesde)
        Me.Controls.Add(Me.WLFrame4)
        Me.Controls.Add(Me.fwiMayor1)
        Me.Controls.Add(Me.fwiMayor2)
        Me.Controls.Add(Me.fwiMayor3)
        Me.Controls.Add(Me.fwiMayor4)
        Me.Controls.Add(Me.fwiMayor5)
        Me.Controls.Add(Me.fwiMayor6)
        Me.Controls.Add(Me.fwiAuxiliares)
        Me.Controls.Add(Me.WLFrame1)
        Me.Controls.Add(Me.Frame2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBalanceGeneral"
        Me.Text = "Imprimir Balance General"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
End Namespace
