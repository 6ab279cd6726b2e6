''' <summary>
''' Informacion del tag de la columna de Check del Grid
''' </summary>
''' <remarks></remarks>
Public Class GridColumnTag

    ''' <summary>
    ''' Defaults to False, so a column with a new tag is not treated as a check column.
    ''' </summary>
    Private mIsCheckField As Boolean
    Public Property IsCheckField() As Boolean
        Get
            Return Me.mIsCheckField
        End Get
        Set(ByVal value As Boolean)
            Me.mIsCheckField = value
        End Set
    End Property

End Class
