' Drives an interactive capacity-planning board. Work centres become rows of CFControl1, their
' calendars become lapses, and manufacturing-order operations (and optionally sales-order lines)
' become items placed on those rows. Load builds all of this from business tasks and keeps O_F and
' Pedido objects in htOFs and htPedidos as chains of OP objects linked by FirstOP/NextOp, which
' every later action walks. The user can move operations to alternative centres (snapshots kept in
' htMovedItems), mark them programmed, run the OPT scheduler, save or load a plan as XML, and
' persist changes through Update, after which UpdateRows makes the in-memory rows match what was
' saved. Option Compare Text makes string comparisons with = and <> in this file case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.Visor
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.WinControls
Imports System.Data
Imports Janus.Windows.UI.CommandBars
Imports Cyrinex.Expertis.Application.ERP.CFDisplay
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.Data.SqlClient

Public Class frmVisor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order id (from the colIDOrden column) mapped to its O_F. AddOFs fills it, and it is the
    ''' source for saving, scheduling, analysis and plan export.
    ''' </summary>
    Private htOFs As New Hashtable
    ''' <summary>
    ''' Sales-order line id mapped to its Pedido. Once it is filled, AddPedidos rebuilds items from
    ''' here instead of querying again.
    ''' </summary>
    Private htPedidos As New Hashtable
    ''' <summary>
    ''' IDOrdenRuta mapped to a copy of the operation's DataRow taken before its first move to an
    ''' alternative centre. A present key marks the operation as moved: Update then sends it with
    ''' full routing data, and CmdOrigen_Click and mnuInicial use the copy to restore it. Cleared
    ''' after a successful save.
    ''' </summary>
    Private htMovedItems As New Hashtable
    ''' <summary>
    ''' Earliest start date seen among loaded operations and sales-order items, starting at today.
    ''' AddCalendarioCentros requests calendars from this date, so calendars loaded before AddOFs
    ''' runs start at today.
    ''' </summary>
    Private FMin As Date


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Besides the designer setup, sets a padding of 5 on every side of the chart cells.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        CFControl1.CellPadding.All = 5
    End Sub

#End Region
    ''' <summary>
    ''' Scheduler settings kept between runs. They are created with defaults on first use and
    ''' replaced by whatever frmConfigure.Configure returns, so a Nothing return resets them and the
    ''' next run starts from defaults again. Once set, FechaInicioProg is also the reference date
    ''' for occupation percentages.
    ''' </summary>
    Private mconfig As OPTConfig
    Private mShowPedidos As Boolean
    ''' <summary>
    ''' Cached operations table. AddOFs fills it through its ByRef parameter when it is Nothing, and
    ''' OpenPlanificacion reuses it so loading a plan does not query again; Refresh sets it to
    ''' Nothing to force a reload.
    ''' </summary>
    Private mdtOperaciones As DataTable
    ''' <summary>
    ''' Shared view over alternative centres. Each user sets the Sort it needs right before Find or
    ''' FindRows, because those methods search on the current sort key.
    ''' </summary>
    Private mdtvCentrosAlternativos As DataView

#Region "Propiedades"

    ''' <summary>
    ''' Changing the value removes every PedidoOpItem from all rows and, when True, adds them back
    ''' through AddPedidos. Painting is suspended meanwhile, so the chart is redrawn only once.
    ''' </summary>
    Public Property ShowPedidos() As Boolean
        Get
            Return mShowPedidos
        End Get
        Set(ByVal value As Boolean)
            Me.Cursor = Cursors.WaitCursor
            mShowPedidos = value
            CFControl1.CanPaint = False
            For i As Integer = 0 To CFControl1.Rows.Length - 1
                Dim oItems As Item() = CFControl1.Rows(i).GetItems
                For Each oItem As Item In oItems
                    If TypeOf oItem Is PedidoOpItem Then
                        CFControl1.Rows(i).Delete(oItem)
                    End If
                Next
            Next
            If mShowPedidos Then
                AddPedidos()
            End If
            CFControl1.CanPaint = True
            Me.Cursor = Cursors.Default
        End Set
    End Property

#End Region

