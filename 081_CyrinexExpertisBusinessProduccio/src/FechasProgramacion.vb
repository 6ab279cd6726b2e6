' Holds a start and end date as public fields, and is marked serializable so both travel together.
Option Explicit On
Option Strict On


<Serializable()> _
Public Class FechasProgramacion
    Public FechaInicioProg As Date
    Public FechaFinProg As Date
End Class
