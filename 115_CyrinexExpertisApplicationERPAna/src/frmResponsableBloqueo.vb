' Dialog that copies an operator ID and description from its controls into private fields when
' accept is clicked, then closes with an OK result so the caller can read them through the
' read-only properties.
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Engine.UI

Public Class frmResponsableBloqueo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Atributos"
    Private mstrIDOperarioBloqueo As String
    Private mstrDescOperarioBloqueo As String
#End Region

#Region "Propiedades"
    Public ReadOnly Property IDOperarioBloqueo() As String
        Get
            Return Me.mstrIDOperarioBloqueo
        End Get
    End Property

    Public ReadOnly Property DescOperarioBloqueo() As String
        Get
            Return Me.mstrDescOperarioBloqueo
        End Get
    End Property
#End Region


#Region "Eventos del Formulario"

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        ' The fields are filled from the controls here, so callers should read the properties
        ' after an OK result.
        Me.mstrIDOperarioBloqueo = Me.FwiIDOperarioBloqueo.Text
        Me.mstrDescOperarioBloqueo = Me.txtDescOperario.Text

        ' On a form shown modally, setting DialogResult closes it and makes ShowDialog return OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

#End Region

End Class
