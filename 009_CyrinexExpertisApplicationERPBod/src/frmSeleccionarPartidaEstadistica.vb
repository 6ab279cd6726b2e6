' Dialog that lets the user pick a value in AdvIDPartidaEstadistica and, on Accept, copies a
' non-empty value into IDPartidaEstadistica before closing with OK, so the caller reads the
' property after the dialog returns OK.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmSeleccionarPartidaEstadistica

#Region " Propiedades "

    Protected mIDPartidaEstadistica As String

    Public Property IDPartidaEstadistica() As String
        Get
            Return mIDPartidaEstadistica
        End Get
        Set(ByVal Value As String)
            mIDPartidaEstadistica = Value
        End Set
    End Property
#End Region

#Region " Inicialización "

#End Region

#Region " Main "

    Protected Overridable Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        ' An empty value keeps the dialog open with a message and leaves mIDPartidaEstadistica
        ' unchanged.
        If Length(AdvIDPartidaEstadistica.Value) > 0 Then
            mIDPartidaEstadistica = AdvIDPartidaEstadistica.Value
            Me.DialogResult = DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("Debe indicar una Partida.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If

    End Sub

    Protected Overridable Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        ' Cancel leaves mIDPartidaEstadistica unchanged.
        Me.DialogResult = DialogResult.Cancel

    End Sub

#End Region

#Region " Eventos "

#End Region

End Class
