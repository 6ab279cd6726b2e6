' Builds account statements from the vNegExtracto view: each statement starts from an opening
' balance and walks the entries in date, entry-number and line order, writing running balances
' into SaldoA, SaldoB and SaldoDivisa. ExtractoCuentaEjercicio and ExtractoCuentaFechas first call
' SaldoCuentaFechas, which writes the opening balance into the same DataExtractoCuenta they then
' read it from. ExtractoCuentaFechasClteProv instead starts from zero and restarts per fiscal year
' and per account. All three statements apply the caller's data.Filtro only after the balances are
' computed, so hidden rows still count toward the balances shown. Option Compare Text makes this
' file's string comparisons case-insensitive, including the year and account change checks.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General

Partial Public Class DiarioContable
       Inherits BusinessHelper

#Region "Extractos"

       ''' <summary>
       ''' Statement of one account within one fiscal year, optionally bounded by FechaDesde and
       ''' FechaHasta; DateTime.MinValue on either bound means no limit on that side.
       ''' </summary>
       <Task()> Public Shared Function ExtractoCuentaEjercicio(ByVal data As DataExtractoCuenta, ByVal services As ServiceProvider) As DataTable
           Dim dtExtracto As DataTable
           Dim drExtractoCuenta As DataRow

           Dim nSaldoD As Double = 0
           Dim nSaldoH As Double = 0
           Dim nSaldoDivisa As Double

           Dim filDexListado As New Filter
           Dim strSelect As String

           ' SaldoA, SaldoB and SaldoDivisa are requested so the table has those columns, but the
           ' balance loop below overwrites whatever the view returns in them.
           strSelect = "IDApunte,IDCContable, IDEjercicio, FechaApunte,NAsiento, DescApunte, " & _
           "ImpApunteA, ImpApunteB, NDocumento, Oficial, " & _
           "ImpDebeA, ImpDebeB, ImpHaberA, ImpHaberB, ConciliacionAutomatica, " & _
            "ConciliacionManual, SaldoA, SaldoB, IDMoneda, ImpMoneda, SaldoDivisa, DebeDivisa, HaberDivisa"


           filDexListado.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
           filDexListado.Add(New StringFilterItem("IDCContable", data.IDCContable))
           
           If Not data.FechaDesde = DateTime.MinValue Then
               filDexListado.Add(New DateFilterItem("FechaApunte", FilterOperator.GreaterThanOrEqual, data.FechaDesde))
           End If
           If Not data.FechaHasta = DateTime.MinValue Then
               filDexListado.Add(New DateFilterItem("FechaApunte", FilterOperator.LessThanOrEqual, data.FechaHasta))
           End If
           filDexListado.Add(New StringFilterItem("IDCContable", data.IDCContable))

           ' The opening balance must be in data before the loop starts. When FechaDesde is
           ' MinValue, SaldoCuentaFechas leaves data's balances exactly as the caller supplied
           ' them.
           ProcessServer.ExecuteTask(Of DataExtractoCuenta, DataExtractoCuenta)(AddressOf SaldoCuentaFechas, data, services)
           nSaldoD = data.SaldoA
           nSaldoH = data.SaldoB
           nSaldoDivisa = data.SaldoDivisa

           dtExtracto = New DataEngine().Filter("vNegExtracto", filDexListado, strSelect, _
           "FechaApunte,NAsiento,IDApunte", False, False)

           ' Select with a sort returns an array, so rows can be written during the loop. The
           ' order matters because each balance builds on the previous row: an opening SaldoA of
           ' 70 followed by entries of 20 and -5 gives 90, then 85.
           For Each drExtractoCuenta In dtExtracto.Select(Nothing, "FechaApunte,NAsiento,IDApunte")
               drExtractoCuenta("SaldoA") = nSaldoD + drExtractoCuenta("ImpApunteA")
               drExtractoCuenta("SaldoB") = nSaldoH + drExtractoCuenta("ImpApunteB")
               ' Nz treats a missing ImpMoneda as 0, so a line without a currency amount carries
               ' the previous currency balance forward unchanged.
               drExtractoCuenta("SaldoDivisa") = nSaldoDivisa + Nz(drExtractoCuenta("ImpMoneda"), 0)
               nSaldoD = drExtractoCuenta("SaldoA")
               nSaldoH = drExtractoCuenta("SaldoB")
               nSaldoDivisa = Nz(drExtractoCuenta("SaldoDivisa"), 0)

               ' Marks the computed balances as the row's original values, so the returned table
               ' shows no pending changes.
               drExtractoCuenta.AcceptChanges()
           Next

           Dim dtResult As DataTable = dtExtracto.Clone
           ' The filter is composed into an ADO row-filter expression and applied through a
           ' DataView, whose sort sets the order in which matching rows are imported.
           If Not data.Filtro Is Nothing AndAlso data.Filtro.Count > 0 Then
               Dim sFiltro As String = data.Filtro.Compose(New AdoFilterComposer)
               Dim dvClienteSDG As New DataView(dtExtracto, sFiltro, "FechaApunte,NAsiento,IDApunte", DataViewRowState.CurrentRows)
               Dim drvClienteSDG As DataRowView
               For Each drvClienteSDG In dvClienteSDG
                   dtResult.ImportRow(drvClienteSDG.Row)
               Next
           Else
               dtResult = dtExtracto.Copy
           End If

           If Not dtResult Is Nothing Then
               ' Whenever the result spans more than one account, the currency running balance is
               ' cleared on every row. One account, or an empty table, keeps the values computed
               ' above.
               Dim lista = (From it As DataRow In dtResult Select it("IDCContable")).Distinct.ToList
               If Not lista Is Nothing AndAlso lista.Count > 1 Then
                   Dim listaDR As List(Of DataRow) = (From it As DataRow In dtResult).ToList
                   For Each dr As DataRow In listaDR
                       dr("SaldoDivisa") = DBNull.Value
                   Next
               End If
           End If

           Return dtResult

       End Function

       ''' <summary>
       ''' Opening balance of an account at FechaDesde: the sum of its entries dated strictly before
       ''' that day, in IDEjercicio or, when IDEjercicioAnterior is set, also in that year. The sums
       ''' are written into data, which is returned.
       ''' </summary>
       <Task()> Public Shared Function SaldoCuentaFechas(ByVal data As DataExtractoCuenta, ByVal services As ServiceProvider) As DataExtractoCuenta

           Dim dtExtracto As DataTable
           Dim sWhere As String
           Dim sColumns As String

           ' With no start date, data keeps whatever SaldoA, SaldoB and SaldoDivisa it already
           ' held.
           If Not data.FechaDesde = DateTime.MinValue Then
               Dim f As New Filter
               ' The year conditions are ORed together, then ANDed with the date and account
               ' conditions. For example, current OR previous year, and date before FechaDesde,
               ' and the account.
               Dim fEjer As New Filter(FilterUnionOperator.Or) : fEjer.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
               If Length(data.IDEjercicioAnterior) > 0 Then fEjer.Add(New StringFilterItem("IDEjercicio", data.IDEjercicioAnterior))
               f.Add(fEjer)
               f.Add(New DateFilterItem("FechaApunte", FilterOperator.LessThan, data.FechaDesde))
               f.Add(New StringFilterItem("IDCContable", data.IDCContable))

               sWhere = AdminData.ComposeFilter(f)
               ' The grouping clause is appended to the condition text that AdminData.Filter
               ' receives. With a single account in the filter, at most one group row comes back.
               If Length(sWhere) > 0 Then sWhere &= " GROUP BY IDCContable"
               sColumns = "IDCContable AS Cuenta, SUM(ImpApunteA) AS SaldoA, SUM(ImpApunteB) AS SaldoB, SUM(ImpDivisa) AS SaldoDivisa"

               dtExtracto = AdminData.Filter("vCtlCIDiarioCont", sColumns, sWhere, "IDCContable", False, False)

               ' When there are no earlier entries, no row comes back and data's balances stay as
               ' they were rather than being set to zero.
               If dtExtracto.Rows.Count > 0 Then
                   data.SaldoA = dtExtracto.Rows(0).Item("SaldoA")
                   data.SaldoB = dtExtracto.Rows(0).Item("SaldoB")
                   data.SaldoDivisa = Nz(dtExtracto.Rows(0).Item("SaldoDivisa"), 0)
               End If
           End If

           Return data
       End Function


       ''' <summary>
       ''' Statement of one account between FechaDesde and FechaHasta, with the fiscal year derived
       ''' from FechaDesde. Unlike ExtractoCuentaEjercicio, both date bounds are always added to the
       ''' filter.
       ''' </summary>
       <Task()> Public Shared Function ExtractoCuentaFechas(ByVal data As DataExtractoCuenta, ByVal services As ServiceProvider) As DataTable
           Dim dtExtracto As DataTable
           Dim drExtractoCuenta As DataRow
           Dim nSaldoD As Double = 0
           Dim nSaldoH As Double = 0
           Dim nSaldoDivisa As Double

           ' Replaces any IDEjercicio passed in with the year that
           ' EjercicioContable.Predeterminado returns for the start date.
           data.IDEjercicio = ProcessServer.ExecuteTask(Of DateTime, String)(AddressOf EjercicioContable.Predeterminado, data.FechaDesde, services)

           ' Looks for diary rows of that year with Mes 0. Only when there are none is
           ' IDEjercicioAnterior filled, so that the opening balance also sums entries of the
           ' previous year.
           Dim filtroEjerc As New Filter
           filtroEjerc.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
           filtroEjerc.Add(New StringFilterItem("Mes", 0))
           Dim EjerciciosContables As New DiarioContable
           Dim dtEjerciciosContables As DataTable = EjerciciosContables.Filter(filtroEjerc, Nothing, Nothing)

           If IsNothing(dtEjerciciosContables) OrElse dtEjerciciosContables.Rows.Count = 0 Then
               Dim strOrder As String
               strOrder = String.Empty

               Dim entity As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
               Dim ejeInfo As EjercicioContableInfo = entity.GetEntity(data.IDEjercicio)
               If Length(ejeInfo.IDEjercicioAnterior) > 0 Then
                   data.IDEjercicioAnterior = ejeInfo.IDEjercicioAnterior
               End If
           End If
           

           'Calculo del saldos del ejercicio
           ProcessServer.ExecuteTask(Of DataExtractoCuenta, DataExtractoCuenta)(AddressOf SaldoCuentaFechas, data, services)

           nSaldoD = data.SaldoA
           nSaldoH = data.SaldoB
           nSaldoDivisa = data.SaldoDivisa

           ' The fiscal year is not part of this filter, so every year's entries inside the date
           ' range are included. Both AIva and Predeterminado must be true.
           Dim filDexListado As New Filter
           filDexListado.Add(New StringFilterItem("IDCContable", data.IDCContable))
           filDexListado.Add(New DateFilterItem("FechaApunte", FilterOperator.GreaterThanOrEqual, data.FechaDesde))
           filDexListado.Add(New DateFilterItem("FechaApunte", FilterOperator.LessThanOrEqual, data.FechaHasta))
           filDexListado.Add(New BooleanFilterItem("AIva", True))
           filDexListado.Add(New BooleanFilterItem("Predeterminado", True))

           dtExtracto = New DataEngine().Filter("vNegExtracto", filDexListado, "", _
           "IdEjercicio,FechaApunte,NAsiento,IDApunte", False, False)


           ' Sorted by year first, so the running balance carries on across a year boundary inside
           ' the range instead of restarting.
           For Each drExtractoCuenta In dtExtracto.Select(Nothing, "IDEjercicio,FechaApunte,NAsiento,IDApunte")
               drExtractoCuenta("SaldoA") = nSaldoD + drExtractoCuenta("ImpApunteA")
               drExtractoCuenta("SaldoB") = nSaldoH + drExtractoCuenta("ImpApunteB")
               drExtractoCuenta("SaldoDivisa") = nSaldoDivisa + Nz(drExtractoCuenta("ImpMoneda"), 0)
               nSaldoD = drExtractoCuenta("SaldoA")
               nSaldoH = drExtractoCuenta("SaldoB")
               nSaldoDivisa = drExtractoCuenta("SaldoDivisa")
               drExtractoCuenta.AcceptChanges()
           Next

           Dim dtResult As DataTable = dtExtracto.Clone
           If Not data.Filtro Is Nothing AndAlso data.Filtro.Count > 0 Then
               Dim sFiltro As String = data.Filtro.Compose(New AdoFilterComposer)
               ' This view's sort leaves out IDEjercicio, so rows spanning several years can come
               ' back in a different order from the one used to compute the balances.
               Dim dvClienteSDG As New DataView(dtExtracto, sFiltro, "FechaApunte,NAsiento,IDApunte", DataViewRowState.CurrentRows)
               Dim drvClienteSDG As DataRowView
               For Each drvClienteSDG In dvClienteSDG
                   dtResult.ImportRow(drvClienteSDG.Row)
               Next
           Else
               dtResult = dtExtracto.Copy
           End If

           Return dtResult

       End Function
       ''' <summary>
       ''' Statement for a client or supplier. Every accounting account on its master record is
       ''' queried together for one fiscal year, and balances restart for each year and each
       ''' account.
       ''' </summary>
       <Task()> Public Shared Function ExtractoCuentaFechasClteProv(ByVal data As DataExtractoCuenta, ByVal services As ServiceProvider) As DataTable
           Dim drExtractoCuenta As DataRow
           Dim nSaldoD As Double
           Dim nSaldoH As Double
           Dim nSaldoDivisa As Double
           Dim dtExtracto As DataTable
           Dim Expe As String
           Dim Cc As String
           Dim fil As New Filter
           Dim fCC As New Filter(FilterUnionOperator.Or)

           ' A Tipo other than Cliente or Proveedor adds no accounts and leaves fCC empty.
           Select Case data.Tipo
               Case enumTipoUsuario.Cliente
                   Dim clieInfo As ClienteInfo

                   Dim entity As EntityInfoCache(Of ClienteInfo) = services.GetService(Of EntityInfoCache(Of ClienteInfo))()
                   clieInfo = entity.GetEntity(data.IDClteProv)
                   ' Raises an error when none of the client's six account fields is set.
                   If Length(clieInfo.CCAnticipo) = 0 AndAlso Length(clieInfo.CCCliente) = 0 AndAlso _
                    Length(clieInfo.CCEfectosCliente) = 0 AndAlso Length(clieInfo.CCEfectosGestionCobros) = 0 AndAlso _
                   Length(clieInfo.CCRetencion) = 0 AndAlso Length(clieInfo.CCFianza) = 0 Then
                       ApplicationService.GenerateError("Debe indicar alguna C.Contable en el Cliente.")
                   End If
                   ' Each non-empty account adds one OR condition. For example, a client with only
                   ' CCCliente and CCAnticipo set yields IDCContable = CCAnticipo OR IDCContable =
                   ' CCCliente.
                   If Length(clieInfo.CCAnticipo) > 0 Then
                       fCC.Add(New StringFilterItem("IDCContable", clieInfo.CCAnticipo))
                   End If
                   If Length(clieInfo.CCCliente) > 0 Then
                       fCC.Add(New StringFilterItem("IDCContable", clieInfo.CCCliente))
                   End If
                   If Length(clieInfo.CCEfectosCliente) > 0 Then
                       fCC.Add(New StringFilterItem("IDCContable", clieInfo.CCEfectosCliente))
                   End If
                   If Length(clieInfo.CCEfectosGestionCobros) > 0 Then
                       fCC.Add(New StringFilterItem("IDCContable", clieInfo.CCEfectosGestionCobros))
                   End If
                   If Length(clieInfo.CCRetencion) > 0 Then
                       fCC.Add(New StringFilterItem("IDCContable", clieInfo.CCRetencion))
                   End If
                   If Length(clieInfo.CCFianza) > 0 Then
                       fCC.Add(New StringFilterItem("IDCContable", clieInfo.CCFianza))
                   End If
               Case enumTipoUsuario.Proveedor
                   Dim proInfo As ProveedorInfo

                   Dim entity As EntityInfoCache(Of ProveedorInfo) = services.GetService(Of EntityInfoCache(Of ProveedorInfo))()
                   proInfo = entity.GetEntity(data.IDClteProv)

                   ' The supplier check covers five account fields. The conditions that follow are
                   ' added in a different order from the client branch, which does not change the
                   ' OR result.
                   If Length(proInfo.CCAnticipo) = 0 AndAlso Length(proInfo.CCProveedor) = 0 AndAlso _
                   Length(proInfo.CCEfectos) = 0 AndAlso Length(proInfo.CCRetencion) = 0 AndAlso Length(proInfo.CCFianza) = 0 Then
                       ApplicationService.GenerateError("Debe indicar alguna C.Contable en el Proveedor.")
                   End If
                   If Length(proInfo.CCProveedor) > 0 Then
                       fCC.Add(New StringFilterItem("IDCContable", proInfo.CCProveedor))
                   End If
                   If Length(proInfo.CCEfectos) > 0 Then
                       fCC.Add(New StringFilterItem("IDCContable", proInfo.CCEfectos))
                   End If
                   If Length(proInfo.CCRetencion) > 0 Then
                       fCC.Add(New StringFilterItem("IDCContable", proInfo.CCRetencion))
                   End If
                   If Length(proInfo.CCAnticipo) > 0 Then
                       fCC.Add(New StringFilterItem("IDCContable", proInfo.CCAnticipo))
                   End If
                   If Length(proInfo.CCFianza) > 0 Then
                       fCC.Add(New StringFilterItem("IDCContable", proInfo.CCFianza))
                   End If
           End Select

           ' Length returns a number, and any non-zero length counts as True. The start date is
           ' then replaced by the fiscal year's own FechaDesde, so a start date passed in is
           ' ignored.
           If Length(data.IDEjercicio) Then
               Dim entity As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
               Dim ejeInfo As EjercicioContableInfo
               ejeInfo = entity.GetEntity(data.IDEjercicio)

               data.FechaDesde = ejeInfo.FechaDesde
           Else
               ApplicationService.GenerateError("Debe indicar el Ejercicio.")
           End If

           nSaldoD = 0
           nSaldoH = 0
           Expe = String.Empty
           Cc = String.Empty
           ' The debit and credit balances start at zero, but the currency balance starts from
           ' data.SaldoDivisa as supplied by the caller.
           nSaldoDivisa = data.SaldoDivisa
           fil.Add("IDEjercicio", FilterOperator.Equal, data.IDEjercicio, FilterType.String)
           If Not data.FechaDesde = DateTime.MinValue Then
               fil.Add("FechaApunte", FilterOperator.GreaterThanOrEqual, data.FechaDesde, FilterType.DateTime)
           End If
           If Not data.FechaHasta = DateTime.MinValue Then
               fil.Add("FechaApunte", FilterOperator.LessThanOrEqual, data.FechaHasta, FilterType.DateTime)
           End If
           ' The account OR group is ANDed with the year and date conditions.
           fil.Add(fCC)

           dtExtracto = New DataEngine().Filter("vNegExtracto", fil, "", _
           "IDEjercicio,IDCContable,FechaApunte,NAsiento,IDApunte", False, False)


           ' Trace for one year with rows on account A of 10 and 5, then account B of 7: SaldoA
           ' comes out as 10, 15 and 7, because the change to B resets the totals. A change of
           ' year resets them too, regardless of the account.
           For Each drExtractoCuenta In dtExtracto.Select(Nothing, "IDEjercicio,IDCContable,FechaApunte,NAsiento,IDApunte")
               If Not (Expe = drExtractoCuenta("IDEjercicio")) Then
                   nSaldoD = 0
                   nSaldoH = 0
                   ' Length(Expe) is zero only on the first row, so the caller's starting currency
                   ' balance survives that row. Later year changes clear it.
                   If Length(Expe) > 0 Then nSaldoDivisa = 0
                   Expe = drExtractoCuenta("IDEjercicio")
                   Cc = drExtractoCuenta("IDCContable")
               Else
                   If Not (Cc = drExtractoCuenta("IDCContable")) Then
                       nSaldoD = 0
                       nSaldoH = 0
                       nSaldoDivisa = 0
                       Cc = drExtractoCuenta("IDCContable")
                   End If
               End If
               drExtractoCuenta("SaldoA") = nSaldoD + drExtractoCuenta("ImpApunteA")
               drExtractoCuenta("SaldoB") = nSaldoH + drExtractoCuenta("ImpApunteB")
               drExtractoCuenta("SaldoDivisa") = nSaldoDivisa + Nz(drExtractoCuenta("ImpMoneda"), 0)
               nSaldoD = drExtractoCuenta("SaldoA")
               nSaldoH = drExtractoCuenta("SaldoB")
               ' No AcceptChanges is called in this loop, so these rows keep their Modified state
               ' in the copied or imported result.
               nSaldoDivisa = Nz(drExtractoCuenta("SaldoDivisa"), 0)
           Next


           Dim dtResult As DataTable = dtExtracto.Clone
           If Not data.Filtro Is Nothing AndAlso data.Filtro.Count > 0 Then
               Dim sFiltro As String = data.Filtro.Compose(New AdoFilterComposer)
               Dim dvClienteSDG As New DataView(dtExtracto, sFiltro, "FechaApunte,NAsiento,IDApunte", DataViewRowState.CurrentRows)
               Dim drvClienteSDG As DataRowView
               For Each drvClienteSDG In dvClienteSDG
                   dtResult.ImportRow(drvClienteSDG.Row)
               Next
           Else
               dtResult = dtExtracto.Copy
           End If

           Return dtResult

       End Function

#End Region

#Region "Diario Contable Copia"

       ''' <summary>
       ''' Copies the diary between fiscal years entirely inside the stored procedure
       ''' sp_CopiaDiarioContable, passing the origin year first and the destination year second.
       ''' </summary>
       <Task()> Public Shared Sub GenerarCopiaDiarioContable(ByVal data As DataCopiarEjercicio, ByVal services As ServiceProvider)
           Call AdminData.ExecuteNonQuery("sp_CopiaDiarioContable", False, _
            data.IDEjercicioOrigen, data.IDEjercicioDestino)
       End Sub
#End Region

   End Class

   
