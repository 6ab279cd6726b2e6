' Dialog that asks for an article and a warehouse. On load the warehouse box is pre-filled with
' the default warehouse from Parametro. Accept checks that both boxes are filled in, copies them
' into the Articulo and Almacen properties for the caller to read, and closes the form. Cancel
' closes without touching those properties.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business.General

Public Class frmArticuloAlmacen

#Region " Variables privadas "

    Private mArticulo As String
    Private mAlmacen As String

#End Region

#Region " Propiedades publicas "

    Public Property Articulo() As String
        Get
            Return mArticulo
        End Get
        Set(ByVal Value As String)
            mArticulo = Value
        End Set
    End Property

    Public Property Almacen() As String
        Get
            Return mAlmacen
        End Get
        Set(ByVal Value As String)
            mAlmacen = Value
        End Set
    End Property

#End Region

    Private Sub frmArticuloAlmacen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        advAlmacen.Text = New Parametro().AlmacenPredeterminado()
    End Sub
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If Length(advAlmacen.Text) <= 0 OrElse Length(advArticulo.Text) <= 0 Then
            ExpertisApp.GenerateMessage("Introduzca los valores de artículo y almacen.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            ' Clearing DialogResult keeps the dialog open after the message, so the user can
            ' complete the missing value.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            Exit Sub
        End If
        ' The properties are assigned only here, after validation, so they keep their previous
        ' values when the dialog is cancelled.
        Almacen = advAlmacen.Text
        Articulo = advArticulo.Text
        Me.Close()
    End Sub

    Private Sub advArticulo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advArticulo.SetPredefinedFilter
        ' Limits the article search to records whose Precinta field is True.
        e.Filter.Add("Precinta", True)
    End Sub

End Class
