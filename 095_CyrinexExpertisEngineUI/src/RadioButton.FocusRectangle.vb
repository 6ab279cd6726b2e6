Partial Public Class RadioButton

    Private mShowFocusRectangle As Boolean = True

    ''' <summary>Whether the button draws its focus rectangle when focused (the offers' mailing dialog turns it off).</summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property ShowFocusRectangle() As Boolean
        Get
            Return mShowFocusRectangle
        End Get
        Set(ByVal value As Boolean)
            mShowFocusRectangle = value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides ReadOnly Property ShowFocusCues() As Boolean
        Get
            Return mShowFocusRectangle AndAlso MyBase.ShowFocusCues
        End Get
    End Property

End Class
