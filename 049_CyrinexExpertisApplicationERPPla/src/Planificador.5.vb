' Handles dragging Trabajo, Tarea and orden de trabajo rows from their grids onto the operator
' rows of the CFControl1 calendar. A left click on a grid row with dates subtracts the hours
' already held for that ID in the matching hashtable (htTrabajosPlan, htTareasPlan or
' htOrdenesTrabajoPlan) from HorasRestantes, builds a planning object for what is left, and drags
' its last item. While the item is over the calendar, CFControl1_MovingItem picks a handler by
' item type, and that handler sets the drop effect from the lapse's dates and an operator or
' oficio match. On drop, CFControl1_ItemMoved picks a handler the same way; the Trabajo and Tarea
' handlers fit the item into a period and spread any remaining hours over the following lapses, or
' delete the item when no lapse in range fits. Option Compare Text makes the String ID comparisons
' below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Enumeradores
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Exceptions
Imports Cyrinex.Expertis.Business.PlanificadorRecursos
Imports Cyrinex.Expertis.Engine.Grid

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Monitor
Imports Cyrinex.Expertis.Engine.DDL
Imports System.Data.SqlClient

Partial Public Class Planificador
    Inherits System.Windows.Forms.Form

#Region " Variables Generales "

    ''' <summary>
    ''' Every date comparison here formats both sides with this pattern and converts them back with
    ''' CDate, which drops the time of day, so lapses and items are compared by calendar day only: a
    ''' lapse ending 05/03 at 18:00 still counts as ending on or before a FechaFin of 05/03.
    ''' </summary>
    Private Const FORMATFECHA As String = "dd/MM/yyyy"

#End Region

    ''' <summary>
    ''' Starts a drag only on the left button, and only when the current row has both FechaInicio
    ''' and FechaFin. The item offers HorasRestantes minus the hours
    ''' TotalTrabajosAsignadosNoGrabados finds for the same IDTrabajoOpe, so repeated drags of one
    ''' row never offer more than the row has left.
    ''' </summary>
    Private Sub GridTrabajos_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridTrabajos.MouseDown
        If e.Button = MouseButtons.Left Then
            If GridTrabajos.RowCount > 0 Then
                With GridTrabajos

                    If Length(.Value("FechaInicio")) > 0 AndAlso Length(.Value("FechaFin")) > 0 Then
                        .AllowDrop = True

                        Dim strTexto As String
                        strTexto = "Proyecto: " & .Value("NObra") & " - " & .Value("DescObra") & vbCrLf
                        strTexto &= "Trabajo: " & .Value("CodTrabajo") & " - " & .Value("DescTrabajo") & vbCrLf
                        strTexto &= "Oficio: " & .Value("DescOficio")
                        ' Worked case: HorasRestantes 8 and 5 hours already held in htTrabajosPlan
                        ' gives a TrabajoPlanif for 3 hours; with 8 or more already held, no drag
                        ' starts.
                        Dim dbl As Double = TotalTrabajosAsignadosNoGrabados(.Value("IDTrabajoOpe"))
                        If dbl < .Value("HorasRestantes") Then
                            Dim tp As New TrabajoPlanif(DirectCast(.GetRow.DataRow, DataRowView), .Value("HorasRestantes") - dbl)
                            ' The last element of TPItems is the one that is coloured and dragged;
                            ' red marks Trabajo items, while the other grids use orange and
                            ' CadetBlue.
                            tp.TPItems(tp.TPItems.Length - 1).Color = System.Drawing.Color.Red
                            ' The item itself is the drag data, and its runtime type is what
                            ' CFControl1_MovingItem and CFControl1_ItemMoved test to choose a
                            ' handler.
                            CFControl1.DoDragDrop(tp.TPItems(tp.TPItems.Length - 1), DragDropEffects.All)
                        End If
                    End If

                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reports Move for anything dragged over the grid, without looking at the data.
    ''' </summary>
    Private Sub GridTrabajos_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GridTrabajos.DragOver
        e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' Adds up HorasAsignadas for the items in htTrabajosPlan whose IDItem equals the given ID.
    ''' When the table is empty the function falls through and returns the Double default, 0.
    ''' </summary>
    Private Function TotalTrabajosAsignadosNoGrabados(ByVal IDTrabajoOpe As Integer) As Double
        If htTrabajosPlan.Count > 0 Then
            Dim aItem(htTrabajosPlan.Count - 1) As ItemTrabajoPlanif
            htTrabajosPlan.Values.CopyTo(aItem, 0)
            ' Array.Sort throws InvalidOperationException if the items cannot be compared; the
            ' sort order does not change which items match.
            Array.Sort(aItem)

            Dim ItemTP As ItemTrabajoPlanif
            Dim dblAsignadas As Double
            For Each ItemTP In aItem
                If ItemTP.IDItem = IDTrabajoOpe Then
                    dblAsignadas = dblAsignadas + ItemTP.HorasAsignadas
                End If
                ' Runs for every item in the table, matching or not, so each one leaves this call
                ' with Tipo set to Trabajo.
                ItemTP.Tipo = ItemPlanif.TipoPlanif.Trabajo
            Next
            Return dblAsignadas
        End If
    End Function

    ''' <summary>
    ''' Works like GridTrabajos_MouseDown but for task rows: hours are netted against htTareasPlan
    ''' by IDTarea, the object is a TareaPlanif, and the dragged item is coloured orange.
    ''' </summary>
    Private Sub GridTareas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridTareas.MouseDown
        If e.Button = MouseButtons.Left Then
            If GridTareas.RowCount > 0 Then
                With GridTareas

                    If Length(.Value("FechaInicio")) > 0 AndAlso Length(.Value("FechaFin")) > 0 Then
                        .AllowDrop = True

                        Dim strTexto As String
                        strTexto = "Proyecto: " & .Value("NObra") & " - " & .Value("DescObra") & vbCrLf
                        strTexto &= "Trabajo: " & .Value("CodTrabajo") & " - " & .Value("DescTrabajo") & vbCrLf
                        strTexto &= "Tarea: " & .Value("NTarea") & " - " & .Value("DescTarea") & vbCrLf
                        strTexto &= "Oficio: " & .Value("DescOficio")
                        ' Worked case: HorasRestantes 6 and 6 hours already held for this IDTarea
                        ' makes dbl equal to the limit, so the test below fails and nothing is
                        ' dragged.
                        Dim dbl As Double = TotalTareasAsignadasNoGrabadas(.Value("IDTarea"))
                        If dbl < .Value("HorasRestantes") Then
                            Dim tp As New TareaPlanif(DirectCast(.GetRow.DataRow, DataRowView), .Value("HorasRestantes") - dbl)
                            tp.TPItems(tp.TPItems.Length - 1).Color = System.Drawing.Color.Orange
                            CFControl1.DoDragDrop(tp.TPItems(tp.TPItems.Length - 1), DragDropEffects.All)
                        End If
                    End If

                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same unconditional Move as the Trabajo grid.
    ''' </summary>
    Private Sub GridTareas_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GridTareas.DragOver
        e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' Returns 0 when htTareasPlan is empty; otherwise it sums HorasAsignadas for the items whose
    ''' IDItem equals IDTarea.
    ''' </summary>
    Private Function TotalTareasAsignadasNoGrabadas(ByVal IDTarea As Integer) As Double
        If htTareasPlan.Count > 0 Then
            Dim aItem(htTareasPlan.Count - 1) As ItemTareaPlanif
            htTareasPlan.Values.CopyTo(aItem, 0)
            Array.Sort(aItem)

            Dim ItemTP As ItemTareaPlanif
            Dim dblAsignadas As Double
            For Each ItemTP In aItem
                If ItemTP.IDItem = IDTarea Then
                    dblAsignadas = dblAsignadas + ItemTP.HorasAsignadas
                End If
                ' Every item visited gets Tipo set to Tarea, not only the matching ones.
                ItemTP.Tipo = ItemPlanif.TipoPlanif.Tarea
            Next
            Return dblAsignadas
        End If
    End Function

    ''' <summary>
    ''' Unlike the other two grids, only FechaInicio has to be present here; FechaFin is not checked
    ''' before the drag starts. Hours are netted by IDMntoOTPrev against htOrdenesTrabajoPlan.
    ''' </summary>
    Private Sub GridOTs_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridOTs.MouseDown
        If e.Button = MouseButtons.Left Then
            If GridOTs.RowCount > 0 Then
                With GridOTs

                    If Length(.Value("FechaInicio")) > 0 Then
                        .AllowDrop = True

                        Dim strTexto As String
                        strTexto = "Orden Trabajo: " & .Value("NROT") & " - " & .Value("DescOT") & vbCrLf
                        strTexto &= "Oficio: " & .Value("DescOficio")
                        Dim dbl As Double = TotalOrdenesTrabajoAsignadasNoGrabadas(.Value("IDMntoOTPrev"))
                        If dbl < .Value("HorasRestantes") Then
                            Dim otp As New OrdenTrabajoPlanif(DirectCast(.GetRow.DataRow, DataRowView), .Value("HorasRestantes") - dbl)
                            otp.TPItems(otp.TPItems.Length - 1).Color = System.Drawing.Color.CadetBlue
                            CFControl1.DoDragDrop(otp.TPItems(otp.TPItems.Length - 1), DragDropEffects.All)
                        End If
                    End If

                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same unconditional Move as the other grids.
    ''' </summary>
    Private Sub GridOTs_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GridOTs.DragOver
        e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' Sums HorasAsignadas for the items in htOrdenesTrabajoPlan whose IDItem equals IDMntoOTPrev,
    ''' and returns 0 when the table is empty.
    ''' </summary>
    Private Function TotalOrdenesTrabajoAsignadasNoGrabadas(ByVal IDMntoOTPrev As Integer) As Double
        If htOrdenesTrabajoPlan.Count > 0 Then
            Dim aItem(htOrdenesTrabajoPlan.Count - 1) As ItemOrdenTrabajoPlanif
            htOrdenesTrabajoPlan.Values.CopyTo(aItem, 0)
            Array.Sort(aItem)

            Dim ItemTP As ItemOrdenTrabajoPlanif
            Dim dblAsignadas As Double
            For Each ItemTP In aItem
                If ItemTP.IDItem = IDMntoOTPrev Then
                    dblAsignadas = dblAsignadas + ItemTP.HorasAsignadas
                End If
                ' Sets Tipo to OrdenTrabajo on every item in the table as a side effect.
                ItemTP.Tipo = ItemPlanif.TipoPlanif.OrdenTrabajo
            Next
            Return dblAsignadas
        End If
    End Function


    ''' <summary>
    ''' Chooses the validation by runtime item type; for any other Item type this handler leaves
    ''' e.Effect unchanged.
    ''' </summary>
    Private Sub CFControl1_MovingItem(ByVal objItem As Item, ByVal e As System.Windows.Forms.DragEventArgs) Handles CFControl1.MovingItem
        If TypeOf objItem Is ItemTrabajoPlanif Then
            MovingItemTrabajo(objItem, e)
        ElseIf TypeOf objItem Is ItemTareaPlanif Then
            MovingItemTarea(objItem, e)
        ElseIf TypeOf objItem Is ItemOrdenTrabajoPlanif Then
            MovingItemOrdenTrabajo(objItem, e)
        End If
    End Sub

    Private Sub MovingItemTrabajo(ByVal objItem As ItemTrabajoPlanif, ByVal e As System.Windows.Forms.DragEventArgs)
        ' e.X and e.Y are screen coordinates, so they are converted to CFControl1 client
        ' coordinates before asking which lapse lies under the cursor; Nothing there means no
        ' drop.
        Dim objPeriodo As Lapse = CFControl1.IsOverLapse(CFControl1.PointToClient(New Point(e.X, e.Y)).X, CFControl1.PointToClient(New Point(e.X, e.Y)).Y)
        If Not objPeriodo Is Nothing Then
            ' The lapse must lie entirely inside the item's FechaInicio to FechaFin range, by day.
            ' With a range of 01/03 to 05/03, a lapse on 03/03 passes and one on 06/03 is refused.
            If (CDate(Format(objPeriodo.StartDate, Me.FORMATFECHA)) >= CDate(Format(objItem.FechaInicio, Me.FORMATFECHA))) And (CDate(Format(objPeriodo.EndDate, Me.FORMATFECHA)) <= CDate(Format(objItem.FechaFin, Me.FORMATFECHA))) Then
                ' The target row is CFControl1.SelectedRow, and the cast below expects it to hold
                ' an OperarioPlanif.
                Dim intRow As Integer = CFControl1.SelectedRow

                ' When OficioConOperario is set, only the row of the item's own operator accepts
                ' the drop.
                If objItem.OficioConOperario Then
                    If objItem.IDOperario <> CType(CFControl1.Rows(intRow), OperarioPlanif).IDOperario Then
                        e.Effect = DragDropEffects.None
                    Else
                        e.Effect = DragDropEffects.Move
                    End If
                Else
                    ' When OrigenGrid is 0 and OficioConOperario is not set, this method sets no
                    ' effect, so e.Effect stays as the event delivered it.
                    If objItem.OrigenGrid <> 0 Then
                        Dim strIDOperarioDROP As String
                        Dim strIDOficioDROP As String
                        Dim strIDOperarioDRAG As String
                        Dim strIDOficioDRAG As String

                        strIDOperarioDRAG = objItem.IDOperario
                        strIDOficioDRAG = objItem.IDOficio
                        strIDOperarioDROP = CType(CFControl1.Rows(intRow), OperarioPlanif).IDOperario
                        strIDOficioDROP = CType(CFControl1.Rows(intRow), OperarioPlanif).IDOficio

                        ' Three cases are checked in order: an item with an operator needs that
                        ' operator's row; otherwise a row that has an oficio must match the item's
                        ' oficio; otherwise a row without an oficio accepts the drop.
                        If Length(strIDOperarioDRAG) > 0 Then
                            ' Under Option Compare Text this equality ignores case, so "op1" and
                            ' "OP1" count as the same operator.
                            If strIDOperarioDROP = strIDOperarioDRAG Then
                                e.Effect = DragDropEffects.Move
                            Else
                                e.Effect = DragDropEffects.None
                            End If
                        ElseIf Length(CType(CFControl1.Rows(intRow), OperarioPlanif).IDOficio) > 0 Then
                            If strIDOficioDROP <> strIDOficioDRAG Then
                                e.Effect = DragDropEffects.None
                            Else
                                e.Effect = DragDropEffects.Move
                            End If
                        Else
                            e.Effect = DragDropEffects.Move
                        End If
                    End If
                End If
            Else
                e.Effect = DragDropEffects.None
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Applies exactly the same date, operator and oficio rules as MovingItemTrabajo, but to task
    ''' items.
    ''' </summary>
    Private Sub MovingItemTarea(ByVal objItem As ItemTareaPlanif, ByVal e As System.Windows.Forms.DragEventArgs)
        Dim objPeriodo As Lapse = CFControl1.IsOverLapse(CFControl1.PointToClient(New Point(e.X, e.Y)).X, CFControl1.PointToClient(New Point(e.X, e.Y)).Y)
        If Not objPeriodo Is Nothing Then
            If (CDate(Format(objPeriodo.StartDate, Me.FORMATFECHA)) >= CDate(Format(objItem.FechaInicio, Me.FORMATFECHA))) And (CDate(Format(objPeriodo.EndDate, Me.FORMATFECHA)) <= CDate(Format(objItem.FechaFin, Me.FORMATFECHA))) Then
                Dim intRow As Integer = CFControl1.SelectedRow

                If objItem.OficioConOperario Then
                    If objItem.IDOperario <> CType(CFControl1.Rows(intRow), OperarioPlanif).IDOperario Then
                        e.Effect = DragDropEffects.None
                    Else
                        e.Effect = DragDropEffects.Move
                    End If
                Else
                    If objItem.OrigenGrid <> 0 Then
                        Dim strIDOperarioDROP As String
                        Dim strIDOficioDROP As String
                        Dim strIDOperarioDRAG As String
                        Dim strIDOficioDRAG As String

                        strIDOperarioDRAG = objItem.IDOperario
                        strIDOficioDRAG = objItem.IDOficio
                        strIDOperarioDROP = CType(CFControl1.Rows(intRow), OperarioPlanif).IDOperario
                        strIDOficioDROP = CType(CFControl1.Rows(intRow), OperarioPlanif).IDOficio

                        If Length(strIDOperarioDRAG) > 0 Then
                            If strIDOperarioDROP = strIDOperarioDRAG Then
                                e.Effect = DragDropEffects.Move
                            Else
                                e.Effect = DragDropEffects.None
                            End If
                        ElseIf Length(CType(CFControl1.Rows(intRow), OperarioPlanif).IDOficio) > 0 Then
                            If strIDOficioDROP <> strIDOficioDRAG Then
                                e.Effect = DragDropEffects.None
                            Else
                                e.Effect = DragDropEffects.Move
                            End If
                        Else
                            e.Effect = DragDropEffects.Move
                        End If
                    End If
                End If
            Else
                e.Effect = DragDropEffects.None
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Differs from the Trabajo and Tarea checks: orden de trabajo items have no OficioConOperario
    ''' test, and OrigenGrid = 0 still gets its own rule below.
    ''' </summary>
    Private Sub MovingItemOrdenTrabajo(ByVal objItem As ItemOrdenTrabajoPlanif, ByVal e As System.Windows.Forms.DragEventArgs)
        Dim objPeriodo As Lapse = CFControl1.IsOverLapse(CFControl1.PointToClient(New Point(e.X, e.Y)).X, CFControl1.PointToClient(New Point(e.X, e.Y)).Y)
        If Not objPeriodo Is Nothing Then
            If (CDate(Format(objPeriodo.StartDate, Me.FORMATFECHA)) >= CDate(Format(objItem.FechaInicio, Me.FORMATFECHA))) And (CDate(Format(objPeriodo.EndDate, Me.FORMATFECHA)) <= CDate(Format(objItem.FechaFin, Me.FORMATFECHA))) Then
                Dim intRow As Integer = CFControl1.SelectedRow

                If objItem.OrigenGrid <> 0 Then
                    Dim strIDOperarioDROP As String
                    Dim strIDOficioDROP As String
                    Dim strIDOperarioDRAG As String
                    Dim strIDOficioDRAG As String

                    strIDOperarioDRAG = objItem.IDOperario
                    strIDOficioDRAG = objItem.IDOficio
                    strIDOperarioDROP = CType(CFControl1.Rows(intRow), OperarioPlanif).IDOperario
                    strIDOficioDROP = CType(CFControl1.Rows(intRow), OperarioPlanif).IDOficio

                    ' Same three-step operator, then oficio, then open-row check used for the
                    ' other item types when OrigenGrid is not 0.
                    If Length(strIDOperarioDRAG) > 0 Then
                        If strIDOperarioDROP = strIDOperarioDRAG Then
                            e.Effect = DragDropEffects.Move
                        Else
                            e.Effect = DragDropEffects.None
                        End If
                    ElseIf Length(CType(CFControl1.Rows(intRow), OperarioPlanif).IDOficio) > 0 Then
                        If strIDOficioDROP <> strIDOficioDRAG Then
                            e.Effect = DragDropEffects.None
                        Else
                            e.Effect = DragDropEffects.Move
                        End If
                    Else
                        e.Effect = DragDropEffects.Move
                    End If
                Else
                    ' With OrigenGrid 0, the drop is refused only when the item has an operator
                    ' and the row belongs to another one; an item with an empty IDOperario can go
                    ' on any row in range.
                    If Length(objItem.IDOperario) > 0 AndAlso objItem.IDOperario <> CType(CFControl1.Rows(intRow), OperarioPlanif).IDOperario Then
                        e.Effect = DragDropEffects.None
                    Else
                        e.Effect = DragDropEffects.Move
                    End If
                End If
            Else
                e.Effect = DragDropEffects.None
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Chooses the drop handler by runtime item type; other Item types are ignored.
    ''' </summary>
    Private Sub CFControl1_ItemMoved(ByVal objItem As Item, ByVal InitialRow As Integer, ByVal e As System.EventArgs) Handles CFControl1.ItemMoved
        If TypeOf objItem Is ItemTrabajoPlanif Then
            ItemMovedTrabajo(objItem, InitialRow, e)
        ElseIf TypeOf objItem Is ItemTareaPlanif Then
            ItemMovedTarea(objItem, InitialRow, e)
        ElseIf TypeOf objItem Is ItemOrdenTrabajoPlanif Then
            ItemMovedOrdenTrabajo(objItem, InitialRow, e)
        End If
    End Sub

    ''' <summary>
    ''' After a drop, GetPeriodo tries to place the item on its row. If that fails, the search moves
    ''' forward lapse by lapse up to FechaFin. Once a period is found, the hours the item did not
    ''' take are spread over the following lapses as new items, each added both to the owning
    ''' TrabajoPlanif and to the calendar row.
    ''' </summary>
    Private Sub ItemMovedTrabajo(ByVal objItem As ItemTrabajoPlanif, ByVal InitialRow As Integer, ByVal e As System.EventArgs)
        Dim objTP As TrabajoPlanif = objItem.MyTP
        ' Read before GetPeriodo runs, so a later difference from objItem.HorasAsignadas measures
        ' how much GetPeriodo changed the item's hours.
        Dim dblTotalAsignar As Double = objItem.HorasAsignadas
        Dim intRow As Integer = objItem.GetRowIndex
        Dim objOP As OperarioPlanif = CFControl1.Rows(intRow)
        Dim objPeriodoN As PeriodoPlanif = GetPeriodo(objItem, intRow, objOP, Nothing, False)
        Dim objPeriodoSiguiente As PeriodoPlanif = Nothing

        ' The lapse that contains the item's start is the starting point for the forward search
        ' when the first GetPeriodo call returns Nothing.
        Dim objPeriodoInicial As PeriodoPlanif = CType(objOP.GetLapse(objItem.StartDate), PeriodoPlanif)
        Dim TodoGrabado As Boolean
        If objPeriodoN Is Nothing Then
            ' Each pass steps to the lapse after objPeriodoInicial and stops at the first lapse
            ' ending after FechaFin or when FindNext returns Nothing.
            While Not TodoGrabado And CDate(Format(objPeriodoInicial.EndDate, Me.FORMATFECHA)) <= CDate(Format(objItem.FechaFin, Me.FORMATFECHA))
                objPeriodoSiguiente = CType(objOP.Lapses.FindNext(objPeriodoInicial.EndDate), PeriodoPlanif)
                If objPeriodoSiguiente Is Nothing Then Exit While
                If objPeriodoN Is Nothing Then
                    objPeriodoInicial = objPeriodoSiguiente
                    objPeriodoN = GetPeriodo(objItem, intRow, objOP, objPeriodoSiguiente, False)
                Else
                    TodoGrabado = True
                End If
            End While
        End If

        If Not objPeriodoN Is Nothing Then
            Dim dblAsignadas As Double = dblTotalAsignar
            ' An item that held 0 hours falls back to HorasAsignar as the total to place.
            If dblAsignadas = 0 Then dblAsignadas = objItem.HorasAsignar
            If dblAsignadas > 0 Then
                ' Worked case: 8 hours read before GetPeriodo and 5 held afterwards leaves 3 to
                ' spread; if the item kept all 8, this is 0 and the loop below does not run.
                dblAsignadas = dblAsignadas - objItem.HorasAsignadas
                objPeriodoSiguiente = CType(objOP.Lapses.FindNext(objPeriodoN.EndDate), PeriodoPlanif)
                objPeriodoInicial = objPeriodoSiguiente
                While dblAsignadas > 0 AndAlso Not objPeriodoInicial Is Nothing AndAlso CDate(Format(objPeriodoInicial.EndDate, Me.FORMATFECHA)) <= CDate(Format(objItem.FechaFin, Me.FORMATFECHA))
                    ' Each new item starts with ID 0, the row's operator, the lapse's own dates
                    ' and the original item's HorasAsignadas, while HorasAsignar carries the hours
                    ' still unplaced.
                    Dim newItem As New ItemTrabajoPlanif(0, objItem.IDItem, objOP.IDOperario, objPeriodoSiguiente.StartDate, objPeriodoSiguiente.EndDate, objPeriodoSiguiente.StartDate, objItem.Texto, objItem.IDOficio, objItem.HorasAsignadas)
                    newItem.FechaInicio = objItem.FechaInicio
                    newItem.FechaFin = objItem.FechaFin
                    newItem.HorasAsignar = dblAsignadas
                    newItem.Color = objItem.Color
                    ' Only when a period comes back does the new item join objTP, are its
                    ' hours deducted and is the item put on the calendar row.
                    objPeriodoSiguiente = GetPeriodo(newItem, intRow, objOP, objPeriodoSiguiente, True)
                    If Not objPeriodoSiguiente Is Nothing Then
                        objTP.AddItem(newItem)
                        dblAsignadas = dblAsignadas - newItem.HorasAsignadas
                        CFControl1.AddItem(newItem, intRow, True)
                    End If

                    ' Advances from objPeriodoInicial rather than objPeriodoSiguiente, because
                    ' GetPeriodo just overwrote objPeriodoSiguiente with its result, which may be
                    ' Nothing.
                    objPeriodoSiguiente = CType(objOP.Lapses.FindNext(objPeriodoInicial.EndDate), PeriodoPlanif)
                    objPeriodoInicial = objPeriodoSiguiente
                End While
                ' Painting is switched on only on this path, after the remaining hours have been
                ' spread.
                CFControl1.CanPaint = True
            End If
        Else
            ' No lapse up to FechaFin gave a period, so the dropped item is removed from the
            ' operator row.
            objOP.Delete(objItem)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same sequence as ItemMovedTrabajo, but for task items: fit the item with
    ''' GetPeriodo, search forward if needed, then spread the remainder as new ItemTareaPlanif
    ''' entries on the TareaPlanif and the calendar, or delete the item.
    ''' </summary>
    Private Sub ItemMovedTarea(ByVal objItem As ItemTareaPlanif, ByVal InitialRow As Integer, ByVal e As System.EventArgs)
        Dim objTP As TareaPlanif = objItem.MyTP
        ' Captured before GetPeriodo so that the subtraction below yields the hours GetPeriodo did
        ' not place.
        Dim dblTotalAsignar As Double = objItem.HorasAsignadas
        Dim intRow As Integer = objItem.GetRowIndex
        Dim objOP As OperarioPlanif = CFControl1.Rows(intRow)
        Dim objPeriodoN As PeriodoPlanif = GetPeriodo(objItem, intRow, objOP, Nothing, False)
        Dim objPeriodoSiguiente As PeriodoPlanif = Nothing

        Dim objPeriodoInicial As PeriodoPlanif = CType(objOP.GetLapse(objItem.StartDate), PeriodoPlanif)
        Dim TodoGrabado As Boolean
        If objPeriodoN Is Nothing Then
            While Not TodoGrabado And CDate(Format(objPeriodoInicial.EndDate, Me.FORMATFECHA)) <= CDate(Format(objItem.FechaFin, Me.FORMATFECHA))
                objPeriodoSiguiente = CType(objOP.Lapses.FindNext(objPeriodoInicial.EndDate), PeriodoPlanif)
                ' The search ends early when the operator has no later lapse.
                If objPeriodoSiguiente Is Nothing Then Exit While
                If objPeriodoN Is Nothing Then
                    objPeriodoInicial = objPeriodoSiguiente
                    objPeriodoN = GetPeriodo(objItem, intRow, objOP, objPeriodoSiguiente, False)
                Else
                    TodoGrabado = True
                End If
            End While
        End If

        If Not objPeriodoN Is Nothing Then
            Dim dblAsignadas As Double = dblTotalAsignar
            ' A task item holding 0 hours uses HorasAsignar as the total instead.
            If dblAsignadas = 0 Then dblAsignadas = objItem.HorasAsignar
            If dblAsignadas > 0 Then
                ' Worked case: 6 hours before and 4 held after GetPeriodo leaves 2 hours for the
                ' following lapses.
                dblAsignadas = dblAsignadas - objItem.HorasAsignadas
                objPeriodoSiguiente = CType(objOP.Lapses.FindNext(objPeriodoN.EndDate), PeriodoPlanif)
                objPeriodoInicial = objPeriodoSiguiente
                While dblAsignadas > 0 AndAlso Not objPeriodoInicial Is Nothing AndAlso CDate(Format(objPeriodoInicial.EndDate, Me.FORMATFECHA)) <= CDate(Format(objItem.FechaFin, Me.FORMATFECHA))
                    Dim newItem As New ItemTareaPlanif(0, objItem.IDItem, objOP.IDOperario, objPeriodoSiguiente.StartDate, objPeriodoSiguiente.EndDate, objPeriodoSiguiente.StartDate, objItem.Texto, objItem.IDOficio, objItem.HorasAsignadas)
                    newItem.FechaInicio = objItem.FechaInicio
                    newItem.FechaFin = objItem.FechaFin
                    newItem.HorasAsignar = dblAsignadas
                    newItem.Color = objItem.Color

                    ' A new item counts toward the TareaPlanif and the remaining hours only when
                    ' GetPeriodo returns a period for it.
                    objPeriodoSiguiente = GetPeriodo(newItem, intRow, objOP, objPeriodoSiguiente, True)
                    If Not objPeriodoSiguiente Is Nothing Then
                        objTP.AddItem(newItem)
                        dblAsignadas = dblAsignadas - newItem.HorasAsignadas
                        CFControl1.AddItem(newItem, intRow, True)
                    End If

                    ' Moves on from objPeriodoInicial, since objPeriodoSiguiente now holds
                    ' GetPeriodo's result.
                    objPeriodoSiguiente = CType(objOP.Lapses.FindNext(objPeriodoInicial.EndDate), PeriodoPlanif)
                    objPeriodoInicial = objPeriodoSiguiente
                End While
                CFControl1.CanPaint = True
            End If
        Else
            ' Removes the task item from the operator row when no usable period exists in its date
            ' range.
            objOP.Delete(objItem)
        End If
    End Sub

End Class
