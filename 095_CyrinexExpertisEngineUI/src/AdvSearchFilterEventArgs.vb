''' -----------------------------------------------------------------------------
''' Project	 : Cyrinex.Expertis.Engine.UI
''' Class	 : AdvSearchFilterEventArgs
''' 
''' -----------------------------------------------------------------------------
Public Class AdvSearchFilterEventArgs
    Inherits System.EventArgs

    ''' <summary>
    ''' Filter can be replaced by a handler; it starts as the filter given to the constructor.
    ''' </summary>
    Private mFilter As Cyrinex.Expertis.Engine.Filter
    ''' <summary>
    ''' Starts False, so the predefined filter is not forced unless a handler asks for it.
    ''' </summary>
    Private mForcePredefinedFilter As Boolean

    ''' <summary>
    ''' Filtro que nos va a facilitar el Objeto de BL
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property Filter() As Cyrinex.Expertis.Engine.Filter
        Get
            Return mFilter
        End Get
        Set(ByVal Value As Cyrinex.Expertis.Engine.Filter)
            mFilter = Value
        End Set
    End Property

    ''' <summary>
    ''' Indica si tengo que forzar o no mandar el filtro-prefijado
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property ForcePredefinedFilter() As Boolean
        Get
            Return mForcePredefinedFilter
        End Get
        Set(ByVal Value As Boolean)
            mForcePredefinedFilter = Value
        End Set
    End Property

    ''' <summary>
    ''' Only Filter is set here; ForcePredefinedFilter keeps its default of False until a handler
    ''' changes it.
    ''' </summary>
    Public Sub New(ByVal Filter As Cyrinex.Expertis.Engine.Filter)
        Me.mFilter = Filter
    End Sub

End Class
