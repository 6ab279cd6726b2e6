''' <summary>
''' A query screen whose grid names no entity or view of its own queries through the screen's
''' (designers that set them on the screen only, 056's CIAjustarCobros and CIAjustarPagos): the
''' screen's entity and view are handed to such a grid when they are set.
''' </summary>
Partial Public Class CIMnto

    <System.ComponentModel.Category("Expertis")> _
    Public Shadows Property ViewName() As String
        Get
            Return MyBase.ViewName
        End Get
        Set(ByVal Value As String)
            MyBase.ViewName = Value
            If Not Grid Is Nothing AndAlso String.IsNullOrEmpty(Grid.ViewName) AndAlso String.IsNullOrEmpty(Grid.EntityName) AndAlso Not String.IsNullOrEmpty(Value) Then
                Grid.EntityName = Me.EntityName
                Grid.ViewName = Value
            End If
        End Set
    End Property

End Class
