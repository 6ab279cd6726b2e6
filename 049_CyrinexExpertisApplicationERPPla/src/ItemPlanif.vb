''' <summary>
''' A piece of planned work on a worker's row of the planner (a job operation, a task or a
''' maintenance work order): its time on the calendar (the Item's StartDate/EndDate), the hours it
''' takes, whose it is and the window of the work it belongs to (FechaInicio/FechaFin). Saving sends
''' it as a dataTrabajosPlanificados (080); IndicePlanif keys it among the pending changes.
''' </summary>
Public Class ItemPlanif
    Inherits Item
    Implements IComparable

    ''' <summary>The kinds of planned work, as 080's dataTrabajosPlanificados.TipoPlanif numbers them.</summary>
    Public Enum TipoPlanif
        Trabajo = 0
        Tarea = 1
        OrdenTrabajo = 2
    End Enum

    Private Shared mUltimoIndice As Integer

    Public IndicePlanif As Integer
    Public IDOperarioPlan As Integer
    Public IDItem As Integer
    Public IDOperario As String
    Public IDOficio As String
    Public FechaInicio As Date
    Public FechaFin As Date
    Public HoraInicio As Date
    Public HorasAsignadas As Double
    Public HorasAsignar As Double
    Public Tipo As TipoPlanif
    Public Delete As Boolean
    Public IDObra As Object
    Public IDTrabajo As Object
    ''' <summary>1 for an item taken from the pending work's grids (the drop rules apply), 0 for one already on the planner.</summary>
    Public OrigenGrid As Integer

    ''' <summary>A planned item read from the planning (tbOperarioPlan): placed at its date for its hours.</summary>
    Public Sub New(ByVal IDOperarioPlan As Integer, ByVal IDItem As Integer, ByVal IDOperario As String, _
                   ByVal FechaInicio As Date, ByVal FechaFin As Date, ByVal HoraInicio As Date, ByVal Texto As String, _
                   ByVal IDOficio As String, ByVal HorasAsignadas As Double, ByVal Tipo As TipoPlanif)
        MyBase.New(FechaInicio, FechaFin, Texto)
        Me.IndicePlanif = NuevoIndice()
        Me.IDOperarioPlan = IDOperarioPlan
        Me.IDItem = IDItem
        Me.IDOperario = IDOperario
        Me.FechaInicio = FechaInicio
        Me.FechaFin = FechaFin
        Me.HoraInicio = HoraInicio
        Me.IDOficio = IDOficio
        Me.HorasAsignadas = HorasAsignadas
        Me.Tipo = Tipo
    End Sub

    ''' <summary>A new item taken from the pending work's grid (not planned yet: no IDOperarioPlan).</summary>
    Public Sub New(ByVal IDItem As Integer, ByVal IDOperario As String, ByVal FechaInicio As Date, ByVal FechaFin As Date, _
                   ByVal IDOficio As String, ByVal Tipo As TipoPlanif)
        MyBase.New(FechaInicio, FechaFin)
        Me.IndicePlanif = NuevoIndice()
        Me.OrigenGrid = 1
        Me.IDItem = IDItem
        Me.IDOperario = IDOperario
        Me.FechaInicio = FechaInicio
        Me.FechaFin = FechaFin
        Me.HoraInicio = FechaInicio
        Me.IDOficio = IDOficio
        Me.Tipo = Tipo
    End Sub

    Private Shared Function NuevoIndice() As Integer
        mUltimoIndice += 1
        Return mUltimoIndice
    End Function

    ''' <summary>The text the item shows.</summary>
    Public Property Texto() As String
        Get
            Return Me.Text
        End Get
        Set(ByVal value As String)
            Me.Text = value
        End Set
    End Property

    ''' <summary>Pending changes are saved in the order they were made.</summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        If obj Is Nothing Then Return 1
        Return Me.IndicePlanif.CompareTo(CType(obj, ItemPlanif).IndicePlanif)
    End Function

End Class
