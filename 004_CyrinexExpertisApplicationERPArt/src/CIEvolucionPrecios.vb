' Form that shows a grid for the entity and view given in its opening parameters, limited to one
' article. Load stores the article ID from those parameters, and each query then filters on it.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosNegocio
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
#End Region

Public Class CIEvolucionPrecios
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    Private mstrIDArticulo As String

#Region " CIMntoBase "

    Private Sub CIEvolucionPrecios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ht As Hashtable

        ' Parameters are read only at run time, since the designer has none.
        If Not Me.DesignMode Then
            ht = Me.Params
            If Not IsNothing(ht) Then
                Me.EntityName = CStr(ht("EntityName"))
                Me.ViewName = CStr(ht("ViewName"))
                Me.Grid.EntityName = CStr(ht("EntityName"))
                Me.Grid.ViewName = CStr(ht("ViewName"))
                ' Appending String.Empty turns a missing key into an empty string.
                mstrIDArticulo = ht.Item("IDArticulo") & String.Empty
                Me.CIPrimaryObject = Me.Grid
            End If

        End If
    End Sub

#End Region

    Private Sub CIEvolucionPrecios_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' Uses the article ID stored during Load.
        e.Filter.Add("IDArticulo", FilterOperator.Equal, mstrIDArticulo, FilterType.String)
    End Sub

End Class
