''' <summary>The chain of planned pieces of one work order's planning, as TrabajoPlanif/TareaPlanif chain theirs.</summary>
Public Class OrdenTrabajoPlanif
    Private mNextTP As OrdenTrabajoPlanif
    Private mPreviousTP As OrdenTrabajoPlanif
    Public TPItems() As ItemOrdenTrabajoPlanif = New ItemOrdenTrabajoPlanif(-1) {}

    Public Sub New(ByVal IDOperarioPlan As Integer, ByVal IDMntoOTPrev As Integer, ByVal FechaInicio As Date, ByVal FechaFin As Date, _
                   ByVal HoraInicio As Date, ByVal Texto As String, ByVal IDOficio As String, ByVal HorasAsignadas As Double, ByVal IDOT As Object)
        MyBase.New()
        Me.AddItem(New ItemOrdenTrabajoPlanif(IDOperarioPlan, IDMntoOTPrev, FechaInicio, FechaFin, HoraInicio, Texto, IDOficio, HorasAsignadas, IDOT))
    End Sub

    Public Sub New(ByVal dr As DataRowView, ByVal HorasDisponibles As Double)
        MyBase.New()
        Me.AddItem(New ItemOrdenTrabajoPlanif(dr, HorasDisponibles))
    End Sub

    Public Sub AddItem(ByVal objTPItems As ItemOrdenTrabajoPlanif)
        If TPItems.Length > 0 Then
            TPItems(TPItems.Length - 1).SetNext(objTPItems)
            ReDim Preserve TPItems(TPItems.Length)
        Else
            ReDim TPItems(0)
        End If
        TPItems(TPItems.Length - 1) = objTPItems
        TPItems(TPItems.Length - 1).MyTP = Me
    End Sub

    Public Property NextTP() As OrdenTrabajoPlanif
        Get
            Return Me.mNextTP
        End Get
        Set(ByVal Value As OrdenTrabajoPlanif)
            Me.mNextTP = Value
            Value.mPreviousTP = Me
            Me.TPItems(Me.TPItems.Length - 1).SetNext(Value.TPItems(0))
        End Set
    End Property

    Public Property PreviousTP() As OrdenTrabajoPlanif
        Get
            Return Me.mPreviousTP
        End Get
        Set(ByVal Value As OrdenTrabajoPlanif)
            Me.mPreviousTP = Value
            Value.mNextTP = Me
            Value.TPItems(Value.TPItems.Length - 1).SetNext(Me.TPItems(0))
        End Set
    End Property
End Class
