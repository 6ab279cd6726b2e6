' Schedules orders onto the work-centre rows of a CFControl with finite capacity: each order's
' operations are placed around one critical operation, earlier ones backward and later ones
' forward, following overlap rules and each centre's working calendar. OPT keeps one Lapses list
' of booked intervals per programmable row, plus a table from each MyItem to its Lapse, so an
' item's booking can be withdrawn and re-added whenever it moves. ProgramarOF and ProgramarPedido
' drive ProgramarOperacion, which searches those bookings for a free gap. The shared calendar
' routines turn a load in seconds into dates by walking calendar periods scaled by their factor.
' Bookings that EstablecerUbicacionesProgramadas makes for finished items are avoided only by
' placements made after it runs, and Option Compare Text makes the string comparisons below ignore
' case.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum


''' <summary>
''' Load of one item, split into execution and preparation, in the seconds that CalculateEndDate
''' consumes; the sum sets EndDate and preparation alone sets ShadowEndDate.
''' </summary>
Public Structure Carga
    Public CargaEjecucion As Int32
    Public CargaPreparacion As Int32
End Structure


''' <summary>
''' The three GetCritica overloads, CalculateDateSolape, CheckOperaciones and ProgramarOperacion are
''' called in a fixed order by ProgramarOF and ProgramarPedido, and every placement goes through the
''' per-row booking lists.
''' </summary>
Public Class OPT

    ''' <summary>
    ''' Supplies the rows, each cast to Centro, whose indexes match MyItem.GetRowIndex; items are
    ''' also moved here once an order is placed.
    ''' </summary>
    Private CFVisor As CFControl
    ''' <summary>
    ''' One Lapses of booked intervals per row index, filled only for rows that ISProgramable
    ''' accepts.
    ''' </summary>
    Private arCentrosProgramables() As Lapses
    Private mConfig As OPTConfig
    ''' <summary>
    ''' Set of IDOrden values of orders already scheduled; the values are Nothing and only the keys
    ''' matter.
    ''' </summary>
    Private htOFsProgs As New Hashtable


    ''' <summary>
    ''' Maps each MyItem to the single Lapse object that represents its booking, so repeated
    ''' placements update that object instead of creating new ones.
    ''' </summary>
    Private htItemProgs As New Hashtable

    Public Sub New(ByVal config As OPTConfig, ByVal CFVisor As CFControl)
        mConfig = config
        Me.CFVisor = CFVisor
        ' The array is sized to the row count at construction, so every later GetRowIndex must
        ' fall within that count.
        If arCentrosProgramables Is Nothing Then
            ReDim arCentrosProgramables(CFVisor.Rows.Length - 1)
            Dim iCentro As Integer
            For iCentro = 0 To arCentrosProgramables.Length - 1
                arCentrosProgramables(iCentro) = New Lapses
            Next
        End If

    End Sub

    ''' <summary>
    ''' Removes the item's booking from its row but keeps the table entry, so AddProgItem can reuse
    ''' the same Lapse with new dates.
    ''' </summary>
    Private Sub DeleteProgItem(ByVal oMyItem As MyItem)
        Dim oLap As Lapse = CType(Me.htItemProgs(oMyItem), Lapse)
        If Not oLap Is Nothing Then
            arCentrosProgramables(oMyItem.GetRowIndex).Delete(oLap)
        End If
    End Sub

    ''' <summary>
    ''' Creates the item's Lapse on first use, or refreshes its dates, and then adds it to the row's
    ''' list. ProgramarOperacion always calls DeleteProgItem first, so on that path the Lapse is in
    ''' the list at most once.
    ''' </summary>
    Private Sub AddProgItem(ByVal oMyItem As MyItem)
        Dim oLap As Lapse = CType(Me.htItemProgs(oMyItem), Lapse)
        If oLap Is Nothing Then
            oLap = New Lapse(oMyItem.StartDate, oMyItem.EndDate)
            htItemProgs.Add(oMyItem, oLap)
        Else
            oLap.StartDate = oMyItem.StartDate
            oLap.EndDate = oMyItem.EndDate
        End If
        arCentrosProgramables(oMyItem.GetRowIndex).Add(oLap)
    End Sub

    ''' <summary>
    ''' Books finished items so that later placements leave their time free. For each operation only
    ''' the first finished item on a programmable row is booked, because of the Exit For.
    ''' </summary>
    Public Sub EstablecerUbicacionesProgramadas(ByVal arOFs() As O_F)
        Dim oOf As O_F
        Dim oOp As OP
        Dim iT As Integer

        For Each oOf In arOFs
            For Each oOp In oOf
                For iT = 0 To oOp.MyItems.Length - 1
                    If oOp.MyItems(iT).Estado = enumofEstado.enumofTerminado AndAlso Me.ISProgramable(oOp.MyItems(iT).GetRowIndex) Then
                        'programado
                        AddProgItem(oOp.MyItems(iT))
                        Exit For
                    End If
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Schedules one order after its predecessor orders. It clears the items, places the critical
    ''' operation at an estimated date, then runs a backward pass and a forward pass with overlap
    ''' checks, optionally pulls earlier operations toward the last one, and finally stores the
    ''' dates and moves the items in the visor.
    ''' </summary>
    Public Sub ProgramarOF(ByVal oOF As O_F)
        ' The ID is added only at the very end, so an order reached again through several
        ' successors is scheduled just once.
        If htOFsProgs.Contains(oOF.IDOrden) Then Return

        Dim FechaFinOpt As Date
        Dim FechaIniOpt As Date = oOF.FechaInicio
        ' The start is clamped to the program start; an order starting on the 1st with
        ' FechaInicioProg on the 5th begins its search on the 5th.
        If FechaIniOpt < mConfig.FechaInicioProg Then FechaIniOpt = mConfig.FechaInicioProg
        Dim opCritica As OP
        Dim opPrev As OP
        Dim opNext As OP
        Dim opAnt As OP
        Dim CurrFecha As Date
        Dim iT As Integer

        ' Predecessor orders are scheduled recursively first, and the start is pushed to the
        ' latest FechaFinProg among them.
        If Not oOF.OFSAnteriores Is Nothing Then
            Dim oOfAnterior As O_F
            For Each oOfAnterior In oOF.OFSAnteriores
                If Not htOFsProgs.Contains(oOfAnterior.IDOrden) Then
                    Me.ProgramarOF(oOfAnterior)
                End If
                If FechaIniOpt < oOfAnterior.FechaFinProg Then FechaIniOpt = oOfAnterior.FechaFinProg
            Next
        End If

        ' Every item of every operation is taken out of its Items collection before rescheduling;
        ' MoveItem puts them back once the dates are final.
        opAnt = oOF.FirstOP
        Do While Not opAnt Is Nothing
            For iT = 0 To opAnt.MyItems.Length - 1
                opAnt.MyItems(iT).Items.Delete(opAnt.MyItems(iT))
            Next
            opAnt = opAnt.NextOp
        Loop

        FechaFinOpt = FechaIniOpt
        ' GetCritica advances FechaFinOpt ByRef past the durations of the operations that come
        ' before the critical one, giving the critical operation an estimated start.
        opCritica = Me.GetCritica(oOF, FechaFinOpt, mConfig)
        ' Doble tries to fit the critical operation forward from the estimate and falls back to
        ' ending it at that date.
        ProgramarOperacion(opCritica, FechaFinOpt, DireccionProgramacion.Doble)
        opPrev = opCritica.PreviousOp
        CurrFecha = opCritica.StartDate
        'chequeamos las anteriores
        Do While Not opPrev Is Nothing
            ' Each previous operation must end by the date the next one allows given the overlap;
            ' CheckOperaciones then re-places the next operation if the previous one still ends
            ' after it.
            CurrFecha = Me.CalculateDateSolape(opPrev.NextOp, opPrev, DireccionProgramacion.Atras)
            ProgramarOperacion(opPrev, CurrFecha, DireccionProgramacion.Atras)
            CheckOperaciones(opPrev.NextOp, opPrev)
            CurrFecha = opPrev.StartDate
            opPrev = opPrev.PreviousOp
        Loop
        'chequeamos si no está adelantando hasta el primer recurso requerido
        If mConfig.AdelantarOF = False And mConfig.FechaInicioProg < oOF.FechaInicio Then
            'no adelantar la primera OP si el centro coincide con la inicial de la OP
            If CurrFecha < oOF.FechaInicio Then
                ' FechaIniOpt may already be later because of predecessor orders, so it is only
                ' raised, never lowered.
                If FechaIniOpt < oOF.FechaInicio Then FechaIniOpt = oOF.FechaInicio
                'ponemos el activo delantero en la fecha de inicio mas temprana permitida
                opCritica = oOF.FirstOP
                ProgramarOperacion(opCritica, FechaIniOpt, DireccionProgramacion.Adelante)
            End If
        Else
            ' Otherwise, only a backward pass that crossed the program start is redone forward
            ' from the first operation.
            If CurrFecha < mConfig.FechaInicioProg Then
                'ponemos el activo delantero en la fecha de inicio mas temprana permitida
                opCritica = oOF.FirstOP
                ProgramarOperacion(opCritica, FechaIniOpt, DireccionProgramacion.Adelante)
            End If
        End If
        opNext = opCritica.NextOp
        opAnt = opCritica
        'chequeamos las posteriores
        Do While Not opNext Is Nothing
            'cuando permitimos solapes entre varias máquinas antes de terminar las anteriores
            'hay que chequear cuando se pueden empezar las operaciones
            FechaFinOpt = Me.CalculateDateSolape(opNext, opNext.PreviousOp, DireccionProgramacion.Adelante)
            'cuando todos los componentes anteriores estan programados 
            ProgramarOperacion(opNext, FechaFinOpt, DireccionProgramacion.Adelante)
            ' If the previous operation ends after the earliest end among this operation's items,
            ' this operation is placed again, backward from the previous operation's end.
            CheckOperaciones(opNext, opNext.PreviousOp)
            ' Kept in step with the loop; the next iteration computes its date afresh from
            ' CalculateDateSolape.
            FechaFinOpt = opNext.EndDate
            opAnt = opNext
            opNext = opNext.NextOp
        Loop
        ' Optionally runs a second backward pass from the last operation, so earlier operations
        ' end as close as the overlap rules allow to the work that follows them.
        If mConfig.AcercarAUltima Then
            opPrev = opAnt.PreviousOp
            CurrFecha = opAnt.StartDate
            Dim oMyComparer As New MyComparer
            Do While Not opPrev Is Nothing
                ' The items are sorted with MyComparer before placement, so the order in which
                ' ProgramarOperacion books them follows that comparer.
                System.Array.Sort(opPrev.MyItems, oMyComparer)
                CurrFecha = Me.CalculateDateSolape(opPrev.NextOp, opPrev, DireccionProgramacion.Atras)
                ProgramarOperacion(opPrev, CurrFecha, DireccionProgramacion.Atras)
                CheckOperaciones(opPrev.NextOp, opPrev)
                opPrev = opPrev.PreviousOp
            Loop
        End If
        ' FechaFinProg is what successor orders read at the predecessor check above, so it must be
        ' set before this order is marked as done.
        oOF.FechaIniProg = oOF.FirstOP.StartDate
        oOF.FechaFinProg = opAnt.EndDate
        Dim iItem As Integer
        Dim oOp As OP
        For Each oOp In oOF
            For iItem = 0 To oOp.MyItems.Length - 1
                ' Each item is moved to the visor row given by its own row index after all
                ' operations have their final dates.
                Me.CFVisor.MoveItem(oOp.MyItems(iItem).GetRowIndex, oOp.MyItems(iItem))
            Next
        Next
        htOFsProgs.Add(oOF.IDOrden, Nothing)
    End Sub

    ''' <summary>
    ''' Works like ProgramarOF for a Pedido, except that there are no predecessor orders, no guard
    ''' against repeat scheduling, and no resulting dates stored on the Pedido.
    ''' </summary>
    Public Sub ProgramarPedido(ByVal oPedido As Pedido)
        Dim FechaFinOpt As Date
        Dim FechaIniOpt As Date = oPedido.FechaInicio
        If FechaIniOpt < mConfig.FechaInicioProg Then FechaIniOpt = mConfig.FechaInicioProg
        Dim opCritica As OP
        Dim opPrev As OP
        Dim opNext As OP
        Dim opAnt As OP
        Dim CurrFecha As Date
        Dim iT As Integer

        opAnt = oPedido.FirstOP
        Do While Not opAnt Is Nothing
            For iT = 0 To opAnt.MyItems.Length - 1
                opAnt.MyItems(iT).Items.Delete(opAnt.MyItems(iT))
            Next
            opAnt = opAnt.NextOp
        Loop

        FechaFinOpt = FechaIniOpt
        opCritica = Me.GetCritica(oPedido, FechaFinOpt, mConfig)
        ProgramarOperacion(opCritica, FechaFinOpt, DireccionProgramacion.Doble)
        opPrev = opCritica.PreviousOp
        CurrFecha = opCritica.StartDate
        'chequeamos las anteriores
        Do While Not opPrev Is Nothing
            CurrFecha = Me.CalculateDateSolape(opPrev.NextOp, opPrev, DireccionProgramacion.Atras)
            ProgramarOperacion(opPrev, CurrFecha, DireccionProgramacion.Atras)
            CheckOperaciones(opPrev.NextOp, opPrev)
            CurrFecha = opPrev.StartDate
            opPrev = opPrev.PreviousOp
        Loop
        'chequeamos si no está adelantando hasta el primer recurso requerido
        If mConfig.AdelantarOF = False And mConfig.FechaInicioProg < oPedido.FechaInicio Then
            'no adelantar la primera OP si el centro coincide con la inicial de la OP
            If CurrFecha < oPedido.FechaInicio Then
                If FechaIniOpt < oPedido.FechaInicio Then FechaIniOpt = oPedido.FechaInicio
                'ponemos el activo delantero en la fecha de inicio mas temprana permitida
                opCritica = oPedido.FirstOP
                ProgramarOperacion(opCritica, FechaIniOpt, DireccionProgramacion.Adelante)
            End If
        Else
            If CurrFecha < mConfig.FechaInicioProg Then
                'ponemos el activo delantero en la fecha de inicio mas temprana permitida
                opCritica = oPedido.FirstOP
                ProgramarOperacion(opCritica, FechaIniOpt, DireccionProgramacion.Adelante)
            End If
        End If
        opNext = opCritica.NextOp
        opAnt = opCritica
        'chequeamos las posteriores
        Do While Not opNext Is Nothing
            'cuando permitimos solapes entre varias máquinas antes de terminar las anteriores
            'hay que chequear cuando se pueden empezar las operaciones
            FechaFinOpt = Me.CalculateDateSolape(opNext, opNext.PreviousOp, DireccionProgramacion.Adelante)
            'cuando todos los componentes anteriores estan programados 
            ProgramarOperacion(opNext, FechaFinOpt, DireccionProgramacion.Adelante)
            CheckOperaciones(opNext, opNext.PreviousOp)
            FechaFinOpt = opNext.EndDate
            opAnt = opNext
            opNext = opNext.NextOp
        Loop

        If mConfig.AcercarAUltima Then
            opPrev = opAnt.PreviousOp
            CurrFecha = opAnt.StartDate
            Dim oMyComparer As New MyComparer
            Do While Not opPrev Is Nothing
                System.Array.Sort(opPrev.MyItems, oMyComparer)
                CurrFecha = Me.CalculateDateSolape(opPrev.NextOp, opPrev, DireccionProgramacion.Atras)
                ProgramarOperacion(opPrev, CurrFecha, DireccionProgramacion.Atras)
                CheckOperaciones(opPrev.NextOp, opPrev)
                opPrev = opPrev.PreviousOp
            Loop
        End If
        Dim iItem As Integer
        Dim oOp As OP
        For Each oOp In oPedido
            For iItem = 0 To oOp.MyItems.Length - 1
                Me.CFVisor.MoveItem(oOp.MyItems(iItem).GetRowIndex, oOp.MyItems(iItem))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Finds the earliest EndDate among oOp's items, finished items included, and if oOpSolapada
    ''' ends later than that, re-places the whole of oOp backward from oOpSolapada's end. It reads
    ''' MyItems(0), so oOp needs at least one item.
    ''' </summary>
    Private Sub CheckOperaciones(ByVal oOp As OP, ByVal oOpSolapada As OP)
        Dim oMyItemMax As MyItem = oOp.MyItems(0)
        Dim LastDateAcabado As Date = oOp.MyItems(0).EndDate
        Dim ic As Integer
        If oOp.MyItems.Length > 1 Then
            For ic = 0 To oOp.MyItems.Length - 1
                If oOp.MyItems(ic).EndDate < LastDateAcabado Then
                    LastDateAcabado = oOp.MyItems(ic).EndDate
                    oMyItemMax = oOp.MyItems(ic)
                End If
            Next
        End If

        If oOpSolapada.EndDate > LastDateAcabado Then
            ProgramarOperacion(oOp, oOpSolapada.EndDate, DireccionProgramacion.Atras)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Gives the date that links two consecutive operations. Going forward it is the earliest start
    ''' of oOp, and going backward it is the end allowed for oOpSolapada, based on the overlap
    ''' settings of the latest-ending item of oOpSolapada.
    ''' </summary>
    Public Function CalculateDateSolape(ByVal oOp As OP, ByVal oOpSolapada As OP, ByVal Direccion As DireccionProgramacion) As Date
        Dim LastDateAcabado As Date
        Dim oMyItemMax As MyItem
        Dim oMyItemMin As MyItem
        Dim SolapeSegundos As Double = 0
        Dim SolapeTiempo As Double = 0

        oMyItemMax = oOpSolapada.MyItems(0)
        ' With no overlap, the forward result is simply the latest end among oOpSolapada's items.
        CalculateDateSolape = oMyItemMax.EndDate
        Dim ic As Integer
        If oOpSolapada.MyItems.Length > 1 Then
            'buscamos la última fecha
            LastDateAcabado = oOpSolapada.MyItems(0).EndDate
            For ic = 0 To oOpSolapada.MyItems.Length - 1
                If oOpSolapada.MyItems(ic).EndDate > LastDateAcabado Then
                    LastDateAcabado = oOpSolapada.MyItems(ic).EndDate
                    oMyItemMax = oOpSolapada.MyItems(ic)
                End If
            Next
            CalculateDateSolape = LastDateAcabado
        End If

        oMyItemMin = oOp.MyItems(0)
        If oOp.MyItems.Length > 1 Then
            'buscamos la primera fecha
            LastDateAcabado = oOp.MyItems(0).EndDate
            For ic = 0 To oOp.MyItems.Length - 1
                If oOp.MyItems(ic).EndDate < LastDateAcabado Then
                    LastDateAcabado = oOp.MyItems(ic).EndDate
                    oMyItemMin = oOp.MyItems(ic)
                End If
            Next
        End If

        ' Percentage overlap takes priority over lot overlap. With an item running from 10:00 to
        ' 12:00 (7200 s) at 25 %, SolapeTiempo is 1800 s.
        If oMyItemMax.mRw(MyItem.colSolapePor) > 0 Then
            Dim Porcentaje As Double = oMyItemMax.mRw(MyItem.colSolapePor)
            Dim segProg As Integer = CInt(oMyItemMax.EndDate.Subtract(oMyItemMax.StartDate).TotalSeconds)
            SolapeTiempo = (segProg / 100) * Porcentaje
        ElseIf oMyItemMax.mRw(MyItem.colSolapeLote) > 0 Then
            'calculamos la fecha del lote que falta 
            Dim lote As Double = oMyItemMax.mRw(MyItem.colSolapeLote)
            Dim ciclos As Long
            ' In cycle mode the cycles are rounded up, so with lot 25 and 10 per cycle, 25 \ 10 =
            ' 2 and the remainder 5 adds one, giving 3 cycles times the cycle time; with no lot
            ' per cycle set, one cycle is used.
            If oMyItemMax.mRw(MyItem.colCiclo) Then
                ciclos = 1
                If oMyItemMax.mRw(MyItem.colLoteCiclo) > 0 Then
                    ciclos = lote \ oMyItemMax.mRw(MyItem.colLoteCiclo)
                    If lote Mod oMyItemMax.mRw(MyItem.colLoteCiclo) Then ciclos += 1
                End If
                SolapeSegundos = OP.ConvertASegundos(ciclos * oMyItemMax.mRw(MyItem.colTiempoCiclo), oMyItemMax.mRw(MyItem.colUdTiempoCiclo))
            Else
                ' Without cycles, the overlap is the lot times the unit execution time, converted
                ' to seconds with the unit stored on the row.
                SolapeSegundos = OP.ConvertASegundos(lote * oMyItemMax.mRw(MyItem.colTiempoEjecUnit), oMyItemMax.mRw(MyItem.colUdTiempoEjec))
            End If
        End If

        If Direccion = DireccionProgramacion.Adelante Then
            'alejamos la operación solapada
            If SolapeTiempo <> 0 Or SolapeSegundos <> 0 Then

                If SolapeTiempo <> 0 Then
                    ' A percentage overlap lets the next operation start that much before the end,
                    ' so 12:00 minus 1800 s gives 11:30.
                    CalculateDateSolape = oMyItemMax.EndDate.AddSeconds(-SolapeTiempo)
                ElseIf SolapeSegundos <> 0 Then
                    ' A lot overlap lets the next operation start once the lot is done, measured
                    ' from the item's start: 10:00 plus a 2400 s lot gives 10:40.
                    CalculateDateSolape = oMyItemMax.StartDate.AddSeconds(SolapeSegundos)
                End If

            Else
                'como el criterio del OPT es activo con solape máximo y sólo solapa las últimas operaciones
                'que son las que menos solapan, la que retornaria sería la última.
            End If
        Else

            If SolapeTiempo <> 0 Or SolapeSegundos <> 0 Then
                If SolapeTiempo <> 0 Then
                    ' Going backward, the previous operation may end SolapeTiempo after the next
                    ' one starts, so a next start of 14:00 with 1800 s gives 14:30.
                    CalculateDateSolape = oOp.StartDate.AddSeconds(SolapeTiempo)
                ElseIf SolapeSegundos <> 0 Then
                    'tiempo supuesto de programación posterior segundos - el solape
                    'la longitud desde el final de la operación solapante hasta el final 
                    'de la operación máxima - solapesegudos
                    Dim SolapeSegundosMin As Double = (oMyItemMax.EndDate.Subtract(oMyItemMax.StartDate).TotalSeconds) - SolapeSegundos
                    CalculateDateSolape = oOp.StartDate.AddSeconds(SolapeSegundosMin)
                End If
            Else
                'como el criterio del OPT es activo con solape máximo y sólo solapa las últimas operaciones
                'que son las que menos solapan, la que retornaria sería la última.
                CalculateDateSolape = oOp.StartDate
            End If
        End If
    End Function

    ''' <summary>
    ''' Places every unfinished item of the operation. On programmable rows it searches the row's
    ''' bookings for a gap and then books the item; on other rows it only applies the calendar, so
    ''' those rows have no capacity limit.
    ''' </summary>
    Public Sub ProgramarOperacion(ByVal oOp As OP, ByVal Fecha As Date, ByVal Direccion As DireccionProgramacion)

        Dim Hecho As Boolean
        Dim _Fecha As Date
        Dim _Fecha2 As Date
        Dim oMyItem As MyItem
        Dim oLap As Lapse
        Dim oLapNext As Lapse
        Dim oLapPrev As Lapse
        For Each oMyItem In oOp.MyItems
            Hecho = False
            _Fecha = Fecha
            _Fecha2 = Fecha

            ' Finished items keep their dates and bookings.
            If oMyItem.Estado = enumofEstado.enumofTerminado Then Continue For

            If Direccion = DireccionProgramacion.Doble Then
                If Me.ISProgramable(oMyItem.GetRowIndex) Then
                    DeleteProgItem(oMyItem)
                    ' Doble makes one forward attempt at Fecha: it fits if there is no booking
                    ' after Fecha, or if the item ends by the next booking's start.
                    oLapNext = arCentrosProgramables(oMyItem.GetRowIndex).FindNext(_Fecha)
                    If oLapNext Is Nothing OrElse _Fecha < oLapNext.StartDate Then
                        'comprobamos si todavía hay hueco desde la siguiente fecha hasta el final 
                        Me.CalcularFechaFinDesdeInicio(oMyItem, _Fecha)
                        Hecho = oLapNext Is Nothing OrElse oMyItem.EndDate <= oLapNext.StartDate
                    End If

                    If Not oLapNext Is Nothing Then _Fecha = oLapNext.EndDate
                    ' If the forward attempt fails, the search goes backward from Fecha, moving
                    ' the end to the start of each blocking booking until the item starts after
                    ' the previous booking's end.
                    Do
                        If Hecho = False Then
                            oLapPrev = arCentrosProgramables(oMyItem.GetRowIndex).FindPrev(_Fecha2)
                            If oLapPrev Is Nothing OrElse _Fecha2 > oLapPrev.EndDate Then
                                'comprobamos si todavía hay hueco desde la anterior hasta la fecha por un tramo suficiente
                                Me.CalcularFechaInicioDesdeFin(oMyItem, _Fecha2)
                                Hecho = oLapPrev Is Nothing OrElse oMyItem.StartDate >= oLapPrev.EndDate
                            End If
                            If Not oLapPrev Is Nothing Then _Fecha2 = oLapPrev.StartDate
                        End If
                    Loop Until Hecho
                    AddProgItem(oMyItem)
                Else
                    Me.CalcularFechaFinDesdeInicio(oMyItem, _Fecha)
                End If
            ElseIf Direccion = DireccionProgramacion.Adelante Then

                If Me.ISProgramable(oMyItem.GetRowIndex) Then
                    DeleteProgItem(oMyItem)
                    ' Forward search: each time the item would run into the next booking, the
                    ' start moves to that booking's end and the item is placed again, until it
                    ' fits or no booking remains.
                    Do
                        oLapNext = arCentrosProgramables(oMyItem.GetRowIndex).FindNext(_Fecha)
                        If oLapNext Is Nothing OrElse _Fecha < oLapNext.StartDate Then
                            'comprobamos si todavía hay hueco desde la siguiente fecha hasta el final 
                            Me.CalcularFechaFinDesdeInicio(oMyItem, _Fecha)
                            Hecho = oLapNext Is Nothing OrElse oMyItem.EndDate <= oLapNext.StartDate
                        End If
                        If Not oLapNext Is Nothing Then _Fecha = oLapNext.EndDate
                    Loop Until Hecho
                    AddProgItem(oMyItem)
                Else
                    Me.CalcularFechaFinDesdeInicio(oMyItem, _Fecha)
                End If
            Else
                If Me.ISProgramable(oMyItem.GetRowIndex) Then
                    DeleteProgItem(oMyItem)
                    ' Backward mirror of the forward search: the end moves to the start of each
                    ' blocking booking until the computed start clears the previous booking's end.
                    Do
                        oLapPrev = arCentrosProgramables(oMyItem.GetRowIndex).FindPrev(_Fecha2)
                        If oLapPrev Is Nothing OrElse _Fecha2 > oLapPrev.EndDate Then
                            'comprobamos si todavía hay hueco desde la anterior hasta la fecha por un tramo suficiente
                            Me.CalcularFechaInicioDesdeFin(oMyItem, _Fecha2)
                            Hecho = oLapPrev Is Nothing OrElse oMyItem.StartDate >= oLapPrev.EndDate
                        End If
                        If Not oLapPrev Is Nothing Then _Fecha2 = oLapPrev.StartDate
                    Loop Until Hecho
                    AddProgItem(oMyItem)
                Else
                    Me.CalcularFechaInicioDesdeFin(oMyItem, _Fecha2)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Takes the calendar and the FactorAfectaTP flag from the item's Centro row.
    ''' </summary>
    Public Sub CalcularFechaFinDesdeInicio(ByVal oMyItem As MyItem, ByVal Fecha As Date)
        Dim oCentro As Centro = CType(Me.CFVisor.Rows(oMyItem.GetRowIndex), Centro)
        CalcularFechaFinDesdeInicio(oMyItem, Fecha, oCentro.Lapses, CType(oCentro.mrwCtr("FactorAfectaTP"), Boolean))
    End Sub


    ''' <summary>
    ''' Sets StartDate, EndDate and ShadowEndDate from a start date. Subcontracted items use the
    ''' lead time and preparation time in their units; other items start in the first calendar
    ''' period with a nonzero factor and consume their load through the calendar.
    ''' </summary>
    Public Shared Sub CalcularFechaFinDesdeInicio(ByVal oMyItem As MyItem, ByVal Fecha As Date, ByVal prds As Lapses, ByVal blnFactorAfectaTP As Boolean)
        If oMyItem.Tipo = enumtrTipoOperacion.enumtrSubcontratada Then
            oMyItem.StartDate = Fecha
            oMyItem.EndDate = OP.SumarPeriodo(Fecha, oMyItem.mRw(MyItem.colPlazoSub), oMyItem.mRw(MyItem.colUdTiempoPlazo))
            oMyItem.ShadowEndDate = OP.SumarPeriodo(Fecha, oMyItem.mRw(MyItem.colTiempoPrep), oMyItem.mRw(MyItem.colUdTiempoPrep))
        Else
            Dim oprd As Periodo = CType(prds.FindNext(Fecha), Periodo)
            Dim LastOPRD As Periodo = oprd
            ' Periods with factor 0 give no capacity and are skipped by moving to the period after
            ' each one's end.
            Do While Not oprd Is Nothing AndAlso oprd.Factor = 0
                oprd = CType(prds.FindNext(oprd.EndDate), Periodo) 'hay prd
                If Not oprd Is Nothing Then LastOPRD = oprd
            Loop

            If oprd Is Nothing Then
                ' If the search ran out after a factor-0 period, the item starts at that period's
                ' end; if no period was found at all, it starts at Fecha.
                If Not (LastOPRD Is Nothing OrElse LastOPRD.Factor <> 0) Then
                    oMyItem.StartDate = LastOPRD.EndDate
                Else
                    oMyItem.StartDate = Fecha
                End If
            ElseIf oprd.StartDate < Fecha Then
                oMyItem.StartDate = Fecha
            Else
                oMyItem.StartDate = oprd.StartDate
            End If

            Dim mCarga As Carga = oMyItem.Carga

            ' The full load is always scaled by the period factor, while preparation is scaled
            ' only when the centre's FactorAfectaTP is set.
            oMyItem.EndDate = CalculateEndDate(oMyItem.StartDate, mCarga.CargaEjecucion + mCarga.CargaPreparacion, oprd, prds, True)
            oMyItem.ShadowEndDate = CalculateEndDate(oMyItem.StartDate, mCarga.CargaPreparacion, oprd, prds, blnFactorAfectaTP)
        End If
    End Sub

    ''' <summary>
    ''' Consumes carga seconds forward from ff. Each period supplies its remaining seconds times its
    ''' factor, and real time advances by load divided by factor. With no period left, the rest runs
    ''' at factor 1. Example: a period from 08:00 to 10:00 at factor 0.5 gives 3600 of a 5400 load,
    ''' ff reaches 10:00, and the next period starting at 11:00 with factor 1 takes the other 1800,
    ''' ending at 11:30.
    ''' </summary>
    Public Shared Function CalculateEndDate(ByVal ff As Date, ByVal carga As Int32, ByVal oprd As Periodo, ByVal prds As Lapses, ByVal blnFactorAfectaTP As Boolean) As Date
        Dim factor As Double
        While carga
            Dim oDur As Int32
            If (oprd Is Nothing) Then
                oDur = carga
                factor = 1
            Else
                If blnFactorAfectaTP Then
                    factor = oprd.Factor
                Else
                    factor = 1
                End If
                ' A period that starts after ff moves ff to its start, so gaps between periods use
                ' up no load.
                If ff < oprd.StartDate Then ff = oprd.StartDate
                oDur = oprd.EndDate.Subtract(ff).TotalSeconds * factor
            End If

            If carga > oDur Then
                carga -= oDur
                ff = ff.AddSeconds(oDur / factor)
                oprd = CType(prds.FindNext(ff), Periodo)
                ' Factor-0 periods are skipped so the division by factor above never sees zero
                ' from this search.
                Do While Not oprd Is Nothing AndAlso oprd.Factor = 0
                    ff = oprd.EndDate
                    oprd = CType(prds.FindNext(oprd.EndDate), Periodo)
                Loop
            Else
                ff = ff.AddSeconds(carga / factor)
                Exit While
            End If
        End While
        Return ff
    End Function

    ''' <summary>
    ''' Uses the same Centro calendar and FactorAfectaTP flag as the forward version.
    ''' </summary>
    Public Sub CalcularFechaInicioDesdeFin(ByVal oMyItem As MyItem, ByVal Fecha As Date)
        Dim oCentro As Centro = CType(Me.CFVisor.Rows(oMyItem.GetRowIndex), Centro)
        CalcularFechaInicioDesdeFin(oMyItem, Fecha, oCentro.Lapses, CType(oCentro.mrwCtr("FactorAfectaTP"), Boolean))
    End Sub

    ''' <summary>
    ''' Backward mirror of CalcularFechaFinDesdeInicio: it places the end at Fecha, or at the end of
    ''' the last working period before it, and consumes the load backward. Here the period factor
    ''' always scales the load, and FactorAfectaTP affects only ShadowEndDate.
    ''' </summary>
    Public Shared Sub CalcularFechaInicioDesdeFin(ByVal oMyItem As MyItem, ByVal Fecha As Date, ByVal prds As Lapses, ByVal blnFactorAfectaTP As Boolean)
        Dim totalCarga As Int32
        Dim factor As Double
        Dim Fi As Date
        If oMyItem.Tipo = enumtrTipoOperacion.enumtrSubcontratada Then
            ' Subcontracted items end at Fecha and start one lead time earlier; ShadowEndDate is
            ' counted forward from that start.
            oMyItem.StartDate = OP.SumarPeriodo(Fecha, -oMyItem.mRw(MyItem.colPlazoSub), oMyItem.mRw(MyItem.colUdTiempoPlazo))
            oMyItem.EndDate = Fecha
            oMyItem.ShadowEndDate = OP.SumarPeriodo(oMyItem.StartDate, oMyItem.mRw(MyItem.colTiempoPrep), oMyItem.mRw(MyItem.colUdTiempoPrep))
        Else
            Dim mCarga As Carga = oMyItem.Carga
            totalCarga = mCarga.CargaPreparacion + mCarga.CargaEjecucion
            Dim oprd As Periodo = SafeFindPrev(prds, Fecha)
            ' Factor-0 periods are skipped by searching again from each one's start.
            While Not oprd Is Nothing AndAlso oprd.Factor = 0
                Fi = oprd.StartDate
                oprd = SafeFindPrev(prds, Fi)
            End While

            If oprd Is Nothing Then
                oMyItem.EndDate = Fecha
            ElseIf oprd.EndDate < Fecha Then
                oMyItem.EndDate = oprd.EndDate
            Else
                oMyItem.EndDate = Fecha
            End If

            Fi = oMyItem.EndDate
            Do While totalCarga
                Dim oDur As Int32
                If oprd Is Nothing Then
                    oDur = totalCarga
                    factor = 1
                Else
                    factor = oprd.Factor
                    If Fi > oprd.EndDate Then Fi = oprd.EndDate
                    ' This period's capacity is the time from Fi back to the period's start, times
                    ' its factor.
                    oDur = Fi.Subtract(oprd.StartDate).TotalSeconds * factor
                End If

                If totalCarga > oDur Then
                    totalCarga -= oDur
                    Fi = Fi.AddSeconds(-oDur / factor)
                    oprd = SafeFindPrev(prds, Fi)
                    Do While Not oprd Is Nothing AndAlso oprd.Factor = 0
                        Fi = oprd.StartDate
                        oprd = SafeFindPrev(prds, Fi)
                    Loop
                Else
                    Fi = Fi.AddSeconds(-totalCarga / factor)
                    totalCarga = 0
                End If
            Loop
            oMyItem.StartDate = Fi
            ' oprd is now the period where the backward walk stopped, which holds StartDate, so
            ' the preparation end can be counted forward from there.
            oMyItem.ShadowEndDate = CalculateEndDate(oMyItem.StartDate, mCarga.CargaPreparacion, oprd, prds, blnFactorAfectaTP)
        End If
    End Sub

    ''' <summary>
    ''' Returns the calendar period at or before Fecha. When nothing lies at or after Fecha and the
    ''' previous lapse ends before Fecha, it makes a factor-1 Periodo from that end up to Fecha, so
    ''' time past the calendar counts as normal capacity, as in CalculateEndDate.
    ''' </summary>
    Public Shared Function SafeFindPrev(ByVal prds As Lapses, ByVal Fecha As Date) As Periodo
        Dim oPeriodo As Periodo = CType(prds.FindNext(Fecha), Periodo)
        If oPeriodo Is Nothing Then
            Dim ol As Lapse = prds.FindPrev(Fecha)
            If Not ol Is Nothing Then
                If ol.EndDate < Fecha Then
                    Dim sd As Date = ol.EndDate
                    ' The made-up period is capped at Int32.MaxValue seconds, so its seconds times
                    ' factor 1 still fits the Int32 oDur of the caller.
                    If Fecha.Subtract(sd).TotalSeconds > Int32.MaxValue Then
                        sd = Fecha.AddSeconds(-Int32.MaxValue)
                    End If
                    Return New Periodo(sd, Fecha, 1)
                Else
                    oPeriodo = CType(ol, Periodo)
                End If
            End If
        Else
            oPeriodo = CType(prds.FindPrev(Fecha), Periodo)
        End If
        Return oPeriodo
    End Function

    ''' <summary>
    ''' Collects the order's operations in iteration order into an array, grown one slot at a time,
    ''' for the array overload.
    ''' </summary>
    Private Function GetCritica(ByVal oOf As O_F, ByRef FechaIniOpt As Date, ByVal config As OPTConfig) As OP
        Dim arOPs() As OP
        Dim oOp As OP
        ReDim arOPs(-1)
        For Each oOp In oOf
            ReDim Preserve arOPs(arOPs.Length)
            arOPs(arOPs.Length - 1) = oOp
        Next
        Return GetCritica(arOPs, FechaIniOpt, config)
    End Function

    Private Function GetCritica(ByVal oPeriodo As Pedido, ByRef FechaIniOpt As Date, ByVal config As OPTConfig) As OP
        Dim arOPs() As OP
        Dim oOp As OP
        ReDim arOPs(-1)
        For Each oOp In oPeriodo
            ReDim Preserve arOPs(arOPs.Length)
            arOPs(arOPs.Length - 1) = oOp
        Next
        Return GetCritica(arOPs, FechaIniOpt, config)
    End Function

    ''' <summary>
    ''' Primera returns the first operation. Otherwise it returns the first operation with an item
    ''' marked Critica (Ruta) or on the critical centre (Centro), or else the last operation. Each
    ''' operation passed over is placed forward with no capacity check, and FechaIniOpt moves to its
    ''' end. An empty list returns Nothing unless Primera is set.
    ''' </summary>
    Private Function GetCritica(ByVal oOf() As OP, ByRef FechaIniOpt As Date, ByVal config As OPTConfig) As OP
        If config.OperacionCritica = OPCritica.Primera Then
            Return oOf(0)
        End If
        Dim oOp As OP
        Dim iT As Integer
        For Each oOp In oOf
            For iT = 0 To oOp.MyItems.Length - 1
                Select Case config.OperacionCritica
                    Case OPCritica.Ruta
                        If oOp.MyItems(iT).Critica Then Return oOp
                    Case OPCritica.Centro
                        If oOp.MyItems(iT).IDCentro = config.IDCentroCritico Then Return oOp
                End Select
                ' The last operation is returned on its first item whatever the mode, which is how
                ' Ultima, with no case of its own, gets the last operation.
                If oOp.NextOp Is Nothing Then Return oOp
                If oOp.MyItems(iT).Estado <> enumofEstado.enumofTerminado Then
                    Me.CalcularFechaFinDesdeInicio(oOp.MyItems(iT), FechaIniOpt)
                End If
            Next
            ' Example: two 2-hour operations before the critical one, from 08:00 on one continuous
            ' working period, move FechaIniOpt to 10:00 and then 12:00.
            FechaIniOpt = oOp.EndDate
        Next
    End Function

    ''' <summary>
    ''' A row has finite capacity if its Centro is flagged programmable, or if it is the critical
    ''' centre while the critical mode is Centro; the key comparison ignores case because of Option
    ''' Compare Text.
    ''' </summary>
    Private Function ISProgramable(ByVal RowIndex As Int32) As Boolean
        Dim oCentro As Centro = CType(Me.CFVisor.Rows(RowIndex), Centro)

        If oCentro.Programable Then
            Return True
        End If

        If mConfig.OperacionCritica <> OPCritica.Centro OrElse oCentro.Key <> mConfig.IDCentroCritico Then
            Return False
        End If

        Return True
    End Function
End Class

''' <summary>
''' Settings read by OPT: the critical-operation mode and centre, the earliest schedule date,
''' whether an order may start before its own start date, and whether the second backward pass runs.
''' </summary>
Public Class OPTConfig
    Public OperacionCritica As OPCritica
    Public IDCentroCritico As String
    Public FechaInicioProg As Date
    Public AdelantarOF As Boolean
    Public AcercarAUltima As Boolean
    Public Animacion As Boolean
End Class

''' <summary>
''' Ultima is not handled by any case in GetCritica and falls through to returning the last
''' operation.
''' </summary>
Public Enum OPCritica
    Primera
    Ultima
    Centro
    Ruta
End Enum


''' <summary>
''' Adelante places an item from a start date, Atras places it to end at a date, and Doble tries
''' forward once and then backward.
''' </summary>
Public Enum DireccionProgramacion
    Adelante
    Atras
    Doble
End Enum