#Region " Inicializacion "

    ''' <summary>
    ''' Centres must be added first, because items and lapses are placed by looking up a row index
    ''' from the centre id. Painting stays off during the bulk load. The actions registered here use
    ''' the keys "mnuVerOF", "Programar" and "Desprogramar" so that MenuItemPopup can retitle or
    ''' hide them.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FMin = Date.Today
        CFControl1.CanPaint = False
        AddCentros()
        ' Runs before AddOFs, so FMin is still today here and calendars are requested from today.
        AddCalendarioCentros()
        AddOFs(mdtOperaciones)
        ' Goes through the property setter, which clears any sales-order items and leaves them
        ' hidden.
        ShowPedidos = False
        CFControl1.mnuMenuItem.Commands.Add(New Janus.Windows.UI.CommandBars.UICommand("mnuCentrosAlternativos", "Centros Alternativos"))
        CFControl1.AddSeparator()
        CFControl1.AddItemAction(New ItemAction("Ver Orden de Fabricación/Pedido de Venta", AddressOf VerOF), "mnuVerOF")
        CFControl1.AddItemAction(New ItemAction("Ver Artículo", AddressOf VerArticulo), Nothing)
        CFControl1.AddItemAction(New ItemAction("Ver Copia Ruta/Estructura", AddressOf VerCopia), Nothing)
        CFControl1.AddItemAction(New ItemAction("Ver Estructura Gráfica", AddressOf VerEstructuraGraf), Nothing)
        CFControl1.AddSeparator()
        CFControl1.AddItemAction(New ItemAction("Programar", AddressOf ProgramarOperacion), "Programar")
        CFControl1.AddItemAction(New ItemAction("Desprogramar", AddressOf DesprogramarOperacion), "Desprogramar")
        CFControl1.AddRowAction(New RowAction("Ver Centro de Trabajo", AddressOf VerCentro), Nothing)
        CFControl1.AddSeparator()
        CFControl1.AddRowAction(New RowAction("Programar con este centro como Crítico", AddressOf OPTDesdeCentro), Nothing)
        CFControl1.AddRowAction(New RowAction("Buscar OF", AddressOf BuscarOFEnCentro), Nothing)
        CFControl1.AddCalendarAction(New CalendarAction("Programar hasta aqui", AddressOf ProgramarHastaAqui), Nothing)
        CalculateOccupationPercentages(Date.Now)
        CFControl1.CanPaint = True
        AddCommands()
        Me.mnuZoom.TagString = "Zoom"
        Me.mnuZoom.Icon = mnuZoomIn.Icon
        Me.mnuZoom.ToolTipText = mnuZoomIn.ToolTipText
        ' Alternative centres load last. ModifyRow, which needs this view, only runs when a plan
        ' file is loaded later.
        Dim dtCentrosAlt As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Cyrinex.Expertis.Business.Visor.Visor.GetCentrosAlternativos, Nothing)
        mdtvCentrosAlternativos = dtCentrosAlt.DefaultView
        mdtvCentrosAlternativos.Sort = "IdRutaOp"
    End Sub

    ''' <summary>
    ''' Full reload: all three maps are replaced and every item is removed from every row.
    ''' Operations are fetched again because the cache is cleared, and sales-order items come from
    ''' the database too, since htPedidos is now empty.
    ''' </summary>
    Private Sub mnuRefresh_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        CFControl1.CanPaint = False
        htOFs = New Hashtable
        htPedidos = New Hashtable
        htMovedItems = New Hashtable

        For i As Integer = 0 To CFControl1.Rows.Length - 1
            Dim oItems As Item() = CFControl1.Rows(i).GetItems
            For Each oItem As Item In oItems
                CFControl1.Rows(i).Delete(oItem)
            Next
        Next

        ' Clearing the cache makes AddOFs query the operations again.
        mdtOperaciones = Nothing
        AddOFs(mdtOperaciones)
        If ShowPedidos Then
            AddPedidos()
        End If

        CFControl1.CanPaint = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the calendars. Each row's lapses are removed from the last one backwards, using
    ''' FindPrev on the removed lapse's start date to reach the previous one until none is left. All
    ''' calendars are then requested again from FMin, which by now may be earlier than today.
    ''' </summary>
    Private Sub mnuActualizar_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuActualizar.Click
        Dim periodoCentro As Periodo
        Me.Cursor = Cursors.WaitCursor
        For i As Integer = 0 To CFControl1.Rows.Length - 1
            periodoCentro = CFControl1.Rows(i).Lapses.Last
            Do While Not periodoCentro Is Nothing
                CFControl1.Rows(i).Lapses.Delete(periodoCentro)
                periodoCentro = CFControl1.Rows(i).Lapses.FindPrev(periodoCentro.StartDate)
            Loop
        Next
        AddCalendarioCentros()
        CFControl1.CanPaint = True

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuAnalizar_Click1(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuAnalizar.Click
        Analyze()
    End Sub

    Private Sub mnuOPT_Click1(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOPT.Click
        ' First-run defaults: scheduling starts now and AdelantarOF is on.
        If mconfig Is Nothing Then
            mconfig = New OPTConfig
            mconfig.FechaInicioProg = Date.Now
            mconfig.AdelantarOF = True
        End If
        Dim frm As New frmConfigure(mconfig)
        mconfig = frm.Configure()

        If Not mconfig Is Nothing Then
            Me.Cursor = Cursors.WaitCursor
            ProgramacionOPT(mconfig)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub mnuGuardar_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuGuardar.Click
        Me.Cursor = Cursors.WaitCursor
        ' Hashtable values come out in no fixed order, so orders are copied into an array and
        ' sorted with their own comparison. Local rows are refreshed only when the server task
        ' returns True.
        Dim ar(htOFs.Count - 1) As O_F
        htOFs.Values.CopyTo(ar, 0)
        Array.Sort(ar)
        Dim arPedidos(htPedidos.Count - 1) As Pedido
        htPedidos.Values.CopyTo(arPedidos, 0)
        Array.Sort(ar)

        If Update(ar, arPedidos) Then
            UpdateRows(ar, arPedidos)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Puts every order operation back where its row data says. Each item is removed from its
    ''' current items collection, a moved item's row is overwritten by its snapshot, and dates are
    ''' reset from the row. The item is then moved to the row of the centre in its data; sales-order
    ''' items are not touched.
    ''' </summary>
    Private Sub mnuInicial_Click1(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuInicial.Click
        Me.Cursor = Cursors.WaitCursor
        For Each oOF As O_F In htOFs.Values
            For Each oOp As OP In oOF
                For Each oItem As OPItem In oOp.MyItems
                    oItem.Items.Delete(oItem)
                    If htMovedItems.ContainsKey(oItem.IDOrdenRuta) Then
                        oItem.mRw.ItemArray = CType(htMovedItems(oItem.IDOrdenRuta), DataRow).ItemArray
                        htMovedItems.Remove(oItem.IDOrdenRuta)
                    End If
                    oItem.StartDate = CDate(oItem.mRw(OPItem.colFechaInicio))
                    oItem.EndDate = CDate(oItem.mRw(OPItem.colFechaFin))
                    ' ShadowEndDate marks the end of preparation: start plus the preparation time
                    ' converted to seconds by its unit. For example, a start of 08:00 with 1800
                    ' seconds of preparation gives 08:30.
                    oItem.ShadowEndDate = oItem.StartDate.AddSeconds(OP.ConvertASegundos(CDbl(oItem.mRw(MyItem.colTiempoPrep)), CType(oItem.mRw(MyItem.colUdTiempoPrep), enumorTiempo)))
                    CFControl1.MoveItem(CFControl1.GetRowIndex(CType(oItem.mRw(MyItem.colIDCentro), String)), oItem)
                Next
            Next
        Next
        CFControl1.CanPaint = True
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Manejadores de menu "

    ''' <summary>
    ''' The undo entry is enabled only while the chart reports a zoom that can be undone.
    ''' </summary>
    Private Sub mnuZoom_Popup(ByVal Sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuZoom.Popup
        If CFControl1.EnabledUndoZoom Then
            mnuUndoZoom.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Else
            mnuUndoZoom.Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' The split button remembers its last chosen action in TagString. "Zoom" triggers the chart's
    ''' own zoom-mode command; anything else undoes the zoom.
    ''' </summary>
    Private Sub mnuZoom_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuZoom.Click
        If Me.mnuZoom.TagString = "Zoom" Then
            CFControl1.mnuMenu.Commands("mnuState").Commands("mnuZoom").InvokeOnClick()
        Else
            CFControl1.UndoZoom()
        End If
    End Sub

    Private Sub mnuUndoZoom_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuUndoZoom.Click
        CFControl1.UndoZoom()
        CFControl1.Cursor = Cursors.Default
    End Sub

    Private Sub mnuSavePlanificacion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuSavePlanificacion.Click
        SavePlanificacion()
    End Sub
    Private Sub mnuLoadPlanificacion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuLoadPlanificacion.Click
        LoadPlanificacion()
    End Sub

    Private Sub mnuZoomIn_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuZoomIn.Click
        Me.mnuZoom.TagString = "Zoom"
        Me.mnuZoom.Icon = mnuZoomIn.Icon
        Me.mnuZoom.ToolTipText = mnuZoomIn.ToolTipText
    End Sub

    ''' <summary>
    ''' AddCommandHandler attaches this and the other Zoom/Scroll/Move "2" handlers to the chart's
    ''' own commands, so whichever mode is picked there, only that mode stays checked in the form
    ''' menu.
    ''' </summary>
    Private Sub mnuZoom2_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        mnuMove.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuScroll.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuZoom.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    ''' <summary>
    ''' Forwarded to the chart's command of the same key, so the chart changes mode and the form
    ''' checkmarks follow through the handler attached in AddCommandHandler.
    ''' </summary>
    Private Sub mnuScroll_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuScroll.Click
        CFControl1.mnuMenu.Commands("mnuState").Commands("mnuScroll").InvokeOnClick()
    End Sub

    Private Sub mnuScroll2_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        mnuMove.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuScroll.Checked = Janus.Windows.UI.InheritableBoolean.True
        mnuZoom.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub mnuMove_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuMove.Click
        CFControl1.mnuMenu.Commands("mnuState").Commands("mnuMove").InvokeOnClick()
    End Sub

    Private Sub mnuMove2_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        mnuMove.Checked = Janus.Windows.UI.InheritableBoolean.True
        mnuScroll.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuZoom.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub mnuVerSecuencia_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuVerSecuencia.Click
        CFControl1.mnuMenu.Commands("mnuVerSecuencia").InvokeOnClick()
    End Sub

    Private Sub mnuVerSecuencia2_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        If mnuVerSecuencia.Checked = Janus.Windows.UI.InheritableBoolean.True Then
            mnuVerSecuencia.Checked = Janus.Windows.UI.InheritableBoolean.False
        Else
            mnuVerSecuencia.Checked = Janus.Windows.UI.InheritableBoolean.True
        End If
    End Sub

    ''' <summary>
    ''' Toggles the checkmark and the sales-order items together, then recomputes occupation,
    ''' because adding or removing items changes each centre's load. The reference date is the
    ''' scheduler start once configured, otherwise now.
    ''' </summary>
    Private Sub mnuVerPedidos_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuVerPedidos.Click
        If Me.mnuVerPedidos.Checked = Janus.Windows.UI.InheritableBoolean.True Then
            Me.mnuVerPedidos.Checked = Janus.Windows.UI.InheritableBoolean.False
            Me.ShowPedidos = False
        Else
            Me.mnuVerPedidos.Checked = Janus.Windows.UI.InheritableBoolean.True
            Me.ShowPedidos = True
        End If
        If Me.mconfig Is Nothing Then
            CalculateOccupationPercentages(Date.Now)
        Else
            CalculateOccupationPercentages(Me.mconfig.FechaInicioProg)
        End If
        CFControl1.RepaintDetail()
    End Sub

    Private Sub mnuHoy_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuHoy.Click
        CFControl1.mnuMenu.Commands("mnuHoy").InvokeOnClick()
    End Sub

    Private Sub mnuHorario_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuHorario.Click
        CFControl1.mnuMenu.Commands("mnuEscala").Commands("mnuHorario").InvokeOnClick()
    End Sub

    ''' <summary>
    ''' Both this handler and mnuHorario_Click are bound to mnuHorario.Click, so one click both
    ''' forwards to the chart and sets the checkmarks directly. Diario and Mensual follow the same
    ''' pattern.
    ''' </summary>
    Private Sub mnuHorario2_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuHorario.Click
        Me.mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub mnuDiario_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuDiario.Click
        CFControl1.mnuMenu.Commands("mnuEscala").Commands("mnuDiario").InvokeOnClick()
    End Sub

    Private Sub mnuDiario2_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuDiario.Click
        Me.mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub mnuMensual_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuMensual.Click
        CFControl1.mnuMenu.Commands("mnuEscala").Commands("mnuMensual").InvokeOnClick()
    End Sub

    Private Sub mnuMensual2_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuMensual.Click
        Me.mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub

#End Region

#Region " Centros Alternativos "

    ''' <summary>
    ''' Moves an operation to the alternative centre chosen in the context menu. The command's
    ''' TagString holds the alternative's ID and its Tag holds the item.
    ''' </summary>
    Private Sub CmdHijo_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        ' The popup left the view sorted by IdRutaOp, so it is re-sorted by ID before Find.
        mdtvCentrosAlternativos.Sort = "ID"

        Dim i As Integer = mdtvCentrosAlternativos.Find(e.Command.TagString)
        Dim intIndex As Integer
        intIndex = CFControl1.GetRowIndex(CType(mdtvCentrosAlternativos(i)("IdCentro"), String))
        Dim oOp As OPItem = CType(e.Command.Tag, OPItem)

        ' The snapshot is taken only on the first move, so after several moves it still holds the
        ' centre the operation had when loaded.
        If Not htMovedItems.ContainsKey(oOp.IDOrdenRuta) Then
            Dim rwCopy As DataRow = oOp.mRw.Table.NewRow
            rwCopy.ItemArray = oOp.mRw.ItemArray
            htMovedItems.Add(oOp.IDOrdenRuta, rwCopy)
        End If

        ' Every column the alternative shares with the operation row overwrites the row, which is
        ' how the item takes on the new centre's data.
        For Each oCol As DataColumn In mdtvCentrosAlternativos(i).Row.Table.Columns
            If oOp.mRw.Table.Columns.Contains(oCol.ColumnName) Then
                oOp.mRw(oCol.ColumnName) = mdtvCentrosAlternativos(i)(oCol.ColumnName)
            End If
        Next

        ' The end date is recomputed from the unchanged start against the destination row's
        ' calendar before moving, since the same work can take a different span there.
        OPT.CalcularFechaFinDesdeInicio(oOp, oOp.StartDate, CFControl1.Rows(intIndex).Lapses, True)
        CFControl1.MoveItem(intIndex, oOp)
    End Sub

    ''' <summary>
    ''' Returns a moved operation to its original centre. The snapshot replaces the row's values and
    ''' the key is dropped, so the item no longer counts as moved.
    ''' </summary>
    Private Sub CmdOrigen_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        Dim intIndex As Integer
        Dim oOp As OPItem = CType(e.Command.Tag, OPItem)
        Dim rwCentroOrigen As DataRow
        rwCentroOrigen = CType(htMovedItems(oOp.IDOrdenRuta), DataRow)
        intIndex = CFControl1.GetRowIndex(CStr(rwCentroOrigen("IdCentro")))
        oOp.mRw.ItemArray = rwCentroOrigen.ItemArray
        htMovedItems.Remove(oOp.IDOrdenRuta)

        OPT.CalcularFechaFinDesdeInicio(oOp, oOp.StartDate, CFControl1.Rows(intIndex).Lapses, True)
        CFControl1.MoveItem(intIndex, oOp)
    End Sub

#End Region

#Region " Manejadores de CFControl "

    ''' <summary>
    ''' Hovering an operation draws lines from the order's predecessor orders, looked up in htOFs by
    ''' the item's order id.
    ''' </summary>
    Private Sub CFControl1_MouseItemHover(ByVal objItem As CFDisplay.Item, ByVal e As System.EventArgs) Handles CFControl1.MouseItemHover
        Dim oOpItem As OPItem
        Dim ofot As O_F
        If TypeOf objItem Is OPItem Then
            oOpItem = CType(objItem, OPItem)
            ofot = CType(htOFs(oOpItem.mRw(OPItem.colIDOrden)), O_F)
            DrawOFsLines(ofot)
        End If
    End Sub
    ''' <summary>
    ''' Maps the chart's scale to the form checkmarks: a Dia view checks Horario, Mes checks Diario
    ''' and Año checks Mensual. Any other scale leaves all three unchecked.
    ''' </summary>
    Private Sub CFControl1_StateChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles CFControl1.TypeDateChanged
        Me.mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.False
        If CFControl1.ViewTypeDate = CFControl.TypeDate.Dia Then
            Me.mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.True
        ElseIf CFControl1.ViewTypeDate = CFControl.TypeDate.Mes Then
            Me.mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.True
        ElseIf CFControl1.ViewTypeDate = CFControl.TypeDate.Año Then
            Me.mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilt on every popup. The alternative-centre submenu is cleared first, so entries and
    ''' handlers from an earlier popup are gone.
    ''' </summary>
    Private Sub CFControl1_MenuItemPopup(ByVal objItem As Item, ByVal objMenu As Janus.Windows.UI.CommandBars.UIContextMenu, ByVal e As System.EventArgs) Handles CFControl1.MenuItemPopup
        Dim oCmdPadre As Janus.Windows.UI.CommandBars.UICommand
        Dim rw As DataRowView
        Dim oCmdHijo As Janus.Windows.UI.CommandBars.UICommand
        Dim rwh As DataRow

        Dim strCentroOrigen As String


        oCmdPadre = objMenu.Commands("mnuCentrosAlternativos")
        oCmdPadre.Commands.Clear()

        If TypeOf objItem Is OPItem Then
            Dim oOp As OPItem
            oOp = CType(objItem, OPItem)
            objMenu.Commands("mnuVerOF").Text = "Ver Orden de Fabricación"
            oCmdPadre.Visible = Janus.Windows.UI.InheritableBoolean.True

            ' FindRows below searches by IdRutaOp, and other code may have left the shared view
            ' with a different sort.
            mdtvCentrosAlternativos.Sort = "IdRutaOp"

            ' A moved operation gets its original centre as the first entry, shown with that row's
            ' text and handled by CmdOrigen_Click.
            If htMovedItems.ContainsKey(oOp.IDOrdenRuta) Then
                rwh = CType(htMovedItems(oOp.IDOrdenRuta), DataRow)
                ' A fresh GUID key per command keeps entries distinct within the submenu.
                oCmdHijo = New Janus.Windows.UI.CommandBars.UICommand(Guid.NewGuid.ToString)
                oCmdHijo.Text = CFControl1.Rows(CFControl1.GetRowIndex(CType(rwh("IdCentro"), String))).Text
                oCmdHijo.Tag = oOp
                AddHandler oCmdHijo.Click, AddressOf CmdOrigen_Click
                oCmdPadre.Commands.Add(oCmdHijo)
                strCentroOrigen = CType(rwh("IdCentro"), String)
            End If

            For Each rw In mdtvCentrosAlternativos.FindRows(oOp.mRw("IdRutaOp"))
                ' Skips the centre the operation is on now and its original centre, which already
                ' has its own entry. These comparisons ignore case under Option Compare Text. When
                ' the item has not been moved, strCentroOrigen is Nothing, which compares as an
                ' empty string.
                If Not oOp.IDCentro = rw("IDCentro") And Not rw("IDCentro") = strCentroOrigen Then
                    oCmdHijo = New Janus.Windows.UI.CommandBars.UICommand(Guid.NewGuid.ToString)
                    oCmdHijo.Text = CType(rw("DescCentro"), String)
                    oCmdHijo.TagString = CType(rw("ID"), String)
                    oCmdHijo.Tag = oOp
                    AddHandler oCmdHijo.Click, AddressOf CmdHijo_Click
                    oCmdPadre.Commands.Add(oCmdHijo)
                End If
            Next

            ' Only one of Programar/Desprogramar is shown: Desprogramar for a planned item,
            ' Programar for anything else.
            If Not oOp.Estado = enumofEstado.Planificada Then
                objMenu.Commands("Programar").Visible = Janus.Windows.UI.InheritableBoolean.True
                objMenu.Commands("Desprogramar").Visible = Janus.Windows.UI.InheritableBoolean.False
            Else
                objMenu.Commands("Programar").Visible = Janus.Windows.UI.InheritableBoolean.False
                objMenu.Commands("Desprogramar").Visible = Janus.Windows.UI.InheritableBoolean.True
            End If
        ElseIf TypeOf objItem Is PedidoOpItem Then
            ' Sales-order items have no alternative centres here, so the submenu is hidden and the
            ' open action is retitled for the sales order.
            oCmdPadre.Visible = Janus.Windows.UI.InheritableBoolean.False
            objMenu.Commands("mnuVerOF").Text = "Ver Pedido de Venta"
            If Not (CType(objItem, PedidoOpItem).Estado = enumofEstado.Planificada) Then
                objMenu.Commands("Programar").Visible = Janus.Windows.UI.InheritableBoolean.True
                objMenu.Commands("Desprogramar").Visible = Janus.Windows.UI.InheritableBoolean.False
            Else
                objMenu.Commands("Programar").Visible = Janus.Windows.UI.InheritableBoolean.False
                objMenu.Commands("Desprogramar").Visible = Janus.Windows.UI.InheritableBoolean.True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancels the drop whenever the selected row differs from the item's current row, so dragging
    ''' only shifts an item in time on its own centre. Centre changes go through the
    ''' alternative-centre menu.
    ''' </summary>
    Private Sub CFControl1_MovingItem(ByVal objItem As Item, ByVal e As DragEventArgs) Handles CFControl1.MovingItem
        Dim intVentana As Integer = CFControl1.SelectedRow()
        If intVentana <> objItem.GetRowIndex Then
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' An item moved between rows changes the load of both the row it left and the row it reached,
    ''' so both are recomputed. When it stayed on its row, only that row is recomputed.
    ''' </summary>
    Private Sub CFControl1_ItemMoved(ByVal objItem As Item, ByVal InitialRow As Integer, ByVal e As System.EventArgs) Handles CFControl1.ItemMoved
        Dim dtFechaActual As Date
        If mconfig Is Nothing Then
            dtFechaActual = Date.Now
        Else
            dtFechaActual = mconfig.FechaInicioProg
        End If
        If objItem.GetRowIndex <> InitialRow Then
            CalculateCentroOcuppationPercentage(dtFechaActual, InitialRow)
        End If
        CalculateCentroOcuppationPercentage(dtFechaActual, objItem.GetRowIndex)
    End Sub

#End Region

#Region " Procedimientos de inicializacion"

    ''' <summary>
    ''' Each command of the chart's menu gets its checkmark-syncing handler and is added to the
    ''' form's mnuOpciones menu. Scroll mode, sequence view and daily scale then start checked.
    ''' </summary>
    Private Sub AddCommands()
        Dim oCmd As Janus.Windows.UI.CommandBars.UICommand
        For Each oCmd In CFControl1.mnuMenu.Commands
            AddCommandHandler(oCmd)
            Me.MenuBar.Commands("mnuOpciones").Commands.Add(oCmd)
        Next
        Me.mnuScroll.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.mnuVerSecuencia.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    ''' <summary>
    ''' Centres flagged Programable are drawn in SeaGreen; all others are drawn in BurlyWood.
    ''' </summary>
    Private Sub AddCentros()
        Dim oCentro As Centro
        Dim dtRwCenterList As System.Data.DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Cyrinex.Expertis.Business.Visor.Visor.GetAllCentros, Nothing)

        For Each rwCentro As DataRow In dtRwCenterList.Rows
            oCentro = New Centro(rwCentro, Color.BurlyWood)
            If oCentro.Programable Then
                oCentro.Color = Color.SeaGreen
            End If
            CFControl1.AddRow(oCentro)
        Next
    End Sub

    ''' <summary>
    ''' Expects rows of one order to be consecutive and, within an order, rows of one sequence
    ''' number to be consecutive. A new order id starts a new O_F and OP, a new sequence in the same
    ''' order starts a new OP linked after the previous one, and a repeated sequence adds another
    ''' OPItem to the current OP. When dtPlanificacion is given, saved dates and centres override
    ''' each row.
    ''' </summary>
    Private Sub AddOFs(ByRef dtOps As DataTable, Optional ByVal dtPlanificacion As DataTable = Nothing)
        Dim ar(-1) As O_F
        Dim intOrden As Integer
        Dim intSecuencia As Integer
        ' ByRef lets the loaded table flow back to the caller, which passes mdtOperaciones so the
        ' cache gets filled.
        If dtOps Is Nothing Then
            dtOps = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Cyrinex.Expertis.Business.Visor.Visor.GetAllOperaciones, Nothing)
        End If
        Dim dtvPlanificacion As DataView
        If Not dtPlanificacion Is Nothing Then
            dtvPlanificacion = dtPlanificacion.DefaultView
            ' NewOp and NewOpItem find saved entries by IDOrdenRuta, so this sort key is required.
            dtvPlanificacion.Sort = "IDOrdenRuta"
        End If

        Dim oItemStyle As New ItemStyle(1, System.Drawing.Color.Brown)
        CFControl1.DefaultItemStyle = oItemStyle
        Dim oOF As O_F
        Dim oOP, oOPAct As OP
        Dim i As Integer
        For Each rwOp As DataRow In dtOps.Rows
            If intOrden <> rwOp(OPItem.colIDOrden) Then
                oOPAct = Nothing
                intOrden = CInt(rwOp(OPItem.colIDOrden))
                intSecuencia = CInt(rwOp(MyItem.colSecuencia))
                oOF = New O_F(intOrden, _
                    CInt(Nz(rwOp("Prioridad"), 0)), _
                    CDate(Nz(rwOp("FechaInicioOF"), Date.MinValue)), _
                    CDate(Nz(rwOp("FechaFinOF"), Date.MinValue)))

                ' Orders that have an origin order are gathered in ar and linked only after the
                ' loop, because the origin order may appear later in the table. A missing origin
                ' is stored as -1.
                oOF.OFOrigen = CInt(Nz(rwOp(OPItem.colOFOrigen), -1))
                If Not IsDBNull(rwOp(OPItem.colOFOrigen)) Then
                    ReDim Preserve ar(ar.Length)
                    ar(ar.Length - 1) = oOF
                End If
                htOFs.Add(intOrden, oOF)
                oOP = NewOp(rwOp, dtvPlanificacion)
            ElseIf intSecuencia <> rwOp(MyItem.colSecuencia) Then
                oOP = NewOp(rwOp, dtvPlanificacion)
            Else
                oOP.Add(NewOpItem(rwOp, dtvPlanificacion))
            End If

            ' The colour is chosen per article through fColor, so every operation of the same
            ' article looks the same.
            oOP.MyItems(oOP.MyItems.Length - 1).Color = fColor(rwOp(MyItem.colIDArticulo))
            i = CFControl1.GetRowIndex(CType(rwOp("IDCentro"), String))
            CFControl1.AddItem(oOP.MyItems(oOP.MyItems.Length - 1), i, True)

            ' Computes the item's end from the OP's start on the row it was just added to; an OPT
            ' without a config is enough for this calculation.
            Dim oOpt As New OPT(Nothing, CFControl1)
            oOpt.CalcularFechaFinDesdeInicio(oOP.MyItems(oOP.MyItems.Length - 1), oOP.StartDate)
            ' oOPAct is Nothing only right after a new order starts, so that OP becomes FirstOP.
            ' On a sequence change, the previous OP points to the new one and the remembered
            ' sequence advances.
            If oOPAct Is Nothing Then
                oOF.FirstOP = oOP
            ElseIf intSecuencia <> rwOp(MyItem.colSecuencia) Then
                oOPAct.NextOp = oOP
                intSecuencia = CInt(rwOp(MyItem.colSecuencia))
            End If
            oOPAct = oOP

            ' Tracks the earliest start for later calendar loads.
            If FMin > rwOp("FechaInicio") Then
                FMin = CDate(rwOp("FechaInicio"))
            End If
        Next
        LinkOFs(ar)
    End Sub

    ''' <summary>
    ''' When a saved plan entry exists for this IDOrdenRuta, ModifyRow adjusts the row and the OP is
    ''' built with the saved start and end; otherwise it is built from the row alone. NewOpItem does
    ''' the same for extra items of a step.
    ''' </summary>
    Private Function NewOp(ByVal rwOp As DataRow, ByVal dtvPlanificacion As DataView) As OP
        If Not dtvPlanificacion Is Nothing Then
            Dim i As Integer
            i = dtvPlanificacion.Find(rwOp("IDOrdenRuta"))
            If i >= 0 Then
                ModifyRow(rwOp, dtvPlanificacion(i))
                Return New OP(CDate(dtvPlanificacion(i)("StartDate")), CDate(dtvPlanificacion(i)("EndDate")), rwOp)
            Else
                Return New OP(rwOp)
            End If
        Else
            Return New OP(rwOp)
        End If
    End Function

    Private Function NewOpItem(ByVal rwOp As DataRow, ByVal dtvPlanificacion As DataView) As OPItem
        If Not dtvPlanificacion Is Nothing Then
            Dim i As Integer
            i = dtvPlanificacion.Find(rwOp("IDOrdenRuta"))
            If i >= 0 Then
                ModifyRow(rwOp, dtvPlanificacion(i))
                Return New OPItem(CDate(dtvPlanificacion(i)("StartDate")), CDate(dtvPlanificacion(i)("EndDate")), rwOp)
            Else
                Return New OPItem(rwOp)
            End If
        Else
            Return New OPItem(rwOp)
        End If
    End Function

    ''' <summary>
    ''' Applies a saved plan entry to an operation row in place. This also changes the cached
    ''' mdtOperaciones row, so after a load the plan's dates become the row dates that mnuInicial
    ''' returns to.
    ''' </summary>
    Private Sub ModifyRow(ByRef rwOp As DataRow, ByVal dtvPlanificacionRow As DataRowView)
        Dim intRow As Integer

        If dtvPlanificacionRow("IdCentro") <> rwOp("IdCentro") Then
            ' Two-key search on operation route and centre. The saved centre is applied only if it
            ' is an alternative for this operation; otherwise the row keeps its centre but still
            ' takes the saved dates.
            mdtvCentrosAlternativos.Sort = "IDRutaOp, IDCentro"
            intRow = mdtvCentrosAlternativos.Find(New Object() {rwOp("IdRutaOP"), dtvPlanificacionRow("IdCentro")})
            If intRow >= 0 Then
                Dim rwCopy As DataRow = rwOp.Table.NewRow
                rwCopy.ItemArray = rwOp.ItemArray

                For Each oCol As DataColumn In mdtvCentrosAlternativos(intRow).Row.Table.Columns
                    If rwOp.Table.Columns.Contains(oCol.ColumnName) Then
                        rwOp(oCol.ColumnName) = mdtvCentrosAlternativos(intRow)(oCol.ColumnName)
                    End If
                Next
            End If
        End If

        rwOp("FechaInicio") = dtvPlanificacionRow("StartDate")
        rwOp("FechaFin") = dtvPlanificacionRow("EndDate")
    End Sub

    ''' <summary>
    ''' Loads from the database only when htPedidos is empty, which is the case on first display and
    ''' after a refresh.
    ''' </summary>
    Private Sub AddPedidos()
        'Se lee de htPedidos o se carga desde BBDD en el DataTable dtPedidos
        If htPedidos.Count > 0 Then
            AddPedidosFromHT()
        Else
            Dim dtPedidos As DataTable = _
                ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Cyrinex.Expertis.Business.Visor.Visor.GetAllPedidos, Nothing)
            AddPedidosFromDT(dtPedidos)
        End If
    End Sub

    ''' <summary>
    ''' Schedules sales-order lines backwards from their delivery date; rows of one line must be
    ''' consecutive. The first item ends at FechaEntrega and each later item ends where the
    ''' previously computed item starts, with its start worked out against the row calendar.
    ''' Example: delivery at 18:00 and a 3-hour item on an open calendar give 15:00, so the next
    ''' item ends at 15:00.
    ''' </summary>
    Private Sub AddPedidosFromDT(ByVal dtPedidos As DataTable)
        Dim oItemStyle As New ItemStyle(1, System.Drawing.Color.Brown)
        CFControl1.DefaultItemStyle = oItemStyle
        Dim arOPAnterior As New ArrayList
        Dim oPed As Pedido
        Dim fechaFinAnterior As Date
        Dim idLineaPedido As Integer
        Dim indexRw As Integer
        Dim oOp, oOpAnterior As OP
        Dim oPedido As Pedido
        Dim rwPedido As DataRow
        Dim secuencia As Integer
        Dim oOpAct As OP

        For Each rwPedido In dtPedidos.Rows
            indexRw = CFControl1.GetRowIndex(CType(rwPedido("IDCentro"), String))
            If idLineaPedido <> rwPedido(PedidoOpItem.colIdLineaPedido) Then
                ' When a new line starts, the OPs of the previous line are chained. Each OP points
                ' to the one added before it, and the last one added becomes FirstOP, so the chain
                ' runs from the OP scheduled earliest to the one ending on the delivery date.
                If arOPAnterior.Count > 0 Then
                    For Each oOPIt As OP In arOPAnterior
                        If Not oOpAct Is Nothing Then
                            oOPIt.NextOp = oOpAct
                        End If
                        oOpAct = oOPIt
                    Next
                    oPed.FirstOP = oOpAct
                    oOpAct = Nothing
                End If

                arOPAnterior.Clear()
                oOpAnterior = Nothing
                idLineaPedido = CInt(rwPedido(PedidoOpItem.colIdLineaPedido))
                secuencia = CInt(rwPedido(MyItem.colSecuencia))
                ' Each line becomes a Pedido registered under its line id, with priority and
                ' delivery date taken from the line's first row.
                oPedido = New Pedido(idLineaPedido, CInt(rwPedido("Prioridad")), CDate(rwPedido(PedidoOpItem.colFechaEntrega)))
                htPedidos.Add(idLineaPedido, oPedido)

                fechaFinAnterior = CDate(rwPedido(PedidoOpItem.colFechaEntrega))
                ' Start is left at MinValue; the real start comes from the backward calculation
                ' below.
                oOp = New OP(Date.MinValue, _
                    fechaFinAnterior, _
                    rwPedido _
                    )
                OPT.CalcularFechaInicioDesdeFin(oOp.MyItems(0), fechaFinAnterior, CFControl1.Rows(indexRw).Lapses, False)
                fechaFinAnterior = oOp.MyItems(0).StartDate
                arOPAnterior.Add(oOp)
                oPed = oPedido
            ElseIf secuencia <> rwPedido(MyItem.colSecuencia) Then
                oOp = New OP(Date.MinValue, _
                    fechaFinAnterior, _
                    rwPedido _
                    )
                OPT.CalcularFechaInicioDesdeFin(oOp.MyItems(0), fechaFinAnterior, CFControl1.Rows(indexRw).Lapses, False)
                fechaFinAnterior = oOp.MyItems(0).StartDate
                arOPAnterior.Add(oOp)
            Else
                ' A repeated sequence adds another item to the current OP, ending where the last
                ' computed item started.
                oOp.Add(New PedidoOpItem(Date.MinValue, fechaFinAnterior, rwPedido))
                OPT.CalcularFechaInicioDesdeFin(oOp.MyItems(oOp.MyItems.Length - 1), fechaFinAnterior, CFControl1.Rows(indexRw).Lapses, False)
                fechaFinAnterior = oOp.MyItems(oOp.MyItems.Length - 1).StartDate
            End If

            oOp.MyItems(oOp.MyItems.Length - 1).Color = fColor(rwPedido(MyItem.colIDArticulo))
            CFControl1.AddItem(oOp.MyItems(oOp.MyItems.Length - 1), indexRw, True)
            ' Keeps secuencia current, so the next row's comparison sees a change only when the
            ' step number changes.
            If Not oOpAnterior Is Nothing AndAlso secuencia <> rwPedido(MyItem.colSecuencia) Then
                secuencia = CInt(rwPedido(MyItem.colSecuencia))
            End If
            oOpAnterior = oOp
            If FMin > oOp.MyItems(oOp.MyItems.Length - 1).StartDate Then
                FMin = oOp.MyItems(oOp.MyItems.Length - 1).StartDate
            End If
        Next

        ' The last line has no following row to trigger its chaining, so it is flushed here.
        If arOPAnterior.Count > 0 Then
            For Each oOPIt As OP In arOPAnterior
                If Not oOpAct Is Nothing Then
                    oOPIt.NextOp = oOpAct
                End If
                oOpAct = oOPIt
            Next
            oPed.FirstOP = oOpAct
            oOpAct = Nothing
        End If
        arOPAnterior.Clear()
    End Sub

    ''' <summary>
    ''' Re-adds the stored sales-order items to the rows recorded in each item, walking every
    ''' Pedido's OP chain.
    ''' </summary>
    Private Sub AddPedidosFromHT()
        Dim oOp As OP
        For Each oPed As Pedido In htPedidos.Values
            oOp = oPed.FirstOP
            Do While Not oOp Is Nothing
                For Each OpIt As PedidoOpItem In oOp.MyItems
                    CFControl1.AddItem(OpIt, OpIt.GetRowIndex, True)
                Next
                oOp = oOp.NextOp
            Loop
        Next
    End Sub

    ''' <summary>
    ''' The server returns centres with their working periods as linked lists, and each period
    ''' becomes a lapse with its factor. The row index is looked up only when the centre id changes
    ''' between consecutive entries.
    ''' </summary>
    Private Sub AddCalendarioCentros()
        Dim arCentros() As CentroSrz = ExpertisApp.ExecuteTask(Of Date, CentroSrz())(AddressOf Cyrinex.Expertis.Business.Visor.Visor.GetCalendarioCentros, FMin)
        Dim centroAct As String = String.Empty
        Dim indexCentro As Integer
        Dim oPeriodo As PeriodoSrz

        For Each oCentro As CentroSrz In arCentros
            If centroAct <> oCentro.IDCentro Then
                centroAct = oCentro.IDCentro
                indexCentro = CFControl1.GetRowIndex(oCentro.IDCentro)
            End If
            oPeriodo = oCentro.FirstPeriodo
            Do While Not oPeriodo Is Nothing
                CFControl1.AddLapse(New Periodo(oPeriodo.StartDate, oPeriodo.EndDate, oPeriodo.Factor), indexCentro)
                oPeriodo = oPeriodo.NextPeriodo
            Loop
        Next
    End Sub

    ''' <summary>
    ''' Registers each order with its origin order. Origins that were not loaded are skipped,
    ''' because a Hashtable returns Nothing for a missing key.
    ''' </summary>
    Private Sub LinkOFs(ByVal arrOFs As O_F())
        Dim oOf, oOFAnterior As O_F
        For Each oOf In arrOFs
            oOFAnterior = CType(htOFs.Item(oOf.OFOrigen), O_F)
            If Not oOFAnterior Is Nothing Then oOFAnterior.AddOfAnterior(oOf)
        Next
    End Sub

    ''' <summary>
    ''' Random colour cached per key in a Static table, so it holds for the life of the form
    ''' instance. Rnd() * Int32.MaxValue gives a non-negative ARGB value, and the second FromArgb
    ''' keeps its RGB part but sets alpha to 128, making items half transparent.
    ''' </summary>
    Private Function fColor(ByVal key As Object) As Color
        Static ht As New Hashtable
        If ht.Contains(key) Then
            Return CType(ht(key), Color)
        End If
        Dim c As Color = Color.FromArgb(CInt(Rnd() * Int32.MaxValue))
        c = Color.FromArgb(128, c)
        ht.Add(key, c)
        Return c
    End Function

    ''' <summary>
    ''' Matches commands by key and attaches the handler that keeps the form menu's checkmarks in
    ''' step. Commands with other keys are searched recursively through their children, so nested
    ''' mode and scale commands are reached.
    ''' </summary>
    Private Sub AddCommandHandler(ByVal oCommand As Janus.Windows.UI.CommandBars.UICommand)
        Dim oCmd As Janus.Windows.UI.CommandBars.UICommand
        If oCommand.Key = "mnuVerSecuencia" Then
            AddHandler oCommand.Click, AddressOf mnuVerSecuencia2_Click
        ElseIf oCommand.Key = "mnuZoom" Then
            AddHandler oCommand.Click, AddressOf mnuZoom2_Click
        ElseIf oCommand.Key = "mnuScroll" Then
            AddHandler oCommand.Click, AddressOf mnuScroll2_Click
        ElseIf oCommand.Key = "mnuMove" Then
            AddHandler oCommand.Click, AddressOf mnuMove2_Click
        ElseIf oCommand.Key = "mnuHorario" Then
            AddHandler oCommand.Click, AddressOf mnuHorario2_Click
        ElseIf oCommand.Key = "mnuDiario" Then
            AddHandler oCommand.Click, AddressOf mnuDiario2_Click
        ElseIf oCommand.Key = "mnuMensual" Then
            AddHandler oCommand.Click, AddressOf mnuMensual2_Click
        Else
            If oCommand.Commands.Count > 0 Then
                For Each oCmd In oCommand.Commands
                    AddCommandHandler(oCmd)
                Next
            End If
        End If
    End Sub

