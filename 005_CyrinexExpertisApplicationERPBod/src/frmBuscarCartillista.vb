' Looks up a card holder from a harvest and a card number, and exposes the found IdCartillista
' through Cartillista and the outcome through Cancel. Accept filters BdgCartillistaVendimia and
' takes the first row. If no row matches, it shows a message, sets Cancel and closes.
Option Compare Text
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmBuscarCartillista
    Inherits FormBase

    Private mstrIdCartillista As String

    Public ReadOnly Property Cartillista() As String
        Get
            Return Me.mstrIdCartillista
        End Get
    End Property

    ''' <summary>
    ''' Only the Accept and Cancel buttons set this field.
    ''' </summary>
    Public Cancel As Boolean

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.Cancel = True
        Me.Close()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim BEcart As New BdgCartillistaVendimia
        Dim dt As DataTable
        Dim ft As New Filter

        ' The harvest is compared as a number, while the card number uses the filter's default
        ' type.
        ft.Add("Vendimia", FilterOperator.Equal, Me.FwiVendimia.Text, FilterType.Numeric)
        ft.Add("NCartilla", FilterOperator.Equal, Me.FwiNCartilla.Text)

        dt = BEcart.Filter(ft, Nothing, Nothing)


        If Not dt Is Nothing And dt.Rows.Count > 0 Then
            ' When several rows match, only the first one's IdCartillista is used.
            mstrIdCartillista = CStr(dt.Rows(0)("IdCartillista"))
        Else
            ExpertisApp.GenerateMessage("El registro no existe.")
            Me.Cancel = True
            Me.Close()
            Exit Sub
        End If

        Me.Cancel = False

        Me.Close()

    End Sub

End Class
