' Lets the user pick two different groupings from the shared report-type table, writes them to the
' module's globals and closes with OK; Option Compare Text makes the sameness check ignore case.
Option Compare Text

Public Class frmSelAgrupacion

    Private Sub frmSelAgrupacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboAgrupacion1.SetDataBinding(dtTiposInformes, "")
        ' A separate binding context stops the second combo from following the first combo's
        ' current row, since both bind the same table.
        cboAgrupacion2.BindingContext = New BindingContext()
        cboAgrupacion2.SetDataBinding(dtTiposInformes, "")
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If cboAgrupacion1.TextLength = 0 Or cboAgrupacion2.TextLength = 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Mensaje 8034 - Es obligatorio rellenar todos los campos de datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If cboAgrupacion1.TextLength = 0 Then
                cboAgrupacion1.Focus()
            Else : cboAgrupacion2.Focus()
            End If
        Else
            'Pasa los valores de las agrupaciones a las variables generales
            mAgrupacion1 = cboAgrupacion1.Text
            mAgrupacion2 = cboAgrupacion2.Text
            ' Returns without setting DialogResult, so the form stays open, though the globals
            ' already hold the rejected pair.
            If mAgrupacion1 = mAgrupacion2 Then Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Las agrupaciones deben ser diferentes", MessageBoxButtons.OK, MessageBoxIcon.Information) : Return
            'Cierra el formulario
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

End Class
