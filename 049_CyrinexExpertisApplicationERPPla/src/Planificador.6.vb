' Reschedules a moved work-order item and keeps the planning grid's context menus and view menu in
' step. When an item moves, GetPeriodo fits it into the free time of the operator lapse at its
' start, or of a later lapse that ends no later than the item's end date. Hours that do not fit
' spill into new items in the following lapses, and each new item is added to the same work order
' and to the row. GetPeriodo computes free hours, sets the item's start, end, hours, label and
' operator, and records the item in the hashtable for its type. The popup handlers show only the
' open and delete commands that match the clicked item.
Option Compare Text

Partial Public Class Planificador
    Inherits System.Windows.Forms.Form

#Region " Constantes "
    ''' <summary>
    ''' Display captions for the context-menu commands; the popup handlers below address the
    ''' commands by keys spelled like these constant names.
    ''' </summary>
    Private Const ABRIROPERARIO As String = "Ver Operario"
    Private Const ABRIRTRABAJO As String = "Ver Trabajo Planificado"
    Private Const DELETETRABAJO As String = "Borrar Trabajo Planificado"
    Private Const ABRIRTAREA As String = "Ver Tarea Planificada"
    Private Const DELETETAREA As String = "Borrar Tarea Planificada"
    Private Const ABRIROT As String = "Ver Orden Trabajo Planificada"
    Private Const DELETEOT As String = "Borrar Orden Trabajo Planificada"
#End Region

#Region " Variables "

