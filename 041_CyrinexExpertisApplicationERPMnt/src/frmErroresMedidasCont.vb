Option Compare Text

''' <summary>
''' The counters whose readings could not be updated (CIContMedida): one row each, with its counter
''' (Contador) and the reason (MsgError).
''' </summary>
Public Class frmErroresMedidasCont

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>The errors shown, set by the caller before showing the dialog.</summary>
    Public Property DataSource() As DataTable
        Get
            Return TryCast(Me.GridErrores.DataSource, DataTable)
        End Get
        Set(ByVal value As DataTable)
            Me.GridErrores.DataSource = value
        End Set
    End Property

End Class
