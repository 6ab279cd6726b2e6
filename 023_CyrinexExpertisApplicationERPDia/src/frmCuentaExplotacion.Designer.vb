Option Strict Off
Option Explicit On

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class frmCuentaExplotacion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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
    Friend WithEvents cmbImprimir As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiOmitirNoOficial As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblfwiMes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiMes As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiMes As Cyrinex.Expertis.Engine.UI.AdvSearch
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbImprimir = New Cyrinex.Expertis.Engine.UI.Button
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiMes = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiMes = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiMes = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiOmitirNoOficial = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbCancelar
        '
        Me.cmbCancelar.Location = New System.Drawing.Point(192, 129)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(81, 27)
        Me.cmbCancelar.TabIndex = 6
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbImprimir
        '
        Me.cmbImprimir.Location = New System.Drawing.Point(108, 129)
        Me.cmbImprimir.Name = "cmbImprimir"
        Me.cmbImprimir.Size = New System.Drawing.Size(81, 27)
        Me.cmbImprimir.TabIndex = 5
        Me.cmbImprimir.Text = "Aceptar"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.lblfwiMes)
        Me.Frame1.Controls.Add(Me.lblcfwiMes)
        Me.Frame1.Controls.Add(Me.fwiMes)
        Me.Frame1.Controls.Add(Me.fwiOmitirNoOficial)
        Me.Frame1.Location = New System.Drawing.Point(8, 2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(264, 69)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'lblfwiMes
        '
        Me.lblfwiMes.Location = New System.Drawing.Point(27, 17)
        Me.lblfwiMes.Name = "lblfwiMes"
        Me.lblfwiMes.Size = New System.Drawing.Size(29, 13)
        Me.lblfwiMes.TabIndex = 24
        Me.lblfwiMes.Text = "Mes"
        '
        'lblcfwiMes
        '
        Me.lblcfwiMes.Location = New System.Drawing.Point(112, 17)
        Me.lblcfwiMes.Name = "lblcfwiMes"
        Me.lblcfwiMes.Size = New System.Drawing.Size(115, 21)
        Me.lblcfwiMes.TabIndex = 25
        '
        'fwiMes
        '
        Me.fwiMes.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMesCierre", Me.lblcfwiMes)})
        Me.fwiMes.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMes.DisplayField = "IDMesCierre"
        Me.fwiMes.EntityName = "Cierre"
        Me.fwiMes.Location = New System.Drawing.Point(62, 17)
        Me.fwiMes.Name = "fwiMes"
        Me.fwiMes.SecondaryDataFields = "IDMesCierre"
        Me.fwiMes.Size = New System.Drawing.Size(48, 23)
        Me.fwiMes.TabIndex = 0
        Me.fwiMes.ViewName = "tbMaestroCierre"
        '
        'fwiOmitirNoOficial
        '
        Me.fwiOmitirNoOficial.Location = New System.Drawing.Point(27, 44)
        Me.fwiOmitirNoOficial.Name = "fwiOmitirNoOficial"
        Me.fwiOmitirNoOficial.Size = New System.Drawing.Size(195, 19)
        Me.fwiOmitirNoOficial.TabIndex = 1
        Me.fwiOmitirNoOficial.Text = "Omitir Asientos No Oficiales"
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.fwiMonedaB)
        Me.Frame2.Controls.Add(Me.fwiMonedaA)
        Me.Frame2.Location = New System.Drawing.Point(8, 77)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(264, 46)
        Me.Frame2.TabIndex = 2
        Me.Frame2.TabStop = False
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(136, 17)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(87, 19)
        Me.fwiMonedaB.TabIndex = 4
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(40, 17)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(81, 19)
        Me.fwiMonedaA.TabIndex = 3
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'frmCuentaExplotacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(282, 162)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbImprimir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCuentaExplotacion"
        Me.Text = "Imprimir Porcentajes de Gastos/Ingresos"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