#End Region

    ''' <summary>
    ''' The operator row comes from the item's current row index, so the item must already sit on an
    ''' operator row. dbHorasAsignadas is captured before GetPeriodo overwrites the item's hours,
    ''' and it serves later as the total to spread.
    ''' </summary>
    Private Sub ItemMovedOrdenTrabajo(ByVal objItem As ItemOrdenTrabajoPlanif, ByVal InitialRow As Integer, ByVal e As EventArgs)
        Dim intIDX As Integer
        Dim objOP As OperarioPlanif
        Dim objPeriodoIni As PeriodoPlanif
        Dim objPeriodoFin As PeriodoPlanif
        Dim objPeriodoActual As PeriodoPlanif
        Dim blnDiaEncontrado As Boolean
        Dim OT As OrdenTrabajoPlanif = objItem.MyTP
        Dim dbHorasAsignadas As Double = objItem.HorasAsignadas
        intIDX = objItem.GetRowIndex
        objOP = CType(Me.CFControl1.Rows(intIDX), OperarioPlanif)

        'buscamos más periodos en los días siguientes
        objPeriodoIni = Me.GetPeriodo(objItem, intIDX, objOP)
        objPeriodoActual = CType(objOP.GetLapse(objItem.StartDate), PeriodoPlanif)
        objPeriodoFin = Nothing

        ' When the starting lapse has no room, later lapses are tried until one fits, none remain,
        ' or the current lapse ends after the item's FechaFin; dates are compared after formatting
        ' with FORMATFECHA and converting back.
        If objPeriodoIni Is Nothing Then
            Do While Not blnDiaEncontrado And _
                CDate(Format(objPeriodoActual.EndDate, FORMATFECHA)) <= CDate(Format(objItem.FechaFin, FORMATFECHA))
                objPeriodoFin = CType(objOP.Lapses.FindNext(objPeriodoActual.EndDate), PeriodoPlanif)
                If objPeriodoFin Is Nothing Then Exit Do
                ' Once a lapse fits, objPeriodoActual stays on it and the loop ends on its next
                ' pass without calling GetPeriodo again.
                If objPeriodoIni Is Nothing Then
                    objPeriodoActual = objPeriodoFin
                    objPeriodoIni = Me.GetPeriodo(objItem, intIDX, objOP, objPeriodoFin)
                Else
                    blnDiaEncontrado = True
                End If
            Loop
        End If

        ' Example: an item captured with 8 assigned hours and placed with 5 in its first lapse
        ' leaves 3 to spread; if 0 hours were captured, HorasAsignar serves as the total instead.
        If Not objPeriodoIni Is Nothing Then
            Dim dbHorasAdd As Double = dbHorasAsignadas
            Dim objItemOrdenTrabajoAdd As ItemOrdenTrabajoPlanif

            If dbHorasAdd = 0 Then dbHorasAdd = objItem.HorasAsignar
            If dbHorasAdd > 0 Then
                ' objItem.HorasAsignadas now holds what GetPeriodo placed, so this leaves the
                ' unplaced remainder.
                dbHorasAdd -= objItem.HorasAsignadas
                objPeriodoFin = CType(objOP.Lapses.FindNext(objPeriodoIni.EndDate), PeriodoPlanif)
                objPeriodoActual = objPeriodoFin
            End If

            Do While dbHorasAdd > 0 AndAlso Not objPeriodoActual Is Nothing AndAlso CDate(Format(objPeriodoActual.EndDate, FORMATFECHA)) <= CDate(Format(objItem.FechaFin, FORMATFECHA))
                ' Each extra item spans the whole lapse, has ID 0 and carries the original's
                ' identifiers. It then gets the original's date window and the remainder as hours
                ' to assign, so GetPeriodo caps it at the lapse's free time.
                objItemOrdenTrabajoAdd = New ItemOrdenTrabajoPlanif(0, objItem.IDItem, objPeriodoFin.StartDate, objPeriodoFin.EndDate, objPeriodoFin.StartDate, objItem.Texto, objItem.IDOficio, objItem.HorasAsignadas, objItem.IDOT)

                objItemOrdenTrabajoAdd.FechaInicio = objItem.FechaInicio
                objItemOrdenTrabajoAdd.FechaFin = objItem.FechaFin
                objItemOrdenTrabajoAdd.HorasAsignar = dbHorasAdd

                objItemOrdenTrabajoAdd.Color = objItem.Color
                ' blnSumarItemsLapse is True so every item already in the lapse counts against
                ' free time, including items that share a start or end with the new one.
                objPeriodoFin = Me.GetPeriodo(objItemOrdenTrabajoAdd, intIDX, objOP, objPeriodoFin, True)
                ' Only items that found free time are added to the work order and the row and
                ' reduce the remainder. The loop moves to the next lapse either way.
                If Not objPeriodoFin Is Nothing Then
                    OT.AddItem(objItemOrdenTrabajoAdd)
                    dbHorasAdd -= objItemOrdenTrabajoAdd.HorasAsignadas
                    Me.CFControl1.AddItem(objItemOrdenTrabajoAdd, intIDX, True)
                End If

                ' The next lapse is found from objPeriodoActual because objPeriodoFin may now be
                ' Nothing after a failed fit.
                objPeriodoFin = CType(objOP.Lapses.FindNext(objPeriodoActual.EndDate), PeriodoPlanif)
                objPeriodoActual = objPeriodoFin
            Loop
            Me.CFControl1.CanPaint = True
        Else
            ' No lapse up to the item's end date had free time, so the moved item is removed from
            ' the operator row.
            objOP.Delete(objItem)
        End If
    End Sub

    ''' <summary>
    ''' Returns the lapse when O was placed in it, or Nothing when the lapse has no free hours or
    ''' its working end falls after O's FechaFin date; O is changed only on success. Without
    ''' PeriodoIni the lapse at O's start is used, and that lapse must exist.
    ''' </summary>
    Private Function GetPeriodo(ByVal O As ItemPlanif, ByVal idx As Integer, ByVal OP As OperarioPlanif, Optional ByVal PeriodoIni As PeriodoPlanif = Nothing, Optional ByVal blnSumarItemsLapse As Boolean = False) As PeriodoPlanif
        Dim dbHorasItemsPeriodo As Double
        Dim objItems() As Item
        Dim objItem As Item
        Dim dbHorasDisponibles As Double
        Dim dbHorasAsignar As Double
        Dim dateInicio As System.DateTime
        Dim dateFin As System.DateTime
        Dim tsDiferencia As TimeSpan

        If PeriodoIni Is Nothing Then
            PeriodoIni = CType(OP.GetLapse(O.StartDate), PeriodoPlanif)
        End If

        dbHorasAsignar = O.HorasAsignar
        ' Zero hours to assign falls back to the hours already assigned.
        If dbHorasAsignar = 0 Then dbHorasAsignar = O.HorasAsignadas

        dateInicio = PeriodoIni.StartDate
        dateFin = PeriodoIni.EndDate

        tsDiferencia = dateFin.Subtract(dateInicio)
        ' Only the Hours and Minutes parts of the span count, so seconds and whole days are
        ' dropped. Example: 08:00 to 13:30 gives 5 + 30/60 = 5.5 hours.
        dbHorasDisponibles = tsDiferencia.Hours + (tsDiferencia.Minutes / 60)

        objItems = OP.GetItems(PeriodoIni.StartDate, PeriodoIni.EndDate)
        For Each objItem In objItems
            ' Unless blnSumarItemsLapse is set, an item sharing either its start or its end with O
            ' is skipped; both must differ for it to count.
            If blnSumarItemsLapse Or _
            ((O.StartDate <> objItem.StartDate) And _
             (O.EndDate <> objItem.EndDate)) Then

                Dim dateIniItem As System.DateTime
                Dim dateFinItem As System.DateTime
                Dim tsDiferenciaItem As TimeSpan

                dateIniItem = objItem.StartDate
                dateFinItem = objItem.EndDate

                tsDiferenciaItem = dateFinItem.Subtract(dateIniItem)
                dbHorasItemsPeriodo += tsDiferenciaItem.Hours + (tsDiferenciaItem.Minutes / 60)

                ' An item starting after the period start pulls the working end back to that
                ' start, so O is placed before it. Example: in a lapse from 08:00 to 14:00
                ' with an item at 12:00–14:00, 4 hours are free, the end becomes 12:00 and O
                ' starts at 08:00. With the item at 08:00–10:00 instead, the end stays 14:00
                ' and O starts at 10:00.
                If PeriodoIni.StartDate < dateIniItem Then
                    dateFin = dateIniItem
                End If

            End If
        Next

        dbHorasDisponibles -= dbHorasItemsPeriodo

        If PeriodoIni Is Nothing OrElse dbHorasDisponibles <= 0 Then
            PeriodoIni = Nothing
        Else
            ' If the date part of the working end passes O's FechaFin date, the lapse is refused.
            If CDate(Format(dateFin, FORMATFECHA)) <= CDate(Format(O.FechaFin, FORMATFECHA)) Then
                ' Start is counted back from the working end by all free hours, so when fewer
                ' hours are assigned the unused time falls after O. Example: end 12:00, 4 free and
                ' 2 to assign give 08:00 to 10:00.
                O.StartDate = dateFin.AddHours(dbHorasDisponibles * -1)
                If dbHorasAsignar > dbHorasDisponibles Then
                    O.HorasAsignadas = dbHorasDisponibles
                    O.EndDate = O.StartDate.AddHours(O.HorasAsignadas)
                Else
                    O.HorasAsignadas = dbHorasAsignar
                    O.EndDate = O.StartDate.AddHours(dbHorasAsignar)
                End If
                ' The shown text is rebuilt from Texto each time, so repeated placements replace
                ' the hour lines instead of stacking them.
                O.Text = O.Texto & vbCrLf & "Horas asignadas: " & O.HorasAsignadas
                O.Text = O.Text & vbCrLf & "Hora inicio: " & O.StartDate
                O.Text = O.Text & vbCrLf & "Hora fin: " & O.EndDate

                O.IDOperario = OP.IDOperario
                ' O is stored, or replaces the entry, under IndicePlanif in the table for its
                ' type; other types are not recorded.
                If O.Tipo = ItemPlanif.TipoPlanif.Trabajo Then
                    If Me.htTrabajosPlan.ContainsKey(O.IndicePlanif) Then
                        Me.htTrabajosPlan(O.IndicePlanif) = O
                    Else
                        Me.htTrabajosPlan.Add(O.IndicePlanif, O)
                    End If
                ElseIf O.Tipo = ItemPlanif.TipoPlanif.Tarea Then
                    If Me.htTareasPlan.ContainsKey(O.IndicePlanif) Then
                        Me.htTareasPlan(O.IndicePlanif) = O
                    Else
                        Me.htTareasPlan.Add(O.IndicePlanif, O)
                    End If
                ElseIf O.Tipo = ItemPlanif.TipoPlanif.OrdenTrabajo Then
                    If Me.htOrdenesTrabajoPlan.ContainsKey(O.IndicePlanif) Then
                        Me.htOrdenesTrabajoPlan(O.IndicePlanif) = O
                    Else
                        Me.htOrdenesTrabajoPlan.Add(O.IndicePlanif, O)
                    End If
                End If

                Me.CFControl1.CheckRowItems(idx)
            Else
                PeriodoIni = Nothing
            End If
        End If

        Return PeriodoIni
    End Function

    ''' <summary>
    ''' Clears all three view checks, then checks the one mapped to the new view: Dia to mnuHorario,
    ''' Mes to mnuDiario, Año to mnuMensual. Any other view leaves none checked.
    ''' </summary>
    Private Sub CFControl1_TypeDateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CFControl1.TypeDateChanged
        Me.mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.False
        If Me.CFControl1.ViewTypeDate = CFControl.TypeDate.Dia Then
            Me.mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.True
        ElseIf Me.CFControl1.ViewTypeDate = CFControl.TypeDate.Mes Then
            Me.mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.True
        ElseIf Me.CFControl1.ViewTypeDate = CFControl.TypeDate.Año Then
            Me.mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.True
        End If
    End Sub

    ''' <summary>
    ''' All six item commands are hidden first, so an item of another type shows none of them, and
    ''' each known type shows only its own open and delete pair with icons.
    ''' </summary>
    Private Sub CFControl1_MenuItemPopup(ByVal objItem As Item, ByVal objMenu As Janus.Windows.UI.CommandBars.UIContextMenu, ByVal e As System.EventArgs) Handles CFControl1.MenuItemPopup
        objMenu.Commands("ABRIRTRABAJO").Visible = Janus.Windows.UI.InheritableBoolean.False
        objMenu.Commands("ABRIRTAREA").Visible = Janus.Windows.UI.InheritableBoolean.False
        objMenu.Commands("ABRIROT").Visible = Janus.Windows.UI.InheritableBoolean.False
        objMenu.Commands("DELETETRABAJO").Visible = Janus.Windows.UI.InheritableBoolean.False
        objMenu.Commands("DELETETAREA").Visible = Janus.Windows.UI.InheritableBoolean.False
        objMenu.Commands("DELETEOT").Visible = Janus.Windows.UI.InheritableBoolean.False
        If TypeOf objItem Is ItemTrabajoPlanif Then
            objMenu.Commands("ABRIRTRABAJO").Visible = Janus.Windows.UI.InheritableBoolean.True
            objMenu.Commands("ABRIRTRABAJO").Icon = Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xPrepExpediciones.ico", Nothing)
            objMenu.Commands("DELETETRABAJO").Visible = Janus.Windows.UI.InheritableBoolean.True
            objMenu.Commands("DELETETRABAJO").Icon = Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("garbage.ico", Nothing)
        ElseIf TypeOf objItem Is ItemTareaPlanif Then
            objMenu.Commands("ABRIRTAREA").Visible = Janus.Windows.UI.InheritableBoolean.True
            objMenu.Commands("ABRIRTAREA").Icon = Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xTareas.ico", Nothing)
            objMenu.Commands("DELETETAREA").Visible = Janus.Windows.UI.InheritableBoolean.True
            objMenu.Commands("DELETETAREA").Icon = Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("garbage.ico", Nothing)
        ElseIf TypeOf objItem Is ItemOrdenTrabajoPlanif Then
            objMenu.Commands("ABRIROT").Visible = Janus.Windows.UI.InheritableBoolean.True
            objMenu.Commands("ABRIROT").Icon = Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xOrdenesFabricacion.ico", Nothing)
            objMenu.Commands("DELETEOT").Visible = Janus.Windows.UI.InheritableBoolean.True
            objMenu.Commands("DELETEOT").Icon = Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("garbage.ico", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Only the icon of the operator command is set here; its visibility is left as it is.
    ''' </summary>
    Private Sub CFControl1_MenuRowPopup(ByVal objRow As Row, ByVal objMenu As Janus.Windows.UI.CommandBars.UIContextMenu, ByVal e As System.EventArgs) Handles CFControl1.MenuRowPopup
        If TypeOf objRow Is OperarioPlanif Then
            objMenu.Commands("ABRIROPERARIO").Icon = Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xPartesTrabajo.ico", Nothing)
        End If

    End Sub

End Class