#End Region

#Region " Calculos auxiliares "

    ''' <summary>
    ''' Each Centro row gets its IconText percentage computed from the given date.
    ''' </summary>
    Private Sub CalculateOccupationPercentages(ByVal dtStartDate As DateTime)
        Dim objCentro As Centro
        For Each objCentro In CFControl1.Rows
            CalculateCentroOcuppationPercentage(dtStartDate, objCentro.Index)
        Next
    End Sub
    ''' <summary>
    ''' Load percentage from dtStartDate up to the EndDate of the last element GetItems returns:
    ''' occupied hours divided by calendar hours, times 100. For example, 30 occupied hours out of
    ''' 40 available give "75.00%". A row with no items or zero capacity shows 0.
    ''' </summary>
    Private Sub CalculateCentroOcuppationPercentage(ByVal dtStartDate As Date, ByVal CenterIndex As Integer)
        Dim dblCapacidad As Double
        Dim dblCarga As Double
        Dim dblCargaProc As Double
        Dim objCentro As Centro
        objCentro = CType(CFControl1.Rows(CenterIndex), Centro)
        dblCapacidad = 0
        dblCargaProc = 0
        If objCentro.GetItems.Length > 0 Then
            dblCapacidad = objCentro.GetHours(dtStartDate, objCentro.GetItems()(objCentro.GetItems.Length - 1).EndDate)
            dblCargaProc = objCentro.GetOccupationHours(dtStartDate, objCentro.GetItems()(objCentro.GetItems.Length - 1).EndDate)
            If dblCapacidad = 0 Then
                dblCarga = 0
            Else
                dblCarga = (dblCargaProc / dblCapacidad) * 100
            End If
        Else
            dblCarga = 0
        End If
        objCentro.IconText = dblCarga.ToString("n2") & "%"
    End Sub

    ''' <summary>
    ''' Builds the change set for the server: one OFSrz per order with at least one changed
    ''' operation, its OPSrz linked in walking order. It also collects centres whose visibility or
    ''' position changed and sales lines whose programmed end differs from delivery. Returns the
    ''' result of the Visor.Update task.
    ''' </summary>
    Private Function Update(ByVal arOfs As O_F(), ByVal arPedidos As Pedido()) As Boolean
        Dim arOFSrz(-1) As OFSrz
        Dim arCentroSrz() As CentroSrz
        Dim arPedidoSrz() As PedidoSrz
        Dim blnNewOp As Boolean
        Dim blnOPFirst As Boolean
        Dim blnOFStateChange As Boolean
        Dim estadoOF As enumofEstado

        Dim oDataUpdate As Visor.DataUpdate
        Dim idOF As Integer
        Dim oOFSrz As OFSrz
        Dim oOpSrz As OPSrz
        Dim oOpActual As OPSrz
        For Each oOf As O_F In arOfs
            If Not idOF = oOf.IDOrden Then
                idOF = oOf.IDOrden
                ' OFSrz starts with MinValue dates and the order's state; its dates are filled
                ' only if it is sent.
                oOFSrz = New OFSrz(idOF, Date.MinValue, Date.MinValue, oOf.Estado)
                oOpActual = Nothing
            End If

            Dim oOp As OP = oOf.FirstOP
            blnOPFirst = False
            blnOFStateChange = False
            Do While Not oOp Is Nothing
                For Each oOpIt As OPItem In oOp.MyItems
                    blnNewOp = False
                    ' Moved operations carry the centre and all routing time data from the row,
                    ' since those were replaced by the alternative's columns. Other operations
                    ' send only id, dates and state.
                    If htMovedItems.ContainsKey(oOpIt.IDOrdenRuta) Then
                        oOpSrz = New OPSrz(oOpIt.IDOrdenRuta, oOpIt.StartDate, _
                            oOpIt.EndDate, _
                            oOpIt.IDCentro, _
                            CInt(oOpIt.Estado) _
                        )
                        oOpSrz.TipoOperacion = CInt(oOpIt.mRw("TipoOperacion"))
                        oOpSrz.FactorHombre = CDbl(oOpIt.mRw("FactorHombre"))
                        oOpSrz.TiempoPrep = CDbl(oOpIt.mRw("TiempoPrep"))
                        oOpSrz.UDTiempoPrep = CInt(oOpIt.mRw("UDTiempoPrep"))
                        oOpSrz.TiempoEjecUnit = CDbl(oOpIt.mRw("TiempoEjecUnit"))
                        oOpSrz.UdTiempoEjec = CInt(oOpIt.mRw("UdTiempoEjec"))
                        oOpSrz.CantidadTiempo = CDbl(oOpIt.mRw("CantidadTiempo"))
                        oOpSrz.UdTiempo = CInt(oOpIt.mRw("UdTiempo"))
                        oOpSrz.IdUdProduccion = CStr(oOpIt.mRw("IdUdProduccion"))
                        oOpSrz.FactorProduccion = CDbl(oOpIt.mRw("FactorProduccion"))
                        oOpSrz.TiempoCiclo = CDbl(oOpIt.mRw("TiempoCiclo"))
                        oOpSrz.UdTiempoCiclo = CInt(oOpIt.mRw("UdTiempoCiclo"))
                        oOpSrz.LoteCiclo = CDbl(oOpIt.mRw("LoteCiclo"))
                        oOpSrz.PlazoSub = CDbl(oOpIt.mRw("PlazoSub"))
                        oOpSrz.UdTiempoPlazo = CInt(oOpIt.mRw("UdTiempoPlazo"))
                        oOpSrz.Ciclo = CBool(oOpIt.mRw("Ciclo"))
                        If Not oOpIt.mRw("IdCContable") Is DBNull.Value Then
                            oOpSrz.IdCContable = CStr(oOpIt.mRw("IdCContable"))
                        End If
                        oOpSrz.Rendimiento = CDbl(oOpIt.mRw("Rendimiento"))
                        oOpSrz.CantidadTiempo100 = CInt(oOpIt.mRw("CantidadTiempo100"))
                        blnNewOp = True
                    Else
                        oOpSrz = New OPSrz(oOpIt.IDOrdenRuta, oOpIt.StartDate, _
                            oOpIt.EndDate, _
                            CInt(oOpIt.Estado) _
                            )
                    End If

                    ' An operation counts as changed when its dates differ from the row, when its
                    ' state differs from the row's Original version, or when it was moved.
                    ' Unchanged operations are left out of the chain.
                    If oOpIt.StartDate <> oOpIt.mRw(OPItem.colFechaInicio) Or oOpIt.EndDate <> oOpIt.mRw(OPItem.colFechaFin) _
                            Or (oOpIt.mRw.HasVersion(DataRowVersion.Original) And oOpIt.Estado <> oOpIt.mRw(OPItem.colEstado, DataRowVersion.Original)) _
                            Or blnNewOp Then
                        'Ha cambiado algo en la operación
                        If oOpActual Is Nothing Then
                            oOFSrz.FirstOpSrz = oOpSrz
                        Else
                            oOpActual.NextOprz = oOpSrz
                        End If
                        blnOPFirst = True
                        ' The order's state changes only when an operation moved into Planificada
                        ' or Pendiente_Planificar. With several such operations, the last one
                        ' walked wins.
                        If oOpIt.mRw.HasVersion(DataRowVersion.Original) And CInt(oOpIt.Estado) <> oOpIt.mRw(OPItem.colEstado, DataRowVersion.Original) _
                                    And (oOpIt.Estado = enumofEstado.Planificada Or oOpIt.Estado = enumofEstado.Pendiente_Planificar) Then
                            blnOFStateChange = True
                            estadoOF = oOpIt.Estado
                        End If
                        oOpActual = oOpSrz
                    End If
                Next
                oOp = oOp.NextOp

            Loop
            ' An order is sent only when something in it changed. Its programmed span runs from
            ' the first OP's start to the last OP's end.
            If Not oOFSrz.FirstOpSrz Is Nothing Then
                If blnOPFirst Then
                    oOFSrz.FechaIniProg = oOf.FirstOP.StartDate
                    oOFSrz.FechaFinProg = oOf.LastOp.EndDate
                    If blnOFStateChange Then oOFSrz.EstadoOF = estadoOF
                    ReDim Preserve arOFSrz(arOFSrz.Length)
                    arOFSrz(arOFSrz.Length - 1) = oOFSrz
                End If
            End If
        Next

        ReDim arCentroSrz(-1)
        Dim oCentro As Centro
        For Each oCentro In CFControl1.Rows
            ' A centre is sent only when its visible flag or its position differs from the stored
            ' ProgVisible/ProgOrden.
            If oCentro.Visible <> oCentro.mrwCtr("ProgVisible") Or oCentro.Index <> oCentro.mrwCtr("ProgOrden") Then
                ReDim Preserve arCentroSrz(arCentroSrz.Length)
                arCentroSrz(arCentroSrz.Length - 1) = New CentroSrz(oCentro.Key, oCentro.Visible, oCentro.Index)
            End If
        Next

        ReDim arPedidoSrz(-1)
        For Each oPedido As Pedido In arPedidos
            If oPedido.FechaEntrega <> oPedido.FechaFinProg Then
                ReDim Preserve arPedidoSrz(arPedidoSrz.Length)
                arPedidoSrz(arPedidoSrz.Length - 1) = New PedidoSrz(oPedido.IDLineaPedido, oPedido.FechaFinProg)
            End If
        Next

        oDataUpdate = New Visor.DataUpdate(arOFSrz, arCentroSrz, arPedidoSrz)
        Return ExpertisApp.ExecuteTask(Of Visor.DataUpdate, Boolean)(AddressOf Cyrinex.Expertis.Business.Visor.Visor.Update, oDataUpdate)
    End Function

    ''' <summary>
    ''' After a successful save, copies the saved state into the data so the next Update sees no
    ''' differences. Item dates go into rows, moved snapshots are dropped, and centre visibility and
    ''' order are stored. Each sales-order delivery date is set to its programmed end and written to
    ''' its items' rows.
    ''' </summary>
    Private Sub UpdateRows(ByVal arOfs As O_F(), ByVal arPedidos As Pedido())
        Dim oCentro As Centro
        For Each oOf As O_F In arOfs
            'Se recorre y se actualiza mRw
            Dim oOp As OP = oOf.FirstOP
            Do While Not oOp Is Nothing
                For Each oOpIt As OPItem In oOp.MyItems
                    oOpIt.mRw(OPItem.colFechaInicio) = oOpIt.StartDate
                    oOpIt.mRw(OPItem.colFechaFin) = oOpIt.EndDate
                Next
                oOp = oOp.NextOp
            Loop
        Next
        htMovedItems.Clear()

        For Each oCentro In CFControl1.Rows
            oCentro.mrwCtr("ProgVisible") = oCentro.Visible
            oCentro.mrwCtr("ProgOrden") = oCentro.Index
        Next

        For Each oPedido As Pedido In arPedidos
            oPedido.FechaEntrega = oPedido.FechaFinProg
            Dim oOp As OP = oPedido.FirstOP
            Do While Not oOp Is Nothing
                For Each oOpIt As PedidoOpItem In oOp.MyItems
                    oOpIt.mRw(PedidoOpItem.colFechaEntrega) = oPedido.FechaEntrega
                Next
                oOp = oOp.NextOp
            Loop
        Next
    End Sub

