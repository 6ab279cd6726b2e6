''' <summary>
''' A working period of a centre: from FechaInicio to FechaFin (date and hour), with the factor its
''' load runs at (load seconds per calendar second: 2 does an hour of load in half an hour).
''' </summary>
Public Class Periodo
    Public FechaInicio As Date
    Public FechaFin As Date
    Public Factor As Double

    Public Sub New(ByVal FechaInicio As Date, ByVal FechaFin As Date, ByVal Factor As Double)
        Me.FechaInicio = FechaInicio
        Me.FechaFin = FechaFin
        Me.Factor = Factor
    End Sub
End Class

''' <summary>
''' The working periods of one centre, read from its calendar as they are asked for and kept: each
''' working day of tbCalendarioCentro (TipoDia 0) gives one period per line of its shift
''' (tbTipoTurnoLinea, from Inicio to Fin, a line ending at or before its start running into the next
''' day) at the day's factor (Factor, 1 when empty). FactorAfectaPreparacion is the centre's
''' (tbMaestroCentro): whether the factor speeds up the preparation too.
''' </summary>
Public Class CacheCalendarioCentro

    ''' <summary>How far (days) SiguientePeriodo looks ahead for a working period before it gives up.</summary>
    Private Const cnDiasBusqueda As Integer = 730
    ''' <summary>The days read from the calendar at once when SiguientePeriodo runs past what is read.</summary>
    Private Const cnDiasBloque As Integer = 60

    Private mIDCentro As String
    Private mFactorAfectaPreparacion As Boolean
    Private mPeriodos As New List(Of Periodo)
    Private mDesde As Date = Date.MaxValue
    Private mHasta As Date = Date.MinValue

    Public Sub New(ByVal IDCentro As String)
        mIDCentro = IDCentro
        Dim dt As DataTable = New Negocio.Centro().SelOnPrimaryKey(IDCentro)
        If dt.Rows.Count > 0 AndAlso dt.Columns.Contains("FactorAfectaPreparacion") Then
            mFactorAfectaPreparacion = CBool(Nz(dt.Rows(0)("FactorAfectaPreparacion"), False))
        End If
    End Sub

    Public ReadOnly Property IDCentro() As String
        Get
            Return mIDCentro
        End Get
    End Property

    Public ReadOnly Property FactorAfectaPreparacion() As Boolean
        Get
            Return mFactorAfectaPreparacion
        End Get
    End Property

    ''' <summary>Reads the periods of the days from Desde to Hasta (both included) that are not read yet.</summary>
    Public Sub RellenarIntervalo(ByVal Desde As Date, ByVal Hasta As Date)
        Desde = Desde.Date
        Hasta = Hasta.Date
        If mDesde <= mHasta AndAlso Desde >= mDesde AndAlso Hasta <= mHasta Then Exit Sub
        If mDesde > mHasta Then
            Leer(Desde, Hasta)
            mDesde = Desde
            mHasta = Hasta
        Else
            If Desde < mDesde Then
                Leer(Desde, mDesde.AddDays(-1))
                mDesde = Desde
            End If
            If Hasta > mHasta Then
                Leer(mHasta.AddDays(1), Hasta)
                mHasta = Hasta
            End If
        End If
        mPeriodos.Sort(Function(a As Periodo, b As Periodo) a.FechaInicio.CompareTo(b.FechaInicio))
    End Sub

    Private Sub Leer(ByVal Desde As Date, ByVal Hasta As Date)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCentro", mIDCentro))
        f.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, Desde))
        f.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, Hasta))
        f.Add(New NumberFilterItem("TipoDia", 0))
        Dim dtDias As DataTable = AdminData.GetData("tbCalendarioCentro", f, Nothing, "Fecha")
        Dim turnos As New Dictionary(Of String, DataTable)(StringComparer.OrdinalIgnoreCase)
        For Each dia As DataRow In dtDias.Rows
            If Length(dia("IDTipoTurno")) = 0 Then Continue For
            Dim idTurno As String = dia("IDTipoTurno") & String.Empty
            If Not turnos.ContainsKey(idTurno) Then
                turnos(idTurno) = New TipoTurnoLinea().Filter(New StringFilterItem("IDTipoTurno", idTurno), "Inicio")
            End If
            Dim fecha As Date = CDate(dia("Fecha")).Date
            Dim factor As Double = 1
            If dtDias.Columns.Contains("Factor") AndAlso Length(dia("Factor")) > 0 Then factor = CDbl(dia("Factor"))
            For Each linea As DataRow In turnos(idTurno).Rows
                Dim inicio As Date = fecha.Add(CDate(linea("Inicio")).TimeOfDay)
                Dim fin As Date = fecha.Add(CDate(linea("Fin")).TimeOfDay)
                If fin <= inicio Then fin = fin.AddDays(1)
                mPeriodos.Add(New Periodo(inicio, fin, factor))
            Next
        Next
    End Sub

    ''' <summary>The periods read that run (even in part) between Desde and Hasta, in order.</summary>
    Public Function Seleccionar(ByVal Desde As Date, ByVal Hasta As Date) As List(Of Periodo)
        Return mPeriodos.Where(Function(p) p.FechaFin > Desde AndAlso p.FechaInicio <= Hasta).ToList()
    End Function

    ''' <summary>
    ''' The first period that still runs after Fecha (it may have begun before it), reading the
    ''' calendar further as needed; Nothing when the centre has no working period in the next two years.
    ''' </summary>
    Public Function SiguientePeriodo(ByVal Fecha As Date) As Periodo
        Dim limite As Date = Fecha.Date.AddDays(cnDiasBusqueda)
        If mDesde > mHasta OrElse Fecha.Date < mDesde Then RellenarIntervalo(Fecha.Date, Fecha.Date.AddDays(cnDiasBloque))
        Do
            For Each p As Periodo In mPeriodos
                If p.FechaFin > Fecha Then Return p
            Next
            If mHasta >= limite Then Return Nothing
            RellenarIntervalo(mDesde, mHasta.AddDays(cnDiasBloque))
        Loop
    End Function

End Class
