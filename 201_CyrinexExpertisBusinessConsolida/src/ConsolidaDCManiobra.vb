' Copies journal entries into the staging entity tbConsolidaDCManiobra for a consolidation run,
' converts their amounts with the consolidation exchange rate, maps their accounts to the group
' chart, and then builds chart accounts and journals from the staged rows. The entries come either
' from tbDiarioContable (ImportarDatosDiario) or from a spreadsheet DataTable (ImportarExcel).
' Both importers empty the staging table first, reserve two autonumeric values per staged row and
' hand their in-memory table to BuscarCuentaMayor when ConsolidaPGCPais.CambioPais reports a
' country change; otherwise IDPGC simply repeats IDCContable. GenerarPlanOrigen,
' GenerarPlanDestino and the journal procedures read whatever rows the staging table holds, so
' they depend on an earlier import. CrearEjercicioNuevo separately prepares the fiscal years,
' plans and ConsolidaEjercicio row that supply the exchange rate.
Imports Cyrinex.Expertis.Business.Financiero.EjercicioContable
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Interfaces
Imports System.Data.SqlClient

''' <summary>
''' Instances filter and update the staging entity named by cnEntidad; every Shared task creates its
''' own instance or goes to AdminData directly.
''' </summary>
Public Class ConsolidaDCManiobra
    Inherits BE.BusinessHelper
    ''' <summary>
    ''' Besides naming the entity for the base helper, this constant is the SqlBulkCopy destination
    ''' table, so it must also be the physical table name.
    ''' </summary>
    Private Const cnEntidad As String = "tbConsolidaDCManiobra"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Overrides "

    ''' <summary>
    ''' The base tasks are registered first, so FillDefaultValues runs after whatever defaults the
    ''' helper sets on a new row.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As BE.BusinessProcesses.ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarIdentificador, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As BE.BusinessProcesses.ServiceProvider)
        ' The country is filled only when the row has none, so a country set by the caller is
        ' kept; the default is the Pais value from Parametro.
        If Length(data("IDPais")) = 0 Then data("IDPais") = New Parametro().Pais()
    End Sub

    ''' <summary>
    ''' The checks run in the order added: base validation, then the account, then the country; each
    ''' reports through GenerateError when its column is empty.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCContableObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarPais)
    End Sub
    <Task()> Public Shared Sub ValidarCContableObligatorio(ByVal data As DataRow, ByVal services As BE.BusinessProcesses.ServiceProvider)
        If Length(data("IDCContable")) = 0 Then
            ApplicationService.GenerateError("Debe indicar la Cuenta Contable.")
        End If
    End Sub
    <Task()> Public Shared Sub ValidarPais(ByVal data As DataRow, ByVal services As BE.BusinessProcesses.ServiceProvider)
        ' ADO.NET falls back to a case-insensitive column match, so "IdPais" reads the same IDPais
        ' column that AsignarIdentificador fills.
        If Length(data("IdPais")) = 0 Then
            ApplicationService.GenerateError("País es un dato obligatorio.")
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Carries the source and destination fiscal years for ActualizarCuentas; the parameterless
    ''' constructor leaves both fields Nothing.
    ''' </summary>
    <Serializable()> _
    Public Class DataActuaCuentas
        Public IDEjercicioOrigen As String
        Public IDEjercicioDestino As String
        Public Sub New()

        End Sub
        Public Sub New(ByVal IDEjercicioOrigen As String, ByVal IDEjercicioDestino As String)
            Me.IDEjercicioOrigen = IDEjercicioOrigen
            Me.IDEjercicioDestino = IDEjercicioDestino
        End Sub

    End Class
    ''' <summary>
    ''' Re-maps staging rows of the source year that still have no IDPGC. The rows are read, passed
    ''' by reference to BuscarCuentaMayor, which writes IDPGC into them using the destination year's
    ''' digit setting, and then saved back.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarCuentas(ByVal data As DataActuaCuentas, ByVal services As BE.BusinessProcesses.ServiceProvider)
        Dim dtOrigen As DataTable
        Dim pais As String = New Parametro().Pais()
        Dim Filtro As Filter
        Filtro = New Filter
        Filtro.Add(New StringFilterItem("IDEjercicio", data.IDEjercicioOrigen))
        ' Limits the load to rows that have no group account yet, the same set
        ' BuscarCuentasSinAsignar counts.
        Filtro.Add(New IsNullFilterItem("IDPGC", True))

        dtOrigen = New ConsolidaDCManiobra().Filter(Filtro, Nothing, Nothing)
        Dim y As New DatosReemplaza
        y.dtEquivalencias = dtOrigen
        y.IDEjercicio = data.IDEjercicioDestino
        ' BuscarCuentaMayor edits the rows of dtOrigen in place and its String result is
        ' discarded, so the UpdateTable call that follows is what stores the new IDPGC values.
        ProcessServer.ExecuteTask(Of DatosReemplaza, String)(AddressOf BuscarCuentaMayor, y, services)
        BE.BusinessHelper.UpdateTable(dtOrigen)
    End Sub
#Region "Buscar cuentas sin asignar"
    ''' <summary>
    ''' Returns True when at least one staging row of the year has no IDPGC, using the same filter
    ''' as ActualizarCuentas, so a caller can test whether a re-map is needed.
    ''' </summary>
    <Task()> Public Shared Function BuscarCuentasSinAsignar(ByVal IDEjercicio As String, ByVal services As BE.BusinessProcesses.ServiceProvider) As Boolean
        Dim lResultado As Boolean = False
        Dim dtOrigen As DataTable
        Dim Filtro As Filter
        Filtro = New Filter
        Filtro.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
        Filtro.Add(New IsNullFilterItem("IDPGC", True))

        dtOrigen = New ConsolidaDCManiobra().Filter(Filtro, Nothing, Nothing)
        If dtOrigen.Rows.Count > 0 Then lResultado = True
        Return lResultado
    End Function
