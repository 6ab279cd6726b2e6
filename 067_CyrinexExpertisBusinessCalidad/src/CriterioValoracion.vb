' Maintains the quality valuation criteria master table and grades delivery lines against it.
' Saving a criterion runs the registered validation tasks and then sets TipoCriterio on new rows.
' CalificacionSuministro takes the delivery lines in DataCriterio.Dt and fetches their delivery
' data from vCTLCICumplimientoEntregas in batches of at most 1000 ids. It then gives each line a
' day difference, a compliance flag and a demerit taken from the criterion's
' CriterioValoracionLinea bands. ResumenDeEntregas queries the lines itself, passes them to
' CalificacionSuministro through the shared DataCriterio, and folds the graded lines into one
' summary row per customer. Option Compare Text makes the string comparisons here ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports System.Data
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer


Public Class CriterioValoracion
    Inherits BusinessHelper

#Region "Constantes"
    Private Const cnEntidad As String = "tbMaestroCriterioValoracion"
#End Region

#Region "Constructores"
 Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region
#Region "RegisterValidateTask"
    ''' <summary>
    ''' Base tasks run first. The required-field check then runs before the duplicate-key check, so
    ''' a missing IDCriterio is reported before any lookup by it.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCriterio")) = 0 Then ApplicationService.GenerateError("El Criterio es un dato obligatorio.")
        If Length(data("DescCriterio")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        If data.RowState = DataRowState.Modified Then
            ' An edited row fails whenever Sistema is true in its current version or its original
            ' one. So system rows can be neither changed nor unflagged, and an edit cannot flag an
            ' existing row as system. A null original counts as False.
            If CBool(data("Sistema")) OrElse (CBool(Nz(data("Sistema", DataRowVersion.Original), False)) AndAlso Not data("Sistema", DataRowVersion.Current)) Then ApplicationService.GenerateError("No es posible modificar un registro del sistema")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only new rows are looked up, since an edited row would always find its own key.
        If data.RowState = DataRowState.Added Then
            Dim mobj As New CriterioValoracion
            Dim dtClave As DataTable = mobj.SelOnPrimaryKey(data("IDCriterio"))
            If Not dtClave Is Nothing AndAlso dtClave.Rows.Count > 0 Then _
                           ApplicationService.GenerateError("El Código introducido ya existe.")
        End If

    End Sub

#End Region

#Region "Register update task"
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' Each new row gets SinDefinir, overwriting any TipoCriterio the caller set; edited
            ' rows keep theirs.
            data("TipoCriterio") = enumCriteriosCalidad.SinDefinir
        End If
    End Sub
#End Region

#Region "CalificacionSuministro"

    ''' <summary>
    ''' Parameter object shared by the grading tasks. Dt holds the delivery lines to grade and needs
    ''' an IDLineaAlbaran column. Criterio selects the demerit bands, and f is the query filter that
    ''' ResumenDeEntregas extends and runs.
    ''' </summary>
    <Serializable()> _
    Public Class DataCriterio
        Public Dt As DataTable
        Public Criterio As Integer
        Public f As Filter
    End Class

    ''' <summary>
    ''' Returns one row per line of Data.Dt with IDLineaAlbaran, Demerito, Cumplido and Diferencia,
    ''' or Nothing when Dt is missing or empty. Rows start compliant, with the minimum demerit and
    ''' zero difference. They keep those values when no delivery data is found or Criterio has no
    ''' length.
    ''' </summary>
    <Task()> Public Shared Function CalificacionSuministro(ByVal Data As DataCriterio, ByVal services As ServiceProvider) As DataTable
        Dim DtResultado As DataTable
        If Not Data.Dt Is Nothing AndAlso Data.Dt.Rows.Count > 0 Then
            Dim dtResultados As New DataTable
            Dim DiferenciaFechas As Integer

            Dim AplicaDemeritoEntrega As Boolean
            Dim P As New Parametro
            ' Demerit every line carries at least, and the fallback when no band covers a delay.
            Dim DemeritoMinimo As Integer = P.CalidadDemeritoMinimo
            Dim dtEntregas As New DataTable
            Dim VecIGual(-1) As String
            Dim I As Integer, Ic As Integer, IcF As Integer
            Dim Supplier As String
            Dim Criterios() As DataRow
            Dim vRet() As DataRow
            Dim DeltaFC As DataRow
            Dim FC As DataRow
            Dim fILTRO As Filter
            Dim DeltaConsumo As CriterioValoracionLinea
            Dim DtConsumo As DataTable
            Dim CriteriosDelta() As DataRow
            Dim EntregaDelta As DataRow

            Dim mDemerito As Integer
            Dim dvDeltaConsumo As DataView
            Dim drvDeltaConsumo As DataRowView

            With dtResultados
                .Columns.Add("IDLineaAlbaran", GetType(Integer))
                .Columns.Add("Demerito", GetType(Integer))
                .Columns.Add("Cumplido", GetType(Boolean))
                .Columns.Add("Diferencia", GetType(Integer))
            End With

            ReDim VecIGual(-1)
            Criterios = Data.Dt.Select
            Ic = 0
            ' Ids go into IN filters of at most 1000 values; Iend is the current batch size and Ic
            ' the ids taken into it. With 2500 rows the first fetch runs after row 999, where IcF
            ' becomes 1 and 2500/2 = 1250 is not below 1000, so Iend stays 1000. After row 1999
            ' IcF becomes 2 and 2500/3 is about 833, so Iend becomes 2500 − 2000 = 500 and the
            ' last fetch runs on row 2499.
            Dim Iend As Integer = IIf(Data.Dt.Rows.Count <= 1000, Data.Dt.Rows.Count, 1000)
            For I = 0 To Criterios.Length - 1
                FC = Criterios(I)
                If Ic <= Iend Then
                    DeltaFC = dtResultados.NewRow
                    DeltaFC("IDLineaAlbaran") = FC("IDLineaAlbaran")
                    DeltaFC("Demerito") = DemeritoMinimo
                    DeltaFC("Cumplido") = True
                    DeltaFC("Diferencia") = 0
                    dtResultados.Rows.Add(DeltaFC)

                    ReDim Preserve VecIGual(UBound(VecIGual) + 1)
                    VecIGual(UBound(VecIGual)) = FC("IDLineaAlbaran")
                    Ic = Ic + 1
                End If
                If Ic = Iend Then
                    If VecIGual.Length > 0 Then
                        fILTRO = New Filter
                        fILTRO.Add(New InListFilterItem("IDLineaAlbaran", VecIGual, FilterType.String))
                        ' Merge gathers every batch's delivery rows into one table, which the
                        ' grading loop searches by IDLineaAlbaran.
                        dtEntregas.Merge(New DataEngine().Filter("vCTLCICumplimientoEntregas", fILTRO))
                        ReDim VecIGual(-1)
                    End If

                    IcF = IcF + 1
                    Supplier = Nothing
                    Ic = 0
                    If 1000 > (Data.Dt.Rows.Count / (1 + IcF)) Then
                        Iend = Data.Dt.Rows.Count - 1000 * IcF
                    End If
                End If
            Next

            Iend = IIf(Data.Dt.Rows.Count <= 1000, Data.Dt.Rows.Count, 1000)
            IcF = 0
            If dtEntregas.Rows.Count > 0 Then
                ' Grading runs only when delivery data was found and a criterion is given;
                ' otherwise every row keeps its compliant defaults.
                If Length(Data.Criterio) > 0 Then
                    DeltaConsumo = New CriterioValoracionLinea
                    ' Each band's Hasta is a signed day limit, negative for early and positive for
                    ' late, and IDDemerito is the demerit it applies.
                    DtConsumo = DeltaConsumo.Filter(New FilterItem("IDCriterio", FilterOperator.Equal, Data.Criterio))
                    CriteriosDelta = dtResultados.Select
                    For Cc As Integer = 0 To CriteriosDelta.Length - 1
                        EntregaDelta = CriteriosDelta(Cc)
                        AplicaDemeritoEntrega = True
                        mDemerito = DemeritoMinimo
                        DiferenciaFechas = 0
                        If Not (Ic <= Iend AndAlso Ic <> 0) Then
                            IcF = IcF + 1
                            If Ic > Iend Then
                                If 1000 > (Data.Dt.Rows.Count / (1 + IcF)) Then
                                    Iend = Data.Dt.Rows.Count - 1000
                                End If
                            End If
                            Ic = 0
                        End If
                        If Not dtEntregas Is Nothing Then
                            ' Only the first delivery row found for the line is used.
                            vRet = dtEntregas.Select("IDLineaAlbaran=" & EntregaDelta("IDLineaAlbaran"))
                            If vRet.Length > 0 Then
                                ' Days from FechaEntrega to fechaalbaran: positive when the note
                                ' is later than the promised date, negative when earlier, and a
                                ' null date counts as Date.MinValue. Promised on the 10th and
                                ' noted on the 13th gives 3.
                                DiferenciaFechas = DateDiff(DateInterval.Day, CDate(Nz(vRet(0)("FechaEntrega"), Date.MinValue)), CDate(Nz(vRet(0)("fechaalbaran"), Date.MinValue)))
                                EntregaDelta("Diferencia") = DiferenciaFechas
                                ' AplicaDemeritoEntrega stays True for a zero difference or one
                                ' within the margin. Early differences compare absolute values, so
                                ' the sign of MargenAdelanto does not matter, and a null margin
                                ' allows no days. A margin of 2 with a difference of 3 gives
                                ' False.
                                If DiferenciaFechas < 0 Then
                                    AplicaDemeritoEntrega = (Math.Abs(DiferenciaFechas) <= Math.Abs(Nz(vRet(0)("MargenAdelanto"), 0)))
                                ElseIf DiferenciaFechas > 0 Then
                                    AplicaDemeritoEntrega = (DiferenciaFechas <= Nz(vRet(0)("MargenRetraso"), 0))
                                End If
                                ' False means the line is outside its margin, so it is marked not
                                ' compliant and its demerit is looked up in the bands.
                                If Not AplicaDemeritoEntrega Then
                                    EntregaDelta("Cumplido") = False
                                    If Not DtConsumo Is Nothing AndAlso DtConsumo.Rows.Count > 0 Then
                                        dvDeltaConsumo = New DataView
                                        ' DefaultView is the table's shared view, so its row
                                        ' filter is cleared after use; the sort stays as set.
                                        dvDeltaConsumo = DtConsumo.DefaultView
                                        ' Early differences use negative bands sorted from most
                                        ' negative upward, and late ones use positive bands sorted
                                        ' from largest down. In both cases bands are visited from
                                        ' widest to narrowest.
                                        If DiferenciaFechas < 0 Then
                                            dvDeltaConsumo.RowFilter = "Hasta<0"
                                            dvDeltaConsumo.Sort = "Hasta"
                                        ElseIf DiferenciaFechas > 0 Then
                                            dvDeltaConsumo.RowFilter = "Hasta>0"
                                            dvDeltaConsumo.Sort = "Hasta DESC"
                                        End If
                                        ' Each band that still covers the difference overwrites
                                        ' the demerit, so the narrowest covering band wins. With
                                        ' late bands 15, 7 and 3, a difference of 5 takes band 7,
                                        ' while 20 matches none and keeps the minimum.
                                        For Each drvDeltaConsumo In dvDeltaConsumo
                                            If Math.Abs(drvDeltaConsumo("Hasta")) >= Math.Abs(DiferenciaFechas) Then
                                                mDemerito = drvDeltaConsumo("IDDemerito")
                                            End If
                                        Next
                                        dvDeltaConsumo.RowFilter = Nothing
                                    End If
                                End If
                            End If
                        End If
                        Ic = Ic + 1
                        ' Written for every line, so compliant lines and lines without delivery
                        ' data keep the minimum demerit.
                        EntregaDelta("Demerito") = mDemerito
                    Next

                End If
            End If

            DtResultado = dtResultados
        End If

        Return DtResultado
    End Function
