' Option Compare Text makes the IDLista match below case-insensitive. After each navigation, the
' grid first hides its PermiteAgregar and FactorMovimiento columns and shows them again only for
' the ADSITIMO list.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.BodegaSilicie
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DD

Namespace Global.Cyrinex.Expertis.Application.ERP.BodegaSilicie
Public Class MntoListaCodigos

#Region " Código generado por el Diseñador de Windows Forms "


#End Region

    Protected Overridable Sub MntoListaCodigos_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        LoadColumnasGrid()
    End Sub

    Protected Overridable Sub LoadColumnasGrid()
        ' With no current row, nothing changes and the columns keep their earlier visibility.
        If (Not Me.CurrentRow Is Nothing) Then
            If Me.grdCodigos.Columns.Contains("PermiteAgregar") Then
                Me.grdCodigos.Columns("PermiteAgregar").Visible = False
            End If
            If Me.grdCodigos.Columns.Contains("FactorMovimiento") Then
                Me.grdCodigos.Columns("FactorMovimiento").Visible = False
            End If
            ' Columns are hidden before this check, so moving from ADSITIMO to another list hides
            ' them again. Because of Option Compare Text, "adsitimo" would also match.
            Select Case CurrentRow("IDLista")
                Case "ADSITIMO"
                    If Me.grdCodigos.Columns.Contains("PermiteAgregar") Then
                        Me.grdCodigos.Columns("PermiteAgregar").Visible = True
                    End If
                    If Me.grdCodigos.Columns.Contains("FactorMovimiento") Then
                        Me.grdCodigos.Columns("FactorMovimiento").Visible = True
                    End If
                Case Else
            End Select

        End If
    End Sub

End Class
End Namespace