#End Region

    ''' <summary>
    ''' Fills IDPGC on rows of data.dtEquivalencias by prefix rules. Each rule from
    ''' vConsolidaCuentas for the current country carries MayorCuenta (prefix length),
    ''' IDCContablePais (the prefix) and IDPGC (the replacement). Rules are read longest prefix
    ''' first; a row is eligible only while its IDPGC is null, so the first, longest matching rule
    ''' wins and shorter rules never overwrite it. The result is padded on the right to the
    ''' destination year's DigitosAuxiliar. Nothing is saved here; callers persist the table.
    ''' </summary>
    <Task()> Public Shared Function BuscarCuentaMayor(ByVal data As DatosReemplaza, ByVal services As BE.BusinessProcesses.ServiceProvider) As String

        Dim lista As DataTable = data.dtEquivalencias
        Dim pais As String = New Parametro().Pais()
        Dim eCache As EntityInfoCache(Of EjercicioContableInfo)
        Dim eic As EjercicioContableInfo

        Dim FiltroOri As Filter
        Dim dtOrigen As DataTable

        FiltroOri = New Filter
        FiltroOri.Add(New StringFilterItem("IDPais", pais))
        FiltroOri.Add(New IsNullFilterItem("IDPGC", False))

        ' Only rules that already carry an IDPGC are read, and "MayorCuenta desc" puts a rule for
        ' "4300" ahead of one for "43".
        dtOrigen = New BE.DataEngine().Filter("vConsolidaCuentas", FiltroOri, "*", "MayorCuenta desc", False, False)

        eCache = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        ' The year passed in data.IDEjercicio is the destination year; its DigitosAuxiliar sets
        ' the final account length.
        eic = eCache.GetEntity(data.IDEjercicio)

        For Each drO As DataRow In dtOrigen.Rows
            ' The condition reduces to: the first MayorCuenta characters of the account equal the
            ' rule's prefix and IDPGC is still null. ToList runs anew for each rule, so rows
            ' assigned by an earlier rule drop out. Matches are handled in account order.
            For Each dr In (From c As DataRow In lista Where Not ((Not Left(c("IDCContable", DataRowVersion.Current), drO("MayorCuenta")) = drO("IDCContablePais")) OrElse (Not c.IsNull("IDPGC"))) Order By c("IDCContable") Select c).ToList
                Dim nCaracteres As String
                Dim Ceros As Object
                ' Ceros compares the prefix length with the length of the rule's replacement code
                ' and picks one of the three cases below: positive pads the replacement with
                ' zeros, negative uses the whole longer replacement, zero swaps characters one for
                ' one.
                Ceros = (drO("MayorCuenta") - Length(drO("IDPGC")))
                If Ceros > 0 Then
                    nCaracteres = New String("0"c, Ceros)
                    nCaracteres = Left(drO("IDPGC"), drO("MayorCuenta")) & nCaracteres
                    ' Replace with start 1 and count 1 swaps only the first occurrence of the
                    ' prefix text, which is the leading one. For example, "43000012" with
                    ' prefix "4300" becomes "57000012".
                    dr("IDPGC") = Replace(dr("IDCContable"), Left(dr("IDCContable"), drO("MayorCuenta")), nCaracteres, 1, 1)
                End If
                ' Here MayorCuenta - Ceros equals the replacement's own length, so that many
                ' leading characters are swapped. With MayorCuenta 3 and IDPGC "57200", Ceros is
                ' -2; in "43000012" the first five characters "43000" become "57200", giving
                ' "57200012".
                If Ceros < 0 Then
                    nCaracteres = Left(drO("IDPGC"), drO("MayorCuenta") - Ceros)
                    dr("IDPGC") = Replace(dr("IDCContable"), Left(dr("IDCContable"), drO("MayorCuenta") - Ceros), nCaracteres, 1, 1)
                End If
                ' Replacement and prefix have the same length: with MayorCuenta 4 and IDPGC
                ' "5720", "43000012" becomes "57200012".
                If Ceros = 0 Then
                    nCaracteres = Left(drO("IDPGC"), drO("MayorCuenta"))
                    dr("IDPGC") = Replace(dr("IDCContable"), Left(dr("IDCContable"), drO("MayorCuenta")), nCaracteres, 1, 1)
                End If
                ' Shorter results are padded with zeros on the right: with DigitosAuxiliar 10,
                ' "57200012" becomes "5720001200". Longer results are left as they are.
                If Length(dr("IDPGC")) < eic.DigitosAuxiliar Then
                    dr("IDPGC") &= New String("0"c, eic.DigitosAuxiliar - CStr(dr("IDPGC")).Length)
                End If
            Next
        Next
        Return Nothing

    End Function

    ''' <summary>
    ''' Builds the conversion data for a consolidation year. The rate is CambioAplicado from the
    ''' ConsolidaEjercicio row of that year; the decimals are NDecimalesImporte of the currency that
    ''' Moneda.MonedaA returns when given no date.
    ''' </summary>
    <Task()> Public Shared Function BuscarCambio(ByVal IDEjercicio As String, ByVal services As BE.BusinessProcesses.ServiceProvider) As DatosCambio
        Dim data As New DatosCambio
        data.IDEjercicio = IDEjercicio
        Dim dt As DataTable
        dt = New ConsolidaEjercicio().Filter(New StringFilterItem("IDEjercicio", IDEjercicio), Nothing, Nothing)
        ' AndAlso keeps Rows(0) from being read when no row exists; a missing row or a zero rate
        ' both fall back to 1, so amounts then pass through unchanged apart from rounding.
        If dt.Rows.Count > 0 AndAlso dt.Rows(0)("CambioAplicado") <> 0 Then
            data.cambio = dt.Rows(0)("CambioAplicado")
        Else
            data.cambio = 1
        End If
        data.NDecimalesPrec = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing, services).NDecimalesImporte
        Return data
    End Function


    ''' <summary>
    ''' Pairs a rate with one row; the loops reuse a single instance and only reassign Row for each
    ''' staged entry.
    ''' </summary>
    Public Class DataAplicarCambioImportes
        Public Cambio As DatosCambio
        Public Row As DataRow
    End Class

    ''' <summary>
    ''' Converts the country amounts into the consolidation currency: with cambio 1.1234 and 2
    ''' decimals, an ImpDebePais of 100 becomes an ImpDebeA of 112.34. ImpDebePais and ImpHaberPais
    ''' must already be set on the row.
    ''' </summary>
    <Task()> Public Shared Sub AplicarCambioImportes(ByVal data As DataAplicarCambioImportes, ByVal services As BE.BusinessProcesses.ServiceProvider)
        data.Row("ImpDebeA") = xRound(data.Row("ImpDebePais") * data.Cambio.cambio, data.Cambio.NDecimalesPrec)
        data.Row("ImpHaberA") = xRound(data.Row("ImpHaberPais") * data.Cambio.cambio, data.Cambio.NDecimalesPrec)
    End Sub

    ''' <summary>
    ''' Recomputes ImpDebeA and ImpHaberA for every staged row of the source year using the
    ''' destination year's rate, then saves the changed rows in one UpdateTable call.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarImportes(ByVal dataEjer As DatosEjercicio, ByVal services As BE.BusinessProcesses.ServiceProvider)
        Dim data As DatosCambio = ProcessServer.ExecuteTask(Of String, DatosCambio)(AddressOf BuscarCambio, dataEjer.IDEjercioDestino, services)
        Dim dataimp As New DataAplicarCambioImportes
        dataimp.Cambio = data
        Dim dt As DataTable = New ConsolidaDCManiobra().Filter(New StringFilterItem("IDEjercicio", dataEjer.IDEjercioOrigen), Nothing, Nothing)
        ' With no staged rows nothing is converted or saved.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In dt.Rows
                dataimp.Row = dr
                ProcessServer.ExecuteTask(Of DataAplicarCambioImportes)(AddressOf AplicarCambioImportes, dataimp, services)
            Next
            BE.BusinessHelper.UpdateTable(dt)
        End If

    End Sub
    ''' <summary>
    ''' Reopens the last closed month of a year inside one transaction: it deletes that month's
    ''' journal entries, then writes the highest remaining MesCierre back as UltimoMesCerrado. With
    ''' entries closed in months 3, 4 and 5 and UltimoMesCerrado 5, month 5 is deleted and 4 is
    ''' stored.
    ''' </summary>
    <Task()> Public Shared Sub EliminarPeriodo(ByVal IDEjercicio As String, ByVal services As BE.BusinessProcesses.ServiceProvider)


        ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
        Dim infoejer As EjercicioContable.DataGetInfoEjercicio
        ' The last closed month is read before the delete, because the delete below is keyed by
        ' it.
        infoejer = ProcessServer.ExecuteTask(Of String, EjercicioContable.DataGetInfoEjercicio)(AddressOf EjercicioContable.GetInfoEjercicio, IDEjercicio, services)

        AdminData.Execute("delete from tbDiarioContable where IDEjercicio= '" & Replace(infoejer.IDEjercicio, "'", "''") & "' and MesCierre=" & infoejer.UltimoMesCerrado, ExecuteCommand.ExecuteNonQuery, False) 'elimina el último periodo para poder modif periodos Prevision/Liquidacion

        Dim drs As DataTable
        Dim dt As DataTable
        Dim filtro As New Filter
        filtro.Clear()
        filtro.Add(New StringFilterItem("IDEjercicio", infoejer.IDEjercicio))
        filtro.Add(New IsNullFilterItem("MesCierre", False))

        ' Sorting MesCierre descending and taking "TOP 1" returns just the highest closed month
        ' left, if any.
        drs = New DiarioContable().Filter(filtro, "MesCierre DESC", "TOP 1 *")
        ' -1 marks that no closed entries remain; it is turned into a null UltimoMesCerrado below.
        Dim lastmonth As Integer = -1

        If Not IsNothing(drs) AndAlso drs.Rows.Count > 0 Then
            lastmonth = drs.Rows(0)("MesCierre")

        End If

        Dim oEjercicio As New EjercicioContable
        dt = oEjercicio.SelOnPrimaryKey(infoejer.IDEjercicio)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            If lastmonth = -1 Then
                dt.Rows(0)("UltimoMesCerrado") = DBNull.Value
            Else
                dt.Rows(0)("UltimoMesCerrado") = lastmonth
            End If
            oEjercicio.Update(dt)
        End If

        ' Everything from the delete to the year update is committed together here.
        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, False, services)
    End Sub

    ''' <summary>
    ''' Copies closed journal entries of the source year into the emptied staging table. Each entry
    ''' receives two new autonumeric values, converted amounts, the origin plan's account
    ''' description and, when the country changes, a mapped IDPGC. The rows are then written in one
    ''' batch.
    ''' </summary>
    <Task()> Public Shared Sub ImportarDatosDiario(ByVal data As DatosEjercicio, ByVal services As BE.BusinessProcesses.ServiceProvider)
        Dim FilternAsiento As New Filter
        Dim dtDiario As DataTable
        FilternAsiento.Add(New StringFilterItem("IDEjercicio", data.IDEjercioOrigen))
        FilternAsiento.Add(New IsNullFilterItem("MesCierre", False))

        ' A Mes of 0 takes every closed month; any other value restricts the copy to entries
        ' closed in that month.
        If data.Mes <> 0 Then
            FilternAsiento.Add(New NumberFilterItem("MesCierre", FilterOperator.Equal, data.Mes))
        End If

        dtDiario = New DiarioContable().Filter(FilternAsiento, Nothing, Nothing)

        'BORRAR MANIOBRA
        AdminData.Execute("delete from tbConsolidaDCManiobra", ExecuteCommand.ExecuteNonQuery, False)

        Dim oMan As New ConsolidaDCManiobra
        Dim dt As DataTable
        Dim drN As DataRow

        ' The staging table was just emptied, so this query serves to give dt the staging schema
        ' that NewRow needs.
        dt = oMan.Filter(New StringFilterItem("IDEjercicio", data.IDEjercioOrigen), Nothing, Nothing)

        Dim dcambio As DatosCambio = ProcessServer.ExecuteTask(Of String, DatosCambio)(AddressOf BuscarCambio, data.IDEjercioDestino, services)
        Dim dataCambio As New DataAplicarCambioImportes
        dataCambio.Cambio = dcambio
        Dim drequivalencias As New DatosReemplaza
        drequivalencias.IDPais = New Parametro().Pais
        ' When CambioPais returns False the group account equals the local account; when True,
        ' IDPGC stays null until BuscarCuentaMayor fills it after the loop.
        Dim Padre As Boolean = ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf ConsolidaPGCPais.CambioPais, drequivalencias.IDPais, services)
        Dim autokey As Integer
        ' Each staged row consumes two numbers from this starting value. Starting at 1000, three
        ' entries get ID 1001, 1003 and 1005 and IDApunte 1002, 1004 and 1006, leaving autokey at
        ' 1006.
        Dim autokeyI As Integer = AdminData.GetAutoNumeric
        autokey = autokeyI
        If Not dtDiario Is Nothing AndAlso dtDiario.Rows.Count > 0 Then
            ' Sorting by date and then entry number makes the assigned IDs rise in that order.
            Dim drAList = (From oDiario In dtDiario Order By oDiario("FechaApunte"), oDiario("NAsiento") Select oDiario).ToList()
            Dim eccache As EntityInfoCache(Of PlanContableInfo)
            eccache = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
            For Each Dr As DataRow In drAList

                drN = dt.NewRow()
                'PASO TODOS LOS DATOS
                drN("IDEjercicio") = data.IDEjercioOrigen
                autokey = autokey + 1
                drN("ID") = autokey
                autokey = autokey + 1
                drN("IDApunte") = autokey
                drN("IDPais") = drequivalencias.IDPais
                drN("NAsiento") = Dr("NAsiento")
                drN("IDTipoApunte") = Dr("IDTipoApunte")
                drN("FechaApunte") = Dr("FechaApunte")
                'Cuenta Origen
                drN("IDCContable") = Dr("IDCContable")
                drequivalencias.IDCContable = Dr("IDCContable")
                ' CuentaOrigen and CuentaDestino are written onto the caller's DatosEjercicio, so
                ' after the loop they hold the last entry's accounts.
                data.CuentaOrigen = Dr("IDCContable")

                'Cuenta Destino
                If Padre = False Then
                    data.CuentaDestino = data.CuentaOrigen
                    drN("IDPGC") = Dr("IDCContable")
                End If

                drN("Mes") = Dr("MesCierre")
                drN("DescApunte") = Dr("DescApunte")
                ' The description comes from the source year's chart through the PlanContableInfo
                ' cache, keyed by year and account.
                drN("DescCContable") = eccache.GetEntity(data.IDEjercioOrigen, data.CuentaOrigen).DescCContable
                drN("ImpDebePais") = Dr("ImpDebeA")
                drN("ImpHaberPais") = Dr("ImpHaberA")
                drN("Documento") = Dr("NDocumento")
                drN("IDEjercicioDestino") = data.IDEjercioDestino
                dataCambio.Row = drN
                ' The rate is applied after the country amounts are set, because
                ' AplicarCambioImportes reads them from the row.
                ProcessServer.ExecuteTask(Of DataAplicarCambioImportes)(AddressOf AplicarCambioImportes, dataCambio, services)
                dt.Rows.Add(drN)

            Next

            Dim dtactualdiario As DataTable = dt

            ' The counter is read again and advanced by the count of numbers used: with 1000 read
            ' at the start and six numbers used, a counter still at 1000 is set to 1006.
            autokey = AdminData.GetAutoNumeric + (autokey - autokeyI)

            AdminData.ExecuteNonQuery("sp_ActualizarAutonumeric", False, autokey)

            ' Mapping runs on the in-memory rows before the write, so IDPGC reaches the database
            ' together with the rows.
            If Padre = True Then

                Dim y As New DatosReemplaza
                y.dtEquivalencias = dtactualdiario
                y.IDEjercicio = data.IDEjercioDestino
                ProcessServer.ExecuteTask(Of DatosReemplaza, String)(AddressOf BuscarCuentaMayor, y, services)
            End If

            ' SqlBulkCopy without column mappings matches columns by position, so dt's column
            ' order must follow the table's.
            Dim cn As System.Data.Common.DbConnection = AdminData.GetSessionConnection.Connection
            If TypeOf cn Is System.Data.SqlClient.SqlConnection Then
            Dim bulkCopy As SqlBulkCopy = New SqlBulkCopy(CType(cn, System.Data.SqlClient.SqlConnection))
            bulkCopy.DestinationTableName = cnEntidad
            bulkCopy.WriteToServer(dtactualdiario)
            Else
                ' A connection of another provider (the PostgreSQL stand-in) has no bulk copy: the
                ' rows go through the engine.
                AdminData.SetData(dtactualdiario, False)
            End If


        End If

    End Sub
    ''' <summary>
    ''' Returns True when the year has at least one journal entry; "top 1 IDApunte" keeps the read
    ''' to one column of one row.
    ''' </summary>
    <Task()> Public Shared Function ValidarDiarios(ByVal IDEjercicio As String, ByVal services As BE.BusinessProcesses.ServiceProvider) As Boolean
        Dim dt As DataTable
        Dim hayDiarios As Boolean = False
        dt = New DiarioContable().Filter(New StringFilterItem("IDEjercicio", IDEjercicio), Nothing, "top 1 IDApunte")
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            hayDiarios = True
        End If
        Return hayDiarios
    End Function

    ''' <summary>
    ''' Deletes journal entries of the destination year and then of the source year; each is skipped
    ''' when its id is empty, and a Mes other than 0 limits both deletes to that MesCierre.
    ''' </summary>
    <Task()> Public Shared Sub BorrarDiarios(ByVal data As DatosEjercicio, ByVal services As BE.BusinessProcesses.ServiceProvider)
        If Length(data.IDEjercioDestino) > 0 Then
            If data.Mes <> 0 Then
                AdminData.Execute("delete from tbDiarioContable where IDEjercicio = '" & Replace(data.IDEjercioDestino, "'", "''") & "' and MesCierre = " & data.Mes, ExecuteCommand.ExecuteNonQuery, False) 'Borra Diarios
            Else
                AdminData.Execute("delete from tbDiarioContable where IDEjercicio = '" & Replace(data.IDEjercioDestino, "'", "''") & "'", ExecuteCommand.ExecuteNonQuery, False) 'Borra Diarios
            End If
        End If
        If Length(data.IDEjercioOrigen) > 0 Then
            If data.Mes <> 0 Then
                AdminData.Execute("delete from tbDiarioContable where IDEjercicio = '" & Replace(data.IDEjercioOrigen, "'", "''") & "' and MesCierre = " & data.Mes, ExecuteCommand.ExecuteNonQuery, False) 'Borra Diarios
            Else
                AdminData.Execute("delete from tbDiarioContable where IDEjercicio = '" & Replace(data.IDEjercioOrigen, "'", "''") & "'", ExecuteCommand.ExecuteNonQuery, False) 'Borra Diarios
            End If
        End If
    End Sub

    ''' <summary>
    ''' With a year id, only that year's staging rows are removed; with an empty id the whole
    ''' staging table is cleared.
    ''' </summary>
    <Task()> Public Shared Sub BorrarManiobra(ByVal IDEjercioOrigen As String, ByVal services As BE.BusinessProcesses.ServiceProvider)
        If Length(IDEjercioOrigen) > 0 Then
            AdminData.Execute("delete from tbConsolidaDCManiobra where IDEjercicio = '" & Replace(IDEjercioOrigen, "'", "''") & "'", ExecuteCommand.ExecuteNonQuery, False) 'BORRAR MANIOBRA
        Else
            AdminData.Execute("delete from tbConsolidaDCManiobra", ExecuteCommand.ExecuteNonQuery, False) 'BORRAR MANIOBRA
        End If
    End Sub

    ''' <summary>
    ''' The update has no WHERE clause, so every staging row, whatever its source year, gets the new
    ''' destination year.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarEjercicio(ByVal IDEjercicio As String, ByVal services As BE.BusinessProcesses.ServiceProvider)
        AdminData.Execute("update  tbConsolidaDCManiobra set IDEjercicioDestino = '" & Replace(IDEjercicio, "'", "''") & "'", ExecuteCommand.ExecuteNonQuery, False)
    End Sub

    ''' <summary>
    ''' Adds to tbPlanContable each account found in the staging table that its year's chart lacks.
    ''' The LEFT JOIN with the HAVING test on a null plan account keeps only missing pairs, GROUP BY
    ''' inserts each pair once, MIN picks one description when staged rows differ, and Auxiliar is
    ''' set to 1. The SQL draws on every staging row.
    ''' </summary>
    <Task()> Public Shared Sub GenerarPlanOrigen(ByVal IDEjercicio As String, ByVal services As BE.BusinessProcesses.ServiceProvider)
        Dim szSQL As String
        szSQL = "insert into tbPlanContable(IDEjercicio, IDCContable, DesccContable, Auxiliar ) SELECT     tbConsolidaDCManiobra.IDEjercicio, tbConsolidaDCManiobra.IDCContable, MIN(tbConsolidaDCManiobra.DescCContable) AS DescContable, 1 " & _
          "FROM         tbConsolidaDCManiobra LEFT OUTER JOIN  tbPlanContable ON tbConsolidaDCManiobra.IDEjercicio = tbPlanContable.IDEjercicio AND  tbConsolidaDCManiobra.IDCContable = tbPlanContable.IDCContable " & _
          "GROUP BY tbConsolidaDCManiobra.IDEjercicio, tbConsolidaDCManiobra.IDCContable, tbPlanContable.IDCContable HAVING      " & _
          "(tbPlanContable.IDCContable IS NULL AND (NOT (tbConsolidaDCManiobra.IDCContable IS NULL)))"
        AdminData.Execute(szSQL, ExecuteCommand.ExecuteNonQuery, False)
    End Sub

    ''' <summary>
    ''' Same as GenerarPlanOrigen but keyed by destination year and IDPGC; rows with a null IDPGC
    ''' are excluded, so unmapped accounts get no destination chart entry.
    ''' </summary>
    <Task()> Public Shared Sub GenerarPlanDestino(ByVal IDEjercicio As String, ByVal services As BE.BusinessProcesses.ServiceProvider)
        Dim szSQL As String
        szSQL = "insert into tbPlanContable(IDEjercicio, IDCContable, DesccContable, Auxiliar ) SELECT     tbConsolidaDCManiobra.IDEjercicioDestino, tbConsolidaDCManiobra.IDPGC, MIN(tbConsolidaDCManiobra.DescCContable) AS DescContable, 1 " & _
          "FROM         tbConsolidaDCManiobra LEFT OUTER JOIN  tbPlanContable ON tbConsolidaDCManiobra.IDEjercicioDestino = tbPlanContable.IDEjercicio AND  tbConsolidaDCManiobra.IDPGC = tbPlanContable.IDCContable " & _
          "GROUP BY tbConsolidaDCManiobra.IDEjercicioDestino, tbConsolidaDCManiobra.IDPGC, tbPlanContable.IDCContable HAVING      " & _
          "(tbPlanContable.IDCContable IS NULL) AND (NOT (tbConsolidaDCManiobra.IDPGC IS NULL)) "
        AdminData.Execute(szSQL, ExecuteCommand.ExecuteNonQuery, False)
    End Sub


    ''' <summary>
    ''' Ensures the destination account exists in the destination chart by copying the source
    ''' account's row under the new key. When the destination account exists, or the source account
    ''' is not found either, nothing is written.
    ''' </summary>
    <Task()> Public Shared Sub ValidarCuenta(ByVal data As DatosEjercicio, ByVal services As BE.BusinessProcesses.ServiceProvider)
        Dim dtdestino As DataTable = New PlanContable().SelOnPrimaryKey(data.IDEjercioDestino, data.CuentaDestino)
        If dtdestino.Rows.Count = 0 Then
            Dim dtOrigen As DataTable = New PlanContable().SelOnPrimaryKey(data.IDEjercioOrigen, data.CuentaOrigen)
            If dtOrigen.Rows.Count = 0 Then Exit Sub
            dtdestino = dtOrigen.Copy
            dtdestino.Rows(0)("IDEjercicio") = data.IDEjercioDestino
            dtdestino.Rows(0)("IDcContable") = data.CuentaDestino
            ' SetAdded only works on an Unchanged row, so AcceptChanges comes first; the row then
            ' reaches SetData as an insert.
            dtdestino.AcceptChanges()
            dtdestino.Rows(0).SetAdded()
            AdminData.SetData(dtdestino)
        End If
    End Sub

    ''' <summary>
    ''' The destination journal is built by the stored procedure from the year id alone.
    ''' </summary>
    <Task()> Public Shared Sub GenerarDiarioDestino(ByVal data As DatosEjercicio, ByVal services As BE.BusinessProcesses.ServiceProvider)
        AdminData.ExecuteNonQuery("sp_GenerarDiarioDestino", False, data.IDEjercioDestino)
    End Sub


    <Task()> Public Shared Sub GenerarDiarioOrigen(ByVal IDEjercicio As String, ByVal services As BE.BusinessProcesses.ServiceProvider)
        AdminData.ExecuteNonQuery("sp_GenerarDiarioOrigen", False, IDEjercicio)
    End Sub

    ''' <summary>
    ''' Returns the Contabilidad flag of the ParametroContabilidad held by services.
    ''' </summary>
    Public Shared Function Expertis(ByVal ob As Object, ByVal services As BE.BusinessProcesses.ServiceProvider) As Boolean

        Dim paro As ParametroContabilidad
        paro = services.GetService(Of ParametroContabilidad)()
        Return paro.Contabilidad
    End Function

    ''' <summary>
    ''' Crea ejercicios 
    ''' </summary>
    ''' <param name="data">fechas desde y hasta</param>
    <Task()> Public Shared Sub CrearEjercicioNuevo(ByVal data As CrearEjercicio, ByVal services As BE.BusinessProcesses.ServiceProvider)
        ' Creates up to three things, each only when it does not exist yet, so a repeated call
        ' adds nothing twice: when PaisDiferente, a country year cloned from IDEjercicioModelo
        ' with its closing periods and chart; a consolidated year cloned from
        ' IDEjercicioConsolidadoModelo with its currencies, periods and chart; and the
        ' ConsolidaEjercicio row for Año carrying the exchange rate.
        Dim dte, dtdestino, dtmodelo As DataTable
        Dim dpdestino As Financiero.Cierre.DataCrearPeriodosCierre
        Dim Szsql As String
        Dim dtt As DataTable
        Dim dtp As Financiero.Cierre.DataCrearPeriodosCierre
        Dim Szsql1 As String
        Dim drEje As DataRow

        If data.PaisDiferente Then
            dtmodelo = New EjercicioContable().SelOnPrimaryKey(data.IDEjercicioModelo)
            If dtmodelo.Rows.Count > 0 Then
                dtdestino = New EjercicioContable().SelOnPrimaryKey(data.IDEjercicio)
                If dtdestino.Rows.Count = 0 Then

                    ' The model row is copied and its key changed; AcceptChanges followed by
                    ' SetAdded makes the save an insert rather than an update of the model.
                    dtdestino = dtmodelo.Copy
                    dtdestino.Rows(0)("IDEjercicio") = data.IDEjercicio
                    dtdestino.Rows(0)("DescEjercicio") = data.FechaDesde & "  -  " & data.FechaHasta
                    dtdestino.Rows(0)("FechaDesde") = data.FechaDesde
                    dtdestino.Rows(0)("FechaHasta") = data.FechaHasta
                    dtdestino.Rows(0)("IDEjercicioAnterior") = data.IDEjercicioModelo
                    ' The tax year link is cleared for the country year only; the consolidated
                    ' copy keeps the model's value.
                    dtdestino.Rows(0)("IDEjercicioTributario") = DBNull.Value
                    dtdestino.AcceptChanges()
                    dtdestino.Rows(0).SetAdded()
                    ProcessServer.ExecuteTask(Of DataTable)(AddressOf Comunes.UpdateEntityDataTable, dtdestino, services)

                    dpdestino = New Financiero.Cierre.DataCrearPeriodosCierre(data.IDEjercicio, 1)
                    ProcessServer.ExecuteTask(Of Financiero.Cierre.DataCrearPeriodosCierre)(AddressOf Financiero.Cierre.CrearPeriodosCierreEjercicio, dpdestino, services)
                    ' INSERT…SELECT copies every chart account of the model year under the new
                    ' year id, with the same column list on both sides.
                    Szsql = "INSERT INTO tbPlanContable(IDEjercicio, IDCContable, DescCContable, FechaUltimaConciliacion, Venta, Compra, Gasto, Inversion, IDGrupoAmortiz, Auxiliar, Analitica, FechaCreacionAudi, FechaModificacionAudi, UsuarioAudi, IdEmpresaConsolidacion, Propietario, IDContador, IDAgrupacion, Balance, Grupo, Eliminacion, Partida)" & _
                                          "SELECT     '" & Replace(data.IDEjercicio, "'", "''") & "' ,IDCContable, DescCContable, FechaUltimaConciliacion, Venta, Compra, Gasto, Inversion, IDGrupoAmortiz, Auxiliar, Analitica, FechaCreacionAudi, FechaModificacionAudi, UsuarioAudi, IdEmpresaConsolidacion, Propietario, IDContador, IDAgrupacion, Balance, Grupo, Eliminacion, Partida" & _
                                        " FROM  tbPlanContable where  IdEjercicio ='" & Replace(data.IDEjercicioModelo, "'", "''") & "'"
                    AdminData.Execute(Szsql, ExecuteCommand.ExecuteNonQuery, False)
                End If
            End If
        End If
        'empresa consolidada

        dte = New EjercicioContable().SelOnPrimaryKey(data.IDEjercicioConsolidadoModelo)
        ' When the consolidated model year is missing, this block is skipped and no consolidated
        ' year or chart is made.
        If dte.Rows.Count > 0 Then
            dtdestino = New EjercicioContable().SelOnPrimaryKey(data.IDEjercicioConsolidado)
            If dtdestino.Rows.Count = 0 Then

                dtdestino = dte.Copy
                dtdestino.Rows(0)("IDEjercicio") = data.IDEjercicioConsolidado
                dtdestino.Rows(0)("DescEjercicio") = data.FechaDesde & "  -  " & data.FechaHasta
                dtdestino.Rows(0)("FechaDesde") = data.FechaDesde
                dtdestino.Rows(0)("FechaHasta") = data.FechaHasta
                dtdestino.Rows(0)("IDEjercicioAnterior") = data.IDEjercicioConsolidadoModelo
                dtdestino.Rows(0)("MonedaA") = data.IDMoneda
                ' MonedaA is the consolidation currency given by the caller and MonedaB the
                ' internal currency from Parametro; Predeterminado False keeps the new year from
                ' becoming the default.
                dtdestino.Rows(0)("MonedaB") = New Parametro().MonedaInternaA
                dtdestino.Rows(0)("Predeterminado") = False
                dtdestino.AcceptChanges()
                dtdestino.Rows(0).SetAdded()
                ProcessServer.ExecuteTask(Of DataTable)(AddressOf Comunes.UpdateEntityDataTable, dtdestino, services)

                dtp = New Financiero.Cierre.DataCrearPeriodosCierre(data.IDEjercicioConsolidado, 1)
                ProcessServer.ExecuteTask(Of Financiero.Cierre.DataCrearPeriodosCierre)(AddressOf Financiero.Cierre.CrearPeriodosCierreEjercicio, dtp, services)

                Szsql1 = "INSERT INTO tbPlanContable(IDEjercicio, IDCContable, DescCContable, FechaUltimaConciliacion, Venta, Compra, Gasto, Inversion, IDGrupoAmortiz, Auxiliar, Analitica, FechaCreacionAudi, FechaModificacionAudi, UsuarioAudi, IdEmpresaConsolidacion, Propietario, IDContador, IDAgrupacion, Balance, Grupo, Eliminacion, Partida)" & _
                                          "SELECT     '" & Replace(data.IDEjercicioConsolidado, "'", "''") & "' ,IDCContable, DescCContable, FechaUltimaConciliacion, Venta, Compra, Gasto, Inversion, IDGrupoAmortiz, Auxiliar, Analitica, FechaCreacionAudi, FechaModificacionAudi, UsuarioAudi, IdEmpresaConsolidacion, Propietario, IDContador, IDAgrupacion, Balance, Grupo, Eliminacion, Partida" & _
                                        " FROM  tbPlanContable where  IdEjercicio ='" & Replace(data.IDEjercicioConsolidadoModelo, "'", "''") & "'"
                AdminData.Execute(Szsql1, ExecuteCommand.ExecuteNonQuery, False)

            End If
        End If

        'GESTIÓN CONSOLIDACIÓN

        dtt = New ConsolidaEjercicio().SelOnPrimaryKey(data.Año)

        ' An empty result gives dtt the ConsolidaEjercicio schema for the new row; an existing row
        ' for Año is left untouched, so its rate is not replaced.
        If dtt.Rows.Count = 0 Then


            drEje = dtt.NewRow
            drEje("IDEjercicio") = data.IDEjercicioConsolidado
            ' IDEjercicioOrigen is filled only when a country year was handled above.
            If data.PaisDiferente Then
                drEje("IDEjercicioOrigen") = data.IDEjercicio
            End If
            drEje("Año") = data.Año
            drEje("FechaCambio") = data.FechaHasta
            drEje("IdMoneda") = data.IDMoneda
            drEje("CambioAplicado") = data.Cambio

            dtt.Rows.Add(drEje)
            BE.BusinessHelper.UpdateTable(dtt)

        End If


    End Sub
    ''' <summary>
    ''' Takes no arguments and does nothing when run.
    ''' </summary>
    <Task()> Public Shared Sub Validar()
    End Sub

    ''' <summary>
    ''' Loads spreadsheet rows from data.Datos into the emptied staging table. The rows are
    ''' validated first, rows with months after data.Mes are converted into staging rows with
    ''' rounded and converted amounts, the autonumeric counter is advanced, accounts are mapped when
    ''' the country changes, and the rows are written month by month with SQL rounding and entry
    ''' types set after each batch.
    ''' </summary>
    <Task()> Public Shared Sub ImportarExcel(ByVal data As DatosEjercicio, ByVal services As BE.BusinessProcesses.ServiceProvider)

        With data
            If Not .Datos Is Nothing Then
                Dim pais As String = New Parametro().Pais
                ProcessServer.ExecuteTask(Of DatosEjercicio)(AddressOf ValidarDatosExcel, data, services)

                'BORRAR MANIOBRA
                AdminData.Execute("delete from tbConsolidaDCManiobra", ExecuteCommand.ExecuteNonQuery, False)
                Dim dt As DataTable
                ' NoRowsFilterItem returns just the staging schema, used both for NewRow and to
                ' extend Datos.
                dt = New ConsolidaDCManiobra().Filter(New NoRowsFilterItem, Nothing, Nothing)
                Dim col As DataColumn
                ' Adding any missing staging column to Datos lets every drA(...) lookup below find
                ' its column; values absent from the spreadsheet then read as DBNull.
                For Each col In dt.Columns
                    If Not .Datos.Columns.Contains(col.ColumnName) Then
                        .Datos.Columns.Add(col.ColumnName, col.DataType)
                    End If
                Next
                Dim ldcuentas As New Dictionary(Of String, DataCuentas)

                Dim dcambio As DatosCambio = ProcessServer.ExecuteTask(Of String, DatosCambio)(AddressOf BuscarCambio, data.IDEjercioDestino, services)
                Dim dataCambio As New DataAplicarCambioImportes
                dataCambio.Cambio = dcambio

                Dim dtEjer As DataTable = New EjercicioContable().SelOnPrimaryKey(data.IDEjercioOrigen)
                Dim dtMonedaA As DataTable
                Dim nDecimales As Integer
                ' When the source year is not found, nDecimales stays 0 and country amounts are
                ' rounded to whole units.
                If dtEjer.Rows.Count > 0 Then
                    dtMonedaA = New Moneda().SelOnPrimaryKey(dtEjer.Rows(0)("MonedaA"))
                    nDecimales = dtMonedaA.Rows(0)("NDecimalesImp")
                End If
                Dim Padre As Boolean = ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf ConsolidaPGCPais.CambioPais, pais, services)
                Dim autokey As Integer
                Dim autokeyI As Integer = AdminData.GetAutoNumeric
                autokey = autokeyI
                ' Only the month of FechaApunte is compared: with Mes 0 every row is taken, with
                ' Mes 3 rows from April onward.
                Dim drAList = (From drE In .Datos Where Month(CDate(drE("FechaApunte"))) > data.Mes Select drE).ToList

                If Not drAList Is Nothing AndAlso drAList.Count > 0 Then
                    For Each drA As DataRow In drAList
                        Dim dr As DataRow = dt.NewRow
                        autokey = autokey + 1
                        dr("ID") = autokey
                        autokey = autokey + 1
                        dr("IDApunte") = autokey
                        dr("IDEjercicio") = drA("IDEjercicio")
                        dr("IDPais") = pais
                        dr("NAsiento") = drA("NAsiento")
                        dr("FechaApunte") = CDate(drA("FechaApunte"))
                        ' The account is trimmed and cut to 15 characters; the cuts below keep
                        ' other texts within 100, 100, 25 and 50 characters.
                        dr("IDCContable") = Left(Trim(CStr(drA("IDCContable"))), 15)
                        If Padre = False Then
                            dr("IDPGC") = dr("IDCContable")
                        Else
                            dr("IDPGC") = DBNull.Value
                        End If
                        dr("DescApunte") = Left(drA("DescApunte") & String.Empty, 100)
                        dr("DescCContable") = Left(drA("DescCContable") & String.Empty, 100)

                        dr("Documento") = Left(drA("Documento") & String.Empty, 25)
                        dr("IDEjercicioDestino") = data.IDEjercioDestino
                        dr("IDEjercicio") = drA("IDEjercicio").ToString
                        ' Country amounts are rounded with the source currency's decimals and the
                        ' converted ones with the destination's: an ImpDebePais of 1000 at rate
                        ' 0.5 with 2 decimals gives ImpDebeA 500.
                        dr("ImpDebePais") = xRound(Nz(drA("ImpDebePais"), Nothing) * 1, nDecimales)
                        dr("ImpHaberPais") = xRound(Nz(drA("ImpHaberPais"), Nothing) * 1, nDecimales)
                        dr("ImpDebeA") = xRound(Nz(drA("ImpDebePais"), Nothing) * dataCambio.Cambio.cambio, dataCambio.Cambio.NDecimalesPrec)
                        dr("ImpHaberA") = xRound(Nz(drA("ImpHaberPais"), Nothing) * dataCambio.Cambio.cambio, dataCambio.Cambio.NDecimalesPrec)
                        dr("TipoAsiento") = Left(drA("TipoAsiento") & String.Empty, 50)
                        ' The per-month UPDATE below replaces this type for rows whose TipoAsiento
                        ' matches tbConsolidaTipoApunte; rows without a match keep it.
                        dr("IDTipoApunte") = BusinessEnum.enumDiarioTipoApunte.APERTURA ' para luego identificar esos apuntes automaticos y borrarlos luego
                        ' Mes is taken from the date, not from the spreadsheet, and decides the
                        ' batch each row is written in.
                        dr("Mes") = Month(CDate(drA("FechaApunte")))

                        dt.Rows.Add(dr)

                    Next

                    autokey = AdminData.GetAutoNumeric + (autokey - autokeyI)

                    AdminData.ExecuteNonQuery("sp_ActualizarAutonumeric", False, autokey)
                    If Padre = True Then

                        Dim y As New DatosReemplaza
                        y.dtEquivalencias = dt
                        y.IDEjercicio = data.IDEjercioDestino
                        ProcessServer.ExecuteTask(Of DatosReemplaza, String)(AddressOf BuscarCuentaMayor, y, services)
                    End If

                    Dim cn As System.Data.Common.DbConnection = AdminData.GetSessionConnection.Connection
                    ' bulkCopy stays Nothing for a connection of another provider, and the write
                    ' below then goes through SetData.
                    Dim bulkCopy As SqlBulkCopy = Nothing
                    If TypeOf cn Is System.Data.SqlClient.SqlConnection Then
                        bulkCopy = New SqlBulkCopy(CType(cn, System.Data.SqlClient.SqlConnection))
                    bulkCopy.DestinationTableName = cnEntidad
                    End If
                    ' The staging table was emptied at the start, so the Mes filter in the UPDATEs
                    ' below reaches just the rows of this import.
                    Dim ldDistmot As List(Of Object) = (From dr1 As DataRow In dt Select dr1("Mes")).Distinct.ToList
                    For Each imes As Integer In ldDistmot

                        ' Clone copies only the schema, and ImportRow adds each row of the month,
                        ' so each batch holds one month.
                        Dim dras As DataTable = dt.Clone
                        Dim lds As List(Of DataRow) = (From dr1 As DataRow In dt Where dr1("Mes") = imes Select dr1).ToList
                        For Each dr3 As DataRow In lds
                            dras.ImportRow(dr3)
                        Next
                        If bulkCopy Is Nothing Then AdminData.SetData(dras, False) Else bulkCopy.WriteToServer(dras)
                        'ACTUALIZAR

                        Dim Updateimpotes As String
                        ' The database re-rounds the stored amounts with the same decimals used in
                        ' the loop, for the batch just written.
                        Updateimpotes = "UPDATE tbConsolidaDCManiobra set ImpDebePais= round(ImpDebePais, " & nDecimales & "), ImpHaberPais= round(ImpHaberPais, " & nDecimales & "), ImpDebeA= round(ImpDebeA, " & dataCambio.Cambio.NDecimalesPrec & "), ImpHaberA= round(ImpHaberA, " & dataCambio.Cambio.NDecimalesPrec & ") FROM tbConsolidaDCManiobra where Mes = " & imes
                        AdminData.Execute(Updateimpotes, ExecuteCommand.ExecuteNonQuery, False)
                        ' UPDATE…FROM with a JOIN takes IDTipoApunte from tbConsolidaTipoApunte by
                        ' matching TipoAsiento text.
                        Updateimpotes = "UPDATE tbConsolidaDCManiobra set  IDTipoApunte = tbConsolidaTipoApunte.IDTipoApunte FROM tbConsolidaDCManiobra inner JOIN tbConsolidaTipoApunte ON tbConsolidaDCManiobra.TipoAsiento = tbConsolidaTipoApunte.TipoAsiento where Mes = " & imes
                        AdminData.Execute(Updateimpotes, ExecuteCommand.ExecuteNonQuery, False)
                    Next
                End If

            End If

        End With

    End Sub


    ''' <summary>
    ''' Reads the Parametro row keyed by Param and returns its Valor as a Boolean; when the row is
    ''' missing the result is True.
    ''' </summary>
    <Task()> Public Shared Function AddDiario(ByVal Param As String, ByVal services As BE.BusinessProcesses.ServiceProvider) As Boolean
        Dim dp As Parametro = New Parametro()
        Dim dt As DataTable
        dt = dp.SelOnPrimaryKey(Param)

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Return CBool(dt.Rows(0)("Valor"))
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Rejects spreadsheet rows whose date lies outside the destination year, whose account or
    ''' entry number is empty, or whose account or entry number contains a letter; each check
    ''' reports through GenerateError.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosExcel(ByVal data As DatosEjercicio, ByVal services As BE.BusinessProcesses.ServiceProvider)
        Dim fechadesde, fechahasta As Date
        With data
            Dim dt As DataTable

            dt = .Datos

            Dim cont As DataTable = New EjercicioContable().SelOnPrimaryKey(data.IDEjercioDestino)
            If cont.Rows.Count > 0 Then
                fechadesde = cont.Rows(0)("FechaDesde")
                fechahasta = cont.Rows(0)("FechaHasta")
            End If
            Dim drExceaFecha = (From oDr In dt Where (Not oDr.IsNull("FechaApunte")) AndAlso (oDr("FechaApunte") < fechadesde OrElse oDr("FechaApunte") > fechahasta) Select oDr).ToList
            If Not drExceaFecha Is Nothing AndAlso drExceaFecha.Count > 0 Then
                ApplicationService.GenerateError("Revise las Fechas de los Apuntes, alguno no cumple con el periodo de Fechas del Ejercicio {0}", Quoted(data.IDEjercioDestino))
            End If


            'Primera ValidaciaÓn Letras CContables
            Dim drExceaCuenta = (From oDr In dt Where oDr.IsNull("IDCContable") Select oDr).ToList
            If Not drExceaCuenta Is Nothing AndAlso drExceaCuenta.Count > 0 Then
                ApplicationService.GenerateError("Existen Cuentas Contables con Letras o vacías")
            End If

            ' The two patterns cover A–Z and a–z; digits, dots and other symbols pass.
            Dim drExceaCuentaL = (From oDr In dt Where (Not oDr.IsNull("IDCContable")) AndAlso ((oDr("IDCContable") Like "*[A-Z]*") OrElse ((Not oDr.IsNull("IDCContable")) AndAlso (oDr("IDCContable") Like "*[a-z]*"))) Select oDr).ToList
            If Not drExceaCuentaL Is Nothing AndAlso drExceaCuentaL.Count > 0 Then
                ApplicationService.GenerateError("Existen Cuentas Contables con Letras")
            End If

            Dim drExceaAsientoN = (From oDr In dt Where oDr.IsNull("NAsiento") Select oDr).ToList
            If Not drExceaAsientoN Is Nothing AndAlso drExceaAsientoN.Count > 0 Then
                ApplicationService.GenerateError("Existen Nº Asiento con Letras o vacíos")
            End If

            Dim drExceaAsientoNL = (From oDr In dt Where (Not oDr.IsNull("NAsiento")) AndAlso ((oDr("NAsiento") Like "*[A-Z]*") OrElse ((Not oDr.IsNull("NAsiento")) AndAlso (oDr("NAsiento") Like "*[a-z]*"))) Select oDr).ToList
            If Not drExceaAsientoNL Is Nothing AndAlso drExceaAsientoNL.Count > 0 Then
                ApplicationService.GenerateError("Existen Nº Asiento con Letras")
            End If

        End With

    End Sub
    ''' <summary>
    ''' Sorts the dated spreadsheet rows and checks the earliest against the source year's
    ''' UltimoMesCerrado; it needs at least one dated row. An earliest date of 15 February with 4
    ''' closed months returns 4; an earliest date in May returns 0.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosExcelPeriodoCerrado(ByVal data As DatosEjercicio, ByVal services As BE.BusinessProcesses.ServiceProvider) As Integer
        Dim dp As EjercicioContable.DataGetInfoEjercicio
        Dim dr() As DataRow
        Dim firstmonth As Integer
        dp = ProcessServer.ExecuteTask(Of String, EjercicioContable.DataGetInfoEjercicio)(AddressOf EjercicioContable.GetInfoEjercicio, data.IDEjercioOrigen, services)
        dr = data.Datos.Select("FechaApunte is not null", "FechaApunte")
        If Month(CDate(dr(0)("FechaApunte"))) < dp.UltimoMesCerrado Then firstmonth = dp.UltimoMesCerrado
        Return firstmonth
    End Function

    ''' <summary>
    ''' Returns the destination year's UltimoMesCerrado as the first open boundary.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosExcelPeriodoCerradoExpertis(ByVal data As DatosEjercicio, ByVal services As BE.BusinessProcesses.ServiceProvider) As Integer
        Dim dpori As EjercicioContable.DataGetInfoEjercicio
        Dim dpdest As EjercicioContable.DataGetInfoEjercicio
        Dim firstmonth As Integer
        dpori = ProcessServer.ExecuteTask(Of String, EjercicioContable.DataGetInfoEjercicio)( _
                AddressOf EjercicioContable.GetInfoEjercicio, data.IDEjercioOrigen, services)


        dpdest = ProcessServer.ExecuteTask(Of String, EjercicioContable.DataGetInfoEjercicio)( _
            AddressOf EjercicioContable.GetInfoEjercicio, data.IDEjercioDestino, services)
        firstmonth = dpdest.UltimoMesCerrado


        Return firstmonth
    End Function

    ''' <summary>
    ''' The dictionary is created in the constructor, so a new instance never has a Nothing Lista.
    ''' </summary>
    Public Class CuentasPais
        Public Lista As Dictionary(Of String, DataRow)
        Public Sub New()
            Lista = New Dictionary(Of String, DataRow)
        End Sub
    End Class

    ''' <summary>
    ''' Pairs a local account with its group account; the fields are Friend, so only code in this
    ''' assembly reads them.
    ''' </summary>
    Private Class DataCuentas
        Friend IDCContable As String
        Friend IDPGC As String
        Public Sub New(ByVal IDCContable As String, ByVal IDPGC As String)
            Me.IDCContable = IDCContable
            Me.IDPGC = IDPGC
        End Sub
    End Class

    ''' <summary>
    '''  Estructura de datos para actualizar el cambio y el cambio
    ''' </summary>
    <Serializable()> _
     Public Class DataAplicarCambioDiario
        ''' <summary>
        ''' Values handed to sp_ActualizaCambioDiario: year, fiscal year, period range, new rate and
        ''' the optional rate date.
        ''' </summary>
        Public Anio As Integer
        Public IDEjercicio As String
        Public PeriodoD As Integer
        Public PeriodoH As Integer
        Public Cambio As Double                         ' Nuevo cambio.
        Public FechaCambio As Nullable(Of Date)         ' Fecha del cambio que se va a aplicar.
        Public Sub New(ByVal Anio As Integer, ByVal IDEjercicio As String, ByVal Cambio As Double, _
                       ByVal PeriodoD As Integer, ByVal PeriodoH As Integer, ByVal FechaCambio As Nullable(Of Date))
            Me.Anio = Anio
            Me.IDEjercicio = IDEjercicio
            Me.Cambio = Cambio
            Me.PeriodoD = PeriodoD
            Me.PeriodoH = PeriodoH
            ' A null date or Date.MinValue both leave FechaCambio as Nothing, so MinValue counts
            ' as no date.
            If Nz(FechaCambio, Date.MinValue) <> Date.MinValue Then
                Me.FechaCambio = FechaCambio
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Passes the fiscal year, period range, rate, possibly empty rate date and year to the stored
    ''' procedure in that order.
    ''' </summary>
    <Task()> Public Shared Sub AplicarCambioDiario(ByVal data As DataAplicarCambioDiario, ByVal services As BE.BusinessProcesses.ServiceProvider)
        AdminData.ExecuteNonQuery("sp_ActualizaCambioDiario", False _
                                    , data.IDEjercicio, data.PeriodoD, data.PeriodoH, data.Cambio, data.FechaCambio, data.Anio)
    End Sub
End Class
