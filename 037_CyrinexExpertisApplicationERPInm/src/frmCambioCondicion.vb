' A dialog that takes a date and a state code, and closes with OK only when both are filled and
' the state is found, so the caller can then read Fecha and Estado.
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.UI

Public Class frmCambioCondicion

#Region "Propiedades Públicas"

    Public ReadOnly Property Fecha() As Date
        Get
            ' Read this only after the dialog returns OK, because Accept has then confirmed that
            ' the date is non-empty.
            Return CDate(Me.ClbFecha.Value)
        End Get
    End Property

    Public ReadOnly Property Estado() As String
        Get
            Return CStr(Me.AdvEstado.Value)
        End Get
    End Property

#End Region


    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Length(Me.ClbFecha.Value) > 0 AndAlso Length(Me.AdvEstado.Value) > 0 Then
            ' A null or empty result means the state code is unknown, so the dialog stays open.
            Dim dt As DataTable = New Cyrinex.Expertis.Business.Negocio.EstadoAmortizacion().SelOnPrimaryKey(Me.AdvEstado.Value)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                ExpertisApp.GenerateMessage("No existe el estado introducido", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                ' Setting DialogResult closes a form shown modally. Each failed check leaves it
                ' unset so the user can correct the input.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        Else
            ExpertisApp.GenerateMessage("Datos incompletos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