#End Region

#Region "ResumenDeEntregas"
    ''' <summary>
    ''' Returns one summary row per customer over the lines matched by Data.f, or Nothing when the
    ''' query finds none. It changes both Data.f and Data.Dt, so a DataCriterio the caller reuses
    ''' carries those changes.
    ''' </summary>
    <Task()> Public Shared Function ResumenDeEntregas(ByVal Data As DataCriterio, ByVal services As ServiceProvider) As DataTable
        Dim MsgExcepcion As Boolean
        Dim cc As String
        Dim DtDeltaEntregas As New DataTable
        Dim P As New Parametro
        Dim TipoAlbaranConsumo As String = P.TipoAlbaranDeConsumo
        Dim DemMin As Integer = P.CalidadDemeritoMinimo
        ' The base index is offset by the minimum demerit, because every graded line carries at
        ' least that much. With a minimum of 2, four compliant lines sum to 8, and 102 − 8/4 gives
        ' 100.
        Dim IndAux As Integer = 100 + DemMin
        If Length(TipoAlbaranConsumo) > 0 Then
            ' Delivery notes of the configured consumption type are left out; nothing is excluded
            ' when no type is set.
            Data.f.Add("IDTipoAlbaran", FilterOperator.NotEqual, TipoAlbaranConsumo)
        End If
        Dim Dt As DataTable = New DataEngine().Filter("vCTLCICumplimientoEntregas", Data.f, "IDLineaAlbaran,IDLineaPedido,IDCliente,FechaEntrega,FechaAlbaran,MargenAdelanto,MargenRetraso, DescCliente")
        If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then

            ' Gives CalificacionSuministro exactly these lines to grade, using Data.Criterio as
            ' the caller set it.
            Data.Dt = Dt

            Dim dt1 As New DataTable
            With dt1
                .Columns.Add("IDCliente", GetType(String))
                .Columns.Add("DescCliente", GetType(String))
                .Columns.Add("MargenRetraso", GetType(Double))
                .Columns.Add("MargenAdelanto", GetType(Double))
                .Columns.Add("TotalPedidos", GetType(Integer))
                .Columns.Add("TotalEntregas", GetType(Integer))
                .Columns.Add("PedidosNoCumplidos", GetType(Integer))
                .Columns.Add("DiasAtraso", GetType(Integer))
                .Columns.Add("DiasAdelanto", GetType(Integer))
                .Columns.Add("Demerito", GetType(Integer))
                .Columns.Add("IndiceCalificacion", GetType(Double))
            End With


            Dim DtDelta As DataTable = ProcessServer.ExecuteTask(Of DataCriterio, DataTable)(AddressOf CalificacionSuministro, Data, services)
            ' Set only when grading returned rows. Without it the per-line counters stay at zero
            ' and the index stays at IndAux.
            If Not DtDelta Is Nothing AndAlso DtDelta.Rows.Count > 0 Then MsgExcepcion = True
            ' Sorting by IDCliente keeps each customer's lines together, which the change check
            ' below needs to open one summary row per customer.
            Dim DtLinea() As DataRow = Dt.Select(Nothing, "IDCliente")
            Dim r As DataRow
            For J As Integer = 0 To DtLinea.Length - 1
                r = DtLinea(J)
                With dt1
                    ' A customer change opens a new summary row, and the row being filled is
                    ' always the last one in dt1. Option Compare Text makes this comparison ignore
                    ' case.
                    If cc <> r("IDCliente") Then
                        cc = r("IDCliente")
                        Dim RowSupplier As DataRow
                        RowSupplier = .NewRow
                        RowSupplier("IDCliente") = cc
                        RowSupplier("DescCliente") = r("DescCliente")
                        RowSupplier("MargenRetraso") = r("MargenRetraso")
                        RowSupplier("MargenAdelanto") = r("MargenAdelanto")
                        RowSupplier("TotalPedidos") = 0
                        RowSupplier("TotalEntregas") = 0
                        RowSupplier("PedidosNoCumplidos") = 0
                        RowSupplier("DiasAtraso") = 0
                        RowSupplier("DiasAdelanto") = 0
                        RowSupplier("Demerito") = 0
                        RowSupplier("IndiceCalificacion") = IndAux
                        .Rows.Add(RowSupplier)

                        ' Distinct order lines are tracked per customer, so the table is recreated
                        ' for each new customer.
                        DtDeltaEntregas = New DataTable
                        DtDeltaEntregas.Columns.Add("IDLineaPedido", GetType(Integer))
                    End If

                    Dim FilaPed() As DataRow = DtDeltaEntregas.Select("IDLineaPedido=" & r("IDLineaPedido"))
                    If FilaPed.Length = 0 Then
                        Dim RowSupplier As DataRow
                        RowSupplier = DtDeltaEntregas.NewRow
                        RowSupplier("IDLineaPedido") = r("IDLineaPedido")
                        DtDeltaEntregas.Rows.Add(RowSupplier)
                    End If
                    ' TotalPedidos counts the customer's distinct IDLineaPedido values, while
                    ' TotalEntregas counts delivery lines. Two notes on one order line give 1 and
                    ' 2.
                    .Rows(.Rows.Count - 1)("TotalPedidos") = DtDeltaEntregas.Rows.Count
                    .Rows(.Rows.Count - 1)("TotalEntregas") = .Rows(.Rows.Count - 1)("TotalEntregas") + 1
                    If MsgExcepcion Then
                        Dim vDeltaEntrega As DataView = New DataView
                        vDeltaEntrega = DtDelta.DefaultView
                        ' The grading result's shared default view is refiltered for each line.
                        vDeltaEntrega.RowFilter = "IDLineaAlbaran=" & r("IDLineaAlbaran")
                        If vDeltaEntrega.Count > 0 Then
                            If Not vDeltaEntrega(0)("Cumplido") Then
                                ' Counts not compliant delivery lines, not distinct orders.
                                .Rows(.Rows.Count - 1)("PedidosNoCumplidos") = .Rows(.Rows.Count - 1)("PedidosNoCumplidos") + 1
                            End If
                            If vDeltaEntrega(0)("Diferencia") > 0 Then
                                .Rows(.Rows.Count - 1)("DiasAtraso") = .Rows(.Rows.Count - 1)("DiasAtraso") + vDeltaEntrega(0)("Diferencia")
                            ElseIf vDeltaEntrega(0)("Diferencia") < 0 Then
                                .Rows(.Rows.Count - 1)("DiasAdelanto") = .Rows(.Rows.Count - 1)("DiasAdelanto") + Math.Abs(vDeltaEntrega(0)("Diferencia"))
                            End If
                            .Rows(.Rows.Count - 1)("Demerito") = .Rows(.Rows.Count - 1)("Demerito") + vDeltaEntrega(0)("Demerito")
                        End If
                    End If

                    If .Rows(.Rows.Count - 1)("TotalEntregas") <> 0 Then
                        ' IndAux minus the average demerit per delivery line: with IndAux 100 and
                        ' demerits 0, 0, 10 and 30, the index is 100 − 40/4 = 90.
                        .Rows(.Rows.Count - 1)("IndiceCalificacion") = IndAux - (.Rows(.Rows.Count - 1)("Demerito") / .Rows(.Rows.Count - 1)("TotalEntregas"))
                    End If
                End With
            Next
            ResumenDeEntregas = dt1
        End If
    End Function
#End Region


End Class
