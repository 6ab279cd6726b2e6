''' <summary>
''' Describes one planning entry passed to UpdatePlanificador: a work, task or work order given to
''' an operator for a date and a number of hours. The three reference fields start at -1, meaning
''' not set. The constructor fills only the field chosen by Tipo, so Tipo Tarea with ID 57 sets
''' IDTarea to 57.
''' </summary>
<Serializable()> Public Class dataTrabajosPlanificados
    Public IDOperarioPlan As Integer
    Public IDTrabajoOpe As Integer = -1
    Public IDTarea As Integer = -1
    Public IDMntoOTPrev As Integer = -1
    Public Fecha As DateTime
    Public Hora As DateTime
    Public Horas As Double
    Public Asignado As Boolean
    Public Delete As Boolean = False
    Public IDOperario As String
    Public Tipo As TipoPlanif

    Public Enum TipoPlanif
        Trabajo = 0
        Tarea = 1
        OrdenTrabajo = 2
    End Enum

    Public Sub New(ByVal IDOperarioPlan As Integer, ByVal Tipo As TipoPlanif, ByVal ID As Integer, _
    ByVal Fecha As DateTime, ByVal Horas As Double, ByVal IDOperario As String)
        Me.IDOperarioPlan = IDOperarioPlan
        Me.Tipo = Tipo
        Select Case Tipo
            Case TipoPlanif.Trabajo
                Me.IDTrabajoOpe = ID
            Case TipoPlanif.Tarea
                Me.IDTarea = ID
            Case TipoPlanif.OrdenTrabajo
                Me.IDMntoOTPrev = ID
        End Select
        Me.Fecha = Fecha
        ' Hora receives the same value as Fecha, so the time of day travels in both fields.
        Me.Hora = Fecha
        Me.Horas = Horas
        Me.IDOperario = IDOperario
    End Sub

End Class
