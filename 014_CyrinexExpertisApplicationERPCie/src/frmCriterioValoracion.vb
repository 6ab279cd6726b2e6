' A modal dialog that asks the user for a valuation criterion from enumtaValoracion and hands it
' back to the caller. AbrirCriterioValoracion shows the dialog, and the OK handler validates the
' choice and stores it in MCriterio, which the function then returns.
#Region " Imports "

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine

#End Region

Public Class frmCriterioValoracion
    Inherits FormBase

    ''' <summary>
    ''' Shared by the button handlers and AbrirCriterioValoracion; -1 marks a cancelled choice.
    ''' </summary>
    Dim MCriterio As enumtaValoracion

#Region "Obtener el Criterio de Valoración"

    Public Function AbrirCriterioValoracion() As enumtaValoracion

        If Me.ShowDialog() <> Windows.Forms.DialogResult.OK Then MCriterio = -1

        ' Closing the window without accepting returns the cancel marker -1.
        Return MCriterio

    End Function

#End Region

#Region " Load "

    Private Sub frmCriterioValoracion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbCriterio.DataSource = New EnumData("enumtaValoracion")
    End Sub

#End Region

#Region "Aceptar la ventana"

    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOK.Click

        If Engine.Length(Me.cmbCriterio.Value) > 0 Then

            MCriterio = CType(Me.cmbCriterio.Value, enumtaValoracion)

            ' The five listed criteria fall through empty cases and are accepted; any other value
            ' warns, refocuses the combo and leaves the dialog open.
            Select Case MCriterio
                Case enumtaValoracion.taFIFO
                Case enumtaValoracion.taLIFO
                Case enumtaValoracion.taManual
                Case enumtaValoracion.taPrecioMedioPonderado
                Case enumtaValoracion.taCosteNormal
                Case Else
                    ExpertisApp.GenerateMessage("El criterio de valoración no es válido.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.cmbCriterio.Focus()
                    Exit Sub
            End Select

            ' Setting DialogResult closes the modal dialog, so ShowDialog returns OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Else

            ' An empty selection also keeps the dialog open, because DialogResult is left unset.
            ExpertisApp.GenerateMessage("El criterio de valoración no es válido.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.cmbCriterio.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancel.Click

        MCriterio = -1

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

#End Region


End Class