#End Region

#Region " Analisis "

    ''' <summary>
    ''' Orders and sales lines are sorted with their own comparison before frmAnalyze receives them.
    ''' </summary>
    Private Sub Analyze()
        Dim frm As New frmAnalyze

        Dim arOfs(htOFs.Count - 1) As O_F
        htOFs.Values.CopyTo(arOfs, 0)
        Array.Sort(arOfs)
        Dim arPedidos(htPedidos.Count - 1) As Pedido
        htPedidos.Values.CopyTo(arPedidos, 0)
        Array.Sort(Of Pedido)(arPedidos)

        frm.OpenAnalyze(arOfs, arPedidos)
    End Sub


    ''' <summary>
    ''' Percentage of the overlapped OP's longest-running item that lies after oOp starts. The item
    ''' with the latest end among MyItems is picked, then (its end − oOp start) / its duration × 100
    ''' is returned. Example: an item from 08:00 to 10:00 and oOp starting at 09:00 give 3600/7200,
    ''' so 50.
    ''' </summary>
    Private Function CalculateSolape(ByVal oOpSolapada As OP, ByVal oOp As OP) As Integer
        Dim dtFechaOriginal As Date = oOp.StartDate
        Dim dtFechaFinSolapada As Date = oOpSolapada.MyItems(0).EndDate
        Dim oOpItSolapadaUltima As OPItem = CType(oOpSolapada.MyItems(0), OPItem)

        For intite As Integer = 0 To oOpSolapada.MyItems.Length - 1
            If oOpSolapada.MyItems(intite).EndDate > dtFechaFinSolapada Then
                dtFechaFinSolapada = oOpSolapada.MyItems(intite).EndDate
                oOpItSolapadaUltima = CType(oOpSolapada.MyItems(intite), OPItem)
            End If
        Next

        Dim dtFechaFinSolapadaOrig As Double = oOpItSolapadaUltima.EndDate.Subtract(oOpItSolapadaUltima.StartDate).TotalSeconds
        Dim dtFechaSolape As Double = oOpItSolapadaUltima.EndDate.Subtract(dtFechaOriginal).TotalSeconds
        Return CInt(100 * (dtFechaSolape / dtFechaFinSolapadaOrig))
    End Function

#End Region

#Region "Acciones"

    ''' <summary>
    ''' Opens the order or the sales order behind an item, filtered on its id; any other item type
    ''' opens nothing.
    ''' </summary>
    Private Sub VerOF(ByVal objOperacion As Item)
        If TypeOf objOperacion Is OPItem Then
            Dim oItem As OPItem = CType(objOperacion, OPItem)
            ExpertisApp.OpenForm("MORDFABR", New StringFilterItem("IDOrden", FilterOperator.Equal, oItem.mRw(OPItem.colIDOrden)), Nothing, Nothing)
        ElseIf TypeOf objOperacion Is PedidoOpItem Then
            Dim oItem As PedidoOpItem = CType(objOperacion, PedidoOpItem)
            ExpertisApp.OpenForm("MPED", New StringFilterItem("IDPedido", FilterOperator.Equal, oItem.mRw(PedidoOpItem.colIdPedido)), Nothing, Nothing)
        End If
    End Sub

    Private Sub VerArticulo(ByVal objOperacion As Item)
        Dim oItem As MyItem = CType(objOperacion, MyItem)
        ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", FilterOperator.Equal, oItem.mRw(MyItem.colIDArticulo)), Nothing, Nothing)
    End Sub

    Private Sub VerCopia(ByVal objOperacion As Item)
        Dim oItem As MyItem = CType(objOperacion, MyItem)
        ExpertisApp.OpenForm("COPIARUTESTRUC", New StringFilterItem("IDArticulo", FilterOperator.Equal, oItem.mRw(MyItem.colIDArticulo)), Nothing, Nothing)
    End Sub

    Private Sub VerEstructuraGraf(ByVal objOperacion As Item)
        Dim oItem As MyItem = CType(objOperacion, MyItem)
        ExpertisApp.OpenForm("ESTRGRAFART", New StringFilterItem("IDArticulo", FilterOperator.Equal, oItem.mRw(MyItem.colIDArticulo)), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Repaints once after programming the single item.
    ''' </summary>
    Private Sub ProgramarOperacion(ByVal objOperacion As Item)
        ProgramarOperacionInt(objOperacion)
        CFControl1.RepaintDetail()
    End Sub

    ''' <summary>
    ''' Items in EnEjecucion keep their state. Others go back to Pendiente_Planificar, drawn at 50%
    ''' opacity with the default style.
    ''' </summary>
    Private Sub DesprogramarOperacion(ByVal objOperacion As Item)
        Dim oItem As MyItem = CType(objOperacion, MyItem)
        If oItem.Estado <> enumofEstado.EnEjecucion Then
            oItem.Estado = enumofEstado.Pendiente_Planificar
            oItem.AlphaPercentage = 50
            oItem.ItemStyle = CFControl1.DefaultItemStyle
            CFControl1.RepaintDetail()
        End If
    End Sub

    Private Sub VerCentro(ByVal objRown As Row)
        Dim oCentro As Centro = CType(objRown, Centro)
        ExpertisApp.OpenForm("MC", New StringFilterItem("IDCentro", FilterOperator.Equal, oCentro.Key), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same flow as the OPT menu, but the configuration is preset to treat this row's centre as
    ''' critical before the dialog opens.
    ''' </summary>
    Private Sub OPTDesdeCentro(ByVal objRown As Row)
        If Me.mconfig Is Nothing Then
            mconfig = New OPTConfig
            mconfig.FechaInicioProg = Date.Now
            mconfig.AdelantarOF = True
        End If
        mconfig.OperacionCritica = OPCritica.Centro
        mconfig.IDCentroCritico = objRown.Key

        Dim frm As New frmConfigure(mconfig)
        mconfig = frm.Configure()
        If Not mconfig Is Nothing Then
            Me.Cursor = Cursors.WaitCursor
            ProgramacionOPT(mconfig)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' A cancelled or empty input does nothing. String.Equals matches only when the column holds a
    ''' string with exactly that text, and the first match moves the chart's selected date to that
    ''' operation's start.
    ''' </summary>
    Private Sub BuscarOFEnCentro(ByVal objRown As Row)
        Dim strOF As String = InputBox("Introduzca un Nº de OF")
        Dim oOp As OPItem
        If Not Len(strOF) = 0 Then
            For Each oItem As Item In objRown.GetItems
                oOp = TryCast(oItem, OPItem)
                If Not oOp Is Nothing AndAlso strOF.Equals(oOp.mRw(OPItem.colNOrden)) Then
                    CFControl1.SelectedDate = oOp.StartDate
                    Return
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Every item on every row that starts before the clicked date goes through the same checks as
    ''' a single Programar, and each conflict shows its own warning.
    ''' </summary>
    Private Sub ProgramarHastaAqui(ByVal objDate As DateTime)
        Dim oRw As Row
        Dim oItem As Item
        For Each oRw In CFControl1.Rows
            For Each oItem In oRw.GetItems
                If oItem.StartDate < objDate Then
                    ProgramarOperacionInt(oItem)
                End If
            Next
        Next
        CFControl1.RepaintDetail()
    End Sub

    ''' <summary>
    ''' On a programmable centre, an item is refused if another planned item on the row overlaps it
    ''' in time: the other starts before this one ends and ends after this one starts. Items
    ''' 08:00–10:00 and 09:00–11:00 clash; 08:00–10:00 and 10:00–12:00 do not.
    ''' </summary>
    Private Sub ProgramarOperacionInt(ByVal objItem As Item)
        Dim oItem As MyItem = CType(objItem, MyItem)
        Dim strMsg As String = "Atención, en un centro programable no pueden coincidir más de una operación programada en un mismo intervalo de tiempo."
        If CType(CFControl1.Rows(oItem.GetRowIndex), Centro).Programable Then
            For Each oOp As Item In CFControl1.Rows(oItem.GetRowIndex).GetItems
                If oOp.Equals(oItem) Then
                    Continue For
                ElseIf oOp.StartDate < oItem.EndDate AndAlso oOp.EndDate > oItem.StartDate AndAlso CType(oOp, MyItem).Estado = enumofEstado.Planificada Then
                    ExpertisApp.GenerateMessage(strMsg, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Next
        End If
        ' EnEjecucion items keep their state; others become Planificada and are drawn opaque with
        ' a black item style.
        If oItem.Estado <> enumofEstado.EnEjecucion Then
            oItem.Estado = enumofEstado.Planificada
            oItem.AlphaPercentage = 100
            oItem.ItemStyle = New ItemStyle(1, Color.Black)
        End If
    End Sub

#End Region

#Region " Guardar y cargar "

    ''' <summary>
    ''' Exports one row per OP item of every order (id, dates, centre) into a DataSet written as
    ''' XML; sales-order items are not saved. Write errors are shown in a message box.
    ''' </summary>
    Private Sub SavePlanificacion()
        Dim dtPlanificacion As New DataTable
        Dim oDs As New DataSet
        dtPlanificacion.Columns.Add("IdOrdenRuta", GetType(Integer))
        dtPlanificacion.Columns.Add("StartDate", GetType(DateTime))
        dtPlanificacion.Columns.Add("EndDate", GetType(DateTime))
        dtPlanificacion.Columns.Add("IdCentro", GetType(String))

        For Each ofInt As O_F In htOFs.Values
            Dim ofOp As OP = ofInt.FirstOP
            Do While Not ofOp Is Nothing
                For Each opIt As OPItem In ofOp.MyItems
                    Dim rw As DataRow = dtPlanificacion.NewRow
                    rw("IdOrdenRuta") = opIt.IDOrdenRuta
                    rw("StartDate") = opIt.StartDate
                    rw("EndDate") = opIt.EndDate
                    rw("IdCentro") = opIt.IDCentro
                    dtPlanificacion.Rows.Add(rw)
                Next
                ofOp = ofOp.NextOp
            Loop
        Next

        oDs.Tables.Add(dtPlanificacion)

        Dim saveFileDialog1 As New SaveFileDialog()
        saveFileDialog1.DefaultExt = "*.xml"
        saveFileDialog1.Filter = "Archivos XML (*.xml)|*.XML|Todos los archivos (*.*)|*.*"
        If saveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                Using myStream As System.IO.FileStream = New System.IO.FileStream(saveFileDialog1.FileName, IO.FileMode.Create)
                    oDs.WriteXml(myStream)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Percentages are recomputed from now whether or not a file was chosen.
    ''' </summary>
    Private Sub LoadPlanificacion()
        Dim openFileDialog1 As New OpenFileDialog()
        openFileDialog1.InitialDirectory = System.Windows.Forms.Application.StartupPath
        openFileDialog1.Filter = "Archivos XML (*.xml)|*.XML|Todos los archivos (*.*)|*.*"

        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            OpenPlanificacion(openFileDialog1.FileName, True)
        End If
        CalculateOccupationPercentages(Date.Now)
    End Sub

    ''' <summary>
    ''' Reads the file with DTD processing prohibited and no resolver, and takes its first table as
    ''' the plan. Only order items are rebuilt: htOFs and htMovedItems are replaced and every
    ''' non-sales-order item is removed. AddOFs then reapplies the saved dates and centres to the
    ''' cached operations.
    ''' </summary>
    Private Sub OpenPlanificacion(ByVal strFilename As String, Optional ByVal blnInicial As Boolean = False)
        Dim oDs As New DataSet
        Dim oSettings As New System.Xml.XmlReaderSettings
        oSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
        oSettings.XmlResolver = Nothing
        Using oReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(strFilename, oSettings)
            oDs.ReadXml(oReader)
        End Using
        Dim dtPlanificacion As DataTable = oDs.Tables(0)
        Me.Cursor = Cursors.WaitCursor

        CFControl1.CanPaint = False

        htOFs = New Hashtable
        htMovedItems = New Hashtable

        For i As Integer = 0 To CFControl1.Rows.Length - 1
            Dim oItems As Item() = CFControl1.Rows(i).GetItems
            For Each oItem As Item In oItems
                ' Sales-order items stay, since a plan file holds only order operations.
                If Not TypeOf oItem Is PedidoOpItem Then
                    CFControl1.Rows(i).Delete(oItem)
                End If
            Next
        Next

        AddOFs(mdtOperaciones, dtPlanificacion)

        CFControl1.CanPaint = True
        Me.Cursor = Cursors.Default
    End Sub

#End Region

    ''' <summary>
    ''' The scheduler receives the whole sorted set through EstablecerUbicacionesProgramadas first,
    ''' then programs the orders one by one in that order. Sales orders follow, so orders take
    ''' capacity first. With Animacion set, the chart repaints after each order or sales line.
    ''' </summary>
    Private Sub ProgramacionOPT(ByVal config As OPTConfig)
        Dim oOpt As New OPT(config, CFControl1)
        Dim ar(htOFs.Count - 1) As O_F
        htOFs.Values.CopyTo(ar, 0)
        Array.Sort(Of O_F)(ar)
        oOpt.EstablecerUbicacionesProgramadas(ar)

        For Each oOf As O_F In ar
            oOpt.ProgramarOF(oOf)
            If config.Animacion Then
                CFControl1.RepaintDetail()
            End If
        Next

        Dim arPedidos(htPedidos.Count - 1) As Pedido
        htPedidos.Values.CopyTo(arPedidos, 0)
        Array.Sort(Of Pedido)(arPedidos)

        For Each oPedido As Pedido In arPedidos
            oOpt.ProgramarPedido(oPedido)
            If config.Animacion Then
                CFControl1.RepaintDetail()
            End If
        Next

        ' Percentages use the configured start, so load before that date is not counted.
        CalculateOccupationPercentages(config.FechaInicioProg)
        CFControl1.CanPaint = True
    End Sub

    ''' <summary>
    ''' Recursively draws lines for every predecessor order and their own predecessors, starting
    ''' from the first item of each predecessor's first OP.
    ''' </summary>
    Private Sub DrawOFsLines(ByVal oOf As O_F)
        For Each oOfAnterior As O_F In oOf.OFSAnteriores
            CFControl1.DrawLines(oOfAnterior.FirstOP.MyItems(0))
            If oOfAnterior.OFSAnteriores.Length > 0 Then DrawOFsLines(oOfAnterior)
        Next
    End Sub

End Class
