''' -----------------------------------------------------------------------------
''' Project	 : Cyrinex.Expertis.Engine.UI
''' Class	 : AdvSearchSelectionChangedEventArgs
''' 
''' -----------------------------------------------------------------------------
Public Class AdvSearchSelectionChangedEventArgs
    Inherits System.EventArgs

    Private mSelected As DataTable


    Public Property Selected() As DataTable
        Get
            Return mSelected
        End Get
        Set(ByVal Value As DataTable)
            mSelected = Value
        End Set
    End Property

    ''' <summary>
    ''' Keeps a reference to the table passed in, so handlers read the same DataTable object the
    ''' sender supplied.
    ''' </summary>
    Public Sub New(ByVal Selected As DataTable)
        mSelected = Selected
    End Sub

End Class
