Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class frmDiarioOficial
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmbImprimir As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents fwiOmitirNoOficial As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiFechaIntroduccion As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiTotalAsiento As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblfwiAsientoHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiAsientoHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiAsientoDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiAsientoDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents fwiNasiento As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents fwiFechaNasiento As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents Frame3 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblfwiFechaDiario As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiFechaDiario As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents Frame4 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbImprimir = New Cyrinex.Expertis.Engine.UI.Button()
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiOmitirNoOficial = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiFechaIntroduccion = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiTotalAsiento = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblfwiAsientoHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiAsientoHasta = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblfwiAsientoDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiAsientoDesde = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiNasiento = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.fwiFechaNasiento = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.Frame3 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblfwiFechaDiario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiFechaDiario = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.Frame4 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbCancelar
        '
        Me.cmbCancelar.Location = New System.Drawing.Point(158, 317)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(67, 23)
        Me.cmbCancelar.TabIndex = 12
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbImprimir
        '
        Me.cmbImprimir.Location = New System.Drawing.Point(158, 288)
        Me.cmbImprimir.Name = "cmbImprimir"
        Me.cmbImprimir.Size = New System.Drawing.Size(67, 23)
        Me.cmbImprimir.TabIndex = 11
        Me.cmbImprimir.Text = "Aceptar"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.fwiOmitirNoOficial)
        Me.Frame1.Controls.Add(Me.fwiFechaIntroduccion)
        Me.Frame1.Controls.Add(Me.fwiTotalAsiento)
        Me.Frame1.Controls.Add(Me.lblfwiAsientoHasta)
        Me.Frame1.Controls.Add(Me.fwiAsientoHasta)
        Me.Frame1.Controls.Add(Me.lblfwiAsientoDesde)
        Me.Frame1.Controls.Add(Me.fwiAsientoDesde)
        Me.Frame1.Controls.Add(Me.lblfwiFechaHasta)
        Me.Frame1.Controls.Add(Me.fwiFechaHasta)
        Me.Frame1.Controls.Add(Me.lblfwiFechaDesde)
        Me.Frame1.Controls.Add(Me.fwiFechaDesde)
        Me.Frame1.Location = New System.Drawing.Point(9, 3)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(216, 172)
        Me.Frame1.TabIndex = 23
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Filtrar por"
        '
        'fwiOmitirNoOficial
        '
        Me.fwiOmitirNoOficial.Location = New System.Drawing.Point(12, 148)
        Me.fwiOmitirNoOficial.Name = "fwiOmitirNoOficial"
        Me.fwiOmitirNoOficial.Size = New System.Drawing.Size(185, 19)
        Me.fwiOmitirNoOficial.TabIndex = 29
        Me.fwiOmitirNoOficial.Text = "Omitir Asientos No Oficiales"
        '
        'fwiFechaIntroduccion
        '
        Me.fwiFechaIntroduccion.Location = New System.Drawing.Point(12, 128)
        Me.fwiFechaIntroduccion.Name = "fwiFechaIntroduccion"
        Me.fwiFechaIntroduccion.Size = New System.Drawing.Size(185, 21)
        Me.fwiFechaIntroduccion.TabIndex = 28
        Me.fwiFechaIntroduccion.Text = "Fecha Introducción"
        '
        'fwiTotalAsiento
        '
        Me.fwiTotalAsiento.Location = New System.Drawing.Point(12, 109)
        Me.fwiTotalAsiento.Name = "fwiTotalAsiento"
        Me.fwiTotalAsiento.Size = New System.Drawing.Size(186, 19)
        Me.fwiTotalAsiento.TabIndex = 27
        Me.fwiTotalAsiento.Text = "Totalizar Asiento"
        '
        'lblfwiAsientoHasta
        '
        Me.lblfwiAsientoHasta.Location = New System.Drawing.Point(12, 86)
        Me.lblfwiAsientoHasta.Name = "lblfwiAsientoHasta"
        Me.lblfwiAsientoHasta.Size = New System.Drawing.Size(83, 17)
        Me.lblfwiAsientoHasta.TabIndex = 30
        Me.lblfwiAsientoHasta.Text = "Asiento Hasta"
        '
        'fwiAsientoHasta
        '
        Me.fwiAsientoHasta.Location = New System.Drawing.Point(102, 86)
        Me.fwiAsientoHasta.Name = "fwiAsientoHasta"
        Me.fwiAsientoHasta.Size = New System.Drawing.Size(63, 21)
        Me.fwiAsientoHasta.TabIndex = 26
        '
        'lblfwiAsientoDesde
        '
        Me.lblfwiAsientoDesde.Location = New System.Drawing.Point(12, 64)
        Me.lblfwiAsientoDesde.Name = "lblfwiAsientoDesde"
        Me.lblfwiAsientoDesde.Size = New System.Drawing.Size(85, 17)
        Me.lblfwiAsientoDesde.TabIndex = 31
        Me.lblfwiAsientoDesde.Text = "Asiento Desde"
        '
        'fwiAsientoDesde
        '
        Me.fwiAsientoDesde.Location = New System.Drawing.Point(102, 64)
        Me.fwiAsientoDesde.Name = "fwiAsientoDesde"
        Me.fwiAsientoDesde.Size = New System.Drawing.Size(63, 21)
        Me.fwiAsientoDesde.TabIndex = 25
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(12, 41)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(74, 17)
        Me.lblfwiFechaHasta.TabIndex = 32
        Me.lblfwiFechaHasta.Text = "Fecha Hasta"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.Location = New System.Drawing.Point(102, 41)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(95, 21)
        Me.fwiFechaHasta.TabIndex = 24
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(12, 18)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(76, 17)
        Me.lblfwiFechaDesde.TabIndex = 33
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.Location = New System.Drawing.Point(102, 18)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(95, 21)
        Me.fwiFechaDesde.TabIndex = 23
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.fwiNasiento)
        Me.Frame2.Controls.Add(Me.fwiFechaNasiento)
        Me.Frame2.Location = New System.Drawing.Point(9, 176)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(216, 62)
        Me.Frame2.TabIndex = 24
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Ordenar por"
        '
        'fwiNasiento
        '
        Me.fwiNasiento.Location = New System.Drawing.Point(31, 38)
        Me.fwiNasiento.Name = "fwiNasiento"
        Me.fwiNasiento.Size = New System.Drawing.Size(171, 19)
        Me.fwiNasiento.TabIndex = 9
        Me.fwiNasiento.Text = "NAsiento"
        '
        'fwiFechaNasiento
        '
        Me.fwiFechaNasiento.Location = New System.Drawing.Point(31, 19)
        Me.fwiFechaNasiento.Name = "fwiFechaNasiento"
        Me.fwiFechaNasiento.Size = New System.Drawing.Size(171, 19)
        Me.fwiFechaNasiento.TabIndex = 8
        Me.fwiFechaNasiento.Text = "Fecha/NAsiento"
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.lblfwiFechaDiario)
        Me.Frame3.Controls.Add(Me.fwiFechaDiario)
        Me.Frame3.Location = New System.Drawing.Point(9, 237)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(216, 40)
        Me.Frame3.TabIndex = 25
        Me.Frame3.TabStop = False
        '
        'lblfwiFechaDiario
        '
        Me.lblfwiFechaDiario.Location = New System.Drawing.Point(15, 12)
        Me.lblfwiFechaDiario.Name = "lblfwiFechaDiario"
        Me.lblfwiFechaDiario.Size = New System.Drawing.Size(75, 17)
        Me.lblfwiFechaDiario.TabIndex = 20
        Me.lblfwiFechaDiario.Text = "Fecha Diario"
        '
        'fwiFechaDiario
        '
        Me.fwiFechaDiario.Location = New System.Drawing.Point(99, 12)
        Me.fwiFechaDiario.Name = "fwiFechaDiario"
        Me.fwiFechaDiario.Size = New System.Drawing.Size(95, 21)
        Me.fwiFechaDiario.TabIndex = 19
        '
        'Frame4
        '
        Me.Frame4.Controls.Add(Me.fwiMonedaB)
        Me.Frame4.Controls.Add(Me.fwiMonedaA)
        Me.Frame4.Location = New System.Drawing.Point(8, 276)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(96, 66)
        Me.Frame4.TabIndex = 26
        Me.Frame4.TabStop = False
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(9, 37)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(78, 19)
        Me.fwiMonedaB.TabIndex = 12
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(9, 13)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(77, 19)
        Me.fwiMonedaA.TabIndex = 11
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'frmDiarioOficial
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(232, 349)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbImprimir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDiarioOficial"
        Me.Text = "Imprimir Diario Oficial"
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
