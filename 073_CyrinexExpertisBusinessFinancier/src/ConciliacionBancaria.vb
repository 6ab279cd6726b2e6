' Performs bank reconciliation for one ledger account within one exercise. It reads a fixed-width
' bank statement held as rows of text, matches each movement against journal entries and either
' flags an exact match as automatically reconciled or stores a help row in
' AyudaConciliacionBancaria that records how the closest entry differs. The intended order is
' LeerCabecera on the first line, which clears earlier type "A" help rows and yields the statement
' date range, then DesmarcarCA, which clears automatic flags in that range and hands over to
' LeerMovimientos and TratarMovimiento. ConciliacionMasiva separately promotes entries up to a
' date to manual reconciliation. Both paths end in GetUltimaFechaConciliada, which recomputes the
' last reconciled date and stores it on the PlanContable row of the account.
Option Compare Text
Option Strict Off

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' Every task is Shared and stateless. Data travels between tasks only through the Data* parameter
''' objects and the database, and each call goes through ProcessServer.ExecuteTask with the caller's
''' ServiceProvider.
''' </summary>
Public Class ConciliacionBancaria
    ''' <summary>
    ''' Parameters for ConciliacionMasiva. FechaHasta is an inclusive upper bound on FechaApunte.
    ''' </summary>
    <Serializable()> Public Class DataConciliacionMasiva
        Public IDEjercicio As String
        Public IDCContable As String
        Public FechaHasta As DateTime
    End Class
    ''' <summary>
    ''' Runs the bulk update first and only then recomputes the last reconciled date, so that the
    ''' recalculation sees the flags just written. The date is stored on the account and also
    ''' returned to the caller.
    ''' </summary>
    <Task()> Public Shared Function ConciliacionMasiva(ByVal data As DataConciliacionMasiva, ByVal services As ServiceProvider) As DateTime
        'data --> IdEjercicio, IDCContable, FechaHasta

        ProcessServer.ExecuteTask(Of DataConciliacionMasiva)(AddressOf ProcesoConciliacionBancaria, data, services)

        Dim ejCta As New DataEjercicioCuenta
        ejCta.IDEjercicio = data.IDEjercicio
        ejCta.IDCContable = data.IDCContable
        ' With Guardar set, GetUltimaFechaConciliada writes its result into
        ' FechaUltimaConciliacion of the account.
        ejCta.Guardar = True
        Return ProcessServer.ExecuteTask(Of DataEjercicioCuenta, Date)(AddressOf GetUltimaFechaConciliada, ejCta, services)
    End Function

    ''' <summary>
    ''' Issues one UPDATE statement built from ComposeFilter. The filter does not test
    ''' ConciliacionAutomatica, so every entry of the exercise and account dated on or before
    ''' FechaHasta ends up with ConciliacionManual=1, whatever its flags were before.
    ''' </summary>
    <Task()> Public Shared Sub ProcesoConciliacionBancaria(ByVal data As DataConciliacionMasiva, ByVal services As ServiceProvider)


        ' Marcamos los apuntes conciliados automaticamente como conciliados manualmente 
        Dim filtro As New Filter
        filtro.Add("IdEjercicio", data.IDEjercicio)
        filtro.Add("IDCContable", data.IDCContable)
        ' LessThanOrEqual keeps entries dated exactly on FechaHasta inside the update.
        filtro.Add("FechaApunte", FilterOperator.LessThanOrEqual, data.FechaHasta)
        AdminData.Execute("Update tbDiarioContable SET ConciliacionManual=1 WHERE " & AdminData.ComposeFilter(filtro), ExecuteCommand.Execute, False)

    End Sub
    ''' <summary>
    ''' Parameters for GetUltimaFechaConciliada and its three helper queries.
    ''' </summary>
    <Serializable()> Public Class DataEjercicioCuenta
        Public IDEjercicio As String
        Public IDCContable As String
        ''' <summary>
        ''' When True, the computed date is persisted on the PlanContable row. When False, it is
        ''' only returned.
        ''' </summary>
        Public Guardar As Boolean
    End Class

    ''' <summary>
    ''' Date.MinValue works as a "not decided yet" marker while the cases are tried in order: none
    ''' reconciled, then all reconciled, then some pending. For an account that is not a bank
    ''' account, no query runs and MinValue is the result, which is still saved when Guardar is set.
    ''' </summary>
    <Task()> Public Shared Function GetUltimaFechaConciliada(ByVal data As DataEjercicioCuenta, ByVal services As ServiceProvider) As Date
        ' 1 Si no hay apuntes conciliados, devuelve la fecha principio de ejercicio
        ' 2 Si todos los apuntes estan conciliados, devuelve al fecha del ultimo apunte conciliado
        ' 3 Si queda algún apunte sin conciliar, devuelve la fecha del apunte inmediatamente anterior.
        Dim ultimaFechaConciliada As Date = Date.MinValue
        ' ParametroContabilidad is taken from the service provider, so the bank-account prefix is
        ' configuration and not a constant.
        Dim prmCont As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        Dim prefijoCtaConciliacion As String = prmCont.PrefijoCuentaConciliacionBancaria
        ' The account must start with the whole prefix. For example, account "5720001" starts
        ' with prefix "572".
        Dim esCtaBancaria As Boolean = (Length(prefijoCtaConciliacion) > 0 AndAlso Left(data.IDCContable, Len(prefijoCtaConciliacion)) = prefijoCtaConciliacion)

        ' An empty prefix makes no account count as a bank account. Because Option Compare Text is
        ' on, the prefix comparison ignores letter case.
        If esCtaBancaria Then
            ' A result other than MinValue means no entry is reconciled and this is the exercise
            ' start date. MinValue means at least one reconciled entry exists, or the exercise was
            ' not found in the cache; either way the next checks run.
            ultimaFechaConciliada = ProcessServer.ExecuteTask(Of DataEjercicioCuenta, Date)(AddressOf FechaNoExistenApuntesConciliados, data, services)
            If ultimaFechaConciliada = Date.MinValue Then
                ' This point is reached only after reconciled entries were found. The choice is
                ' between the date of the newest entry and the date just before the first pending
                ' entry.
                Dim bTodosApuntesConciliados As Boolean = ProcessServer.ExecuteTask(Of DataEjercicioCuenta, Boolean)(AddressOf TodosApuntesConciliados, data, services)
                If bTodosApuntesConciliados Then
                    ultimaFechaConciliada = ProcessServer.ExecuteTask(Of DataEjercicioCuenta, Date)(AddressOf FechaTodosApuntesConciliados, data, services)
                Else
                    ultimaFechaConciliada = ProcessServer.ExecuteTask(Of DataEjercicioCuenta, Date)(AddressOf FechaAlgunApunteSinConciliar, data, services)
                End If
            End If
        End If

        ' The row is fetched by primary key (exercise, account). If the account has no row,
        ' nothing is written and the date is still returned.
        If data.Guardar Then
            Dim tabla As New PlanContable
            Dim ctaContables As DataTable = tabla.SelOnPrimaryKey(data.IDEjercicio, data.IDCContable)
            ' Under Option Strict Off, Rows.Count converts to Boolean, so any nonzero count counts
            ' as true.
            If Not IsNothing(ctaContables) AndAlso ctaContables.Rows.Count Then
                ctaContables.Rows(0).Item("FechaUltimaConciliacion") = ultimaFechaConciliada
                ctaContables = tabla.Update(ctaContables)
            End If

        End If

        Return ultimaFechaConciliada
    End Function

    ''' <summary>
    ''' Queries the view for entries with either flag set. If none come back, it returns FechaDesde
    ''' of the exercise from EntityInfoCache. Otherwise it returns MinValue, which the caller reads
    ''' as "reconciled entries exist".
    ''' </summary>
    <Task()> Public Shared Function FechaNoExistenApuntesConciliados(ByVal data As DataEjercicioCuenta, ByVal services As ServiceProvider) As Date
        ' Buscamos si hay algun apunte conciliado 
        Dim ultimaFechaConciliada As Date = Date.MinValue
        Dim dt As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        f.Add(New StringFilterItem("IDCContable", data.IDCContable))
        ' An Or-union subfilter nested in the And filter produces IDEjercicio AND IDCContable AND
        ' (ConciliacionAutomatica OR ConciliacionManual).
        Dim fNoHayApuntesConciliados As New Filter(FilterUnionOperator.Or)
        fNoHayApuntesConciliados.Add(New BooleanFilterItem("ConciliacionAutomatica", True))
        fNoHayApuntesConciliados.Add(New BooleanFilterItem("ConciliacionManual", True))
        f.Add(fNoHayApuntesConciliados)
        dt = New BE.DataEngine().Filter("VFrmConsultaExtractosUltimaFechaConciliada", f, Nothing, Nothing, False, False)

        If IsNothing(dt) OrElse dt.Rows.Count = 0 Then
            ' no hay apuntes conciliados, devolvemos la fecha de principio de ejercicio

            Dim serv As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
            Dim ejInfo As EjercicioContableInfo = serv.GetEntity(data.IDEjercicio)
            ' A cache entry with an empty IDEjercicio is treated as not found, and the result
            ' stays MinValue.
            If Not ejInfo Is Nothing AndAlso Length(ejInfo.IDEjercicio) > 0 Then
                ultimaFechaConciliada = ejInfo.FechaDesde
            End If
        End If
        Return ultimaFechaConciliada
    End Function

    ''' <summary>
    ''' Returns True when no entry has both flags False. An account with no entries at all also
    ''' yields True.
    ''' </summary>
    <Task()> Public Shared Function TodosApuntesConciliados(ByVal data As DataEjercicioCuenta, ByVal services As ServiceProvider) As Boolean
        Dim ultimaFechaConciliada As Date = Date.MinValue

        Dim dt As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        f.Add(New StringFilterItem("IDCContable", data.IDCContable))
        f.Add(New BooleanFilterItem("ConciliacionAutomatica", False))
        f.Add(New BooleanFilterItem("ConciliacionManual", False))
        dt = New BE.DataEngine().Filter("VFrmConsultaExtractosUltimaFechaConciliada", f, Nothing, Nothing, False, False)
        Return (dt Is Nothing OrElse dt.Rows.Count = 0)
    End Function

    <Task()> Public Shared Function FechaTodosApuntesConciliados(ByVal data As DataEjercicioCuenta, ByVal services As ServiceProvider) As Date
        ' todos los apuntes estan conciliados, devuelve al fecha del ultimo apunte conciliado
        Dim ultimaFechaConciliada As Date = Date.MinValue
        Dim dt As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        f.Add(New StringFilterItem("IDCContable", data.IDCContable))
        dt = New BE.DataEngine().Filter("VFrmConsultaExtractosUltimaFechaConciliada", f, "MAX(FechaApunte) as FechaConciliacionMAX", Nothing, False, False)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

            ' An aggregate query returns one row even when nothing matches, with a null maximum.
            ' That null case falls back to the exercise start date.
            If Length(dt.Rows(0).Item("FechaConciliacionMAX")) = 0 Then
                ' no hay apuntes conciliados, devolvemos la fecha de principio de ejercicio
                Dim serv As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                Dim ejInfo As EjercicioContableInfo = serv.GetEntity(data.IDEjercicio)
                If Not ejInfo Is Nothing AndAlso Length(ejInfo.IDEjercicio) > 0 Then
                    ultimaFechaConciliada = ejInfo.FechaDesde
                End If
            Else
                ultimaFechaConciliada = CDate(dt.Rows(0).Item("FechaConciliacionMAX"))
            End If
        End If
        Return ultimaFechaConciliada
    End Function

    ''' <summary>
    ''' Returns the newest reconciled date lying strictly before the earliest pending entry.
    ''' Example: reconciled entries on days 5, 10 and 34 and a pending one on day 20 give a subquery
    ''' minimum of day 20 and a result of day 10. When the earliest pending entry precedes every
    ''' reconciled one, MAX is null and the exercise start is returned.
    ''' </summary>
    <Task()> Public Shared Function FechaAlgunApunteSinConciliar(ByVal data As DataEjercicioCuenta, ByVal services As ServiceProvider) As Date
        ' queda algún apunte sin conciliar, devuelve la fecha del apunte inmediatamente anterior.

        Dim ultimaFechaConciliada As Date = Date.MinValue
        Dim dt As DataTable
        Dim f1 As New Filter

        f1.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        f1.Add(New StringFilterItem("IDCContable", data.IDCContable))

        Dim fNoHayApuntesConciliados As New Filter(FilterUnionOperator.Or)

        fNoHayApuntesConciliados.Add(New BooleanFilterItem("ConciliacionAutomatica", True))
        fNoHayApuntesConciliados.Add(New BooleanFilterItem("ConciliacionManual", True))

        ' f1 selects the reconciled entries of the account, with the same And/Or shape as
        ' FechaNoExistenApuntesConciliados.
        f1.Add(fNoHayApuntesConciliados)

        ' f2 selects the pending entries, meaning both flags False, and feeds only the subquery.
        Dim f2 As New Filter
        f2.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        f2.Add(New StringFilterItem("IDCContable", data.IDCContable))
        f2.Add(New BooleanFilterItem("ConciliacionAutomatica", False))
        f2.Add(New BooleanFilterItem("ConciliacionManual", False))

        ' The condition is assembled as a raw SQL string so that a correlated MIN subquery over
        ' the same view can be appended. The strict "<" excludes reconciled entries dated on the
        ' same day as the first pending entry.
        Dim filtro As String = AdminData.ComposeFilter(f1) & " AND FechaApunte < (Select Min(FechaApunte) From VFrmConsultaExtractosUltimaFechaConciliada Where " & AdminData.ComposeFilter(f2) & ")"

        ' This overload takes the select expression and a ready-made where string instead of a
        ' Filter object.
        dt = New BE.DataEngine().Filter("VFrmConsultaExtractosUltimaFechaConciliada", "MAX(FechaApunte) as FechaConciliacionMAX", filtro, Nothing, False, False)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

            If Length(dt.Rows(0).Item("FechaConciliacionMAX")) = 0 Then
                ' no hay apuntes conciliados, devolvemos la fecha de principio de ejercicio
                Dim serv As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                Dim ejInfo As EjercicioContableInfo = serv.GetEntity(data.IDEjercicio)
                If Not ejInfo Is Nothing AndAlso Length(ejInfo.IDEjercicio) > 0 Then
                    ultimaFechaConciliada = ejInfo.FechaDesde
                End If
            Else
                ultimaFechaConciliada = CDate(dt.Rows(0).Item("FechaConciliacionMAX"))
            End If
        End If
        Return ultimaFechaConciliada
    End Function

#Region " Leer Cabecera de archivo de Conciliación Bancaria "

    ''' <summary>
    ''' Parameters for LeerCabecera: the first line of the statement file and the ledger account it
    ''' is expected to belong to.
    ''' </summary>
    <Serializable()> _
     Public Class DataLeerCabecera
        Public Cabecera As String
        Public IDCContable As String

        Public Sub New(ByVal Cabecera As String, ByVal IDCContable As String)
            Me.Cabecera = Cabecera
            Me.IDCContable = IDCContable
        End Sub
    End Class

    ''' <summary>
    ''' Fixed-width header record after its 2-character record code. The widths
    ''' 4+4+10+6+6+1+14+3+1+26+3 add up to 78, so a full line is 80 characters. The sizes match the
    ''' Mid lengths in ExtraerCabecera.
    ''' </summary>
    Public Structure typCabeceraCuenta
        <VBFixedString(4), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=4)> _
        Public strBanco As String
        <VBFixedString(4), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=4)> _
        Public strOficina As String
        <VBFixedString(10), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> _
        Public strCuenta As String
        <VBFixedString(6), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=6)> _
        Public strFechaInicial As String
        <VBFixedString(6), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=6)> _
        Public strFechaFinal As String
        <VBFixedString(1), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> _
        Public strCodigoSaldo As String
        <VBFixedString(14), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=14)> _
        Public strImporteSaldo As String
        <VBFixedString(3), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> _
        Public strClaveDivisa As String
        <VBFixedString(1), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> _
        Public strInformacion As String
        <VBFixedString(26), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=26)> _
        Public strNombre As String
        <VBFixedString(3), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> _
        Public strLibre As String
    End Structure

    ''' <summary>
    ''' Returns Nothing unless the line's record code is "11" and validation passes. In that case it
    ''' returns a Hashtable with FechaIni and FechaFin, which callers can use as FechaInicio and
    ''' FechaFin of DataLeerMovimientos.
    ''' </summary>
    <Task()> Public Shared Function LeerCabecera(ByVal data As DataLeerCabecera, ByVal services As ServiceProvider) As Hashtable
        'data -->  Cabecera = Primera linea del archivo de conciliación
        '          IDCContable = Cuenta contable
        Dim Returnvalue As Hashtable

        Dim f As New Filter
        ' The filter uses only Tipo = "A", with no exercise or account, so every automatic help
        ' row in the table is selected.
        f.Add(New StringFilterItem("Tipo", "A"))
        Dim oAyuda As New AyudaConciliacionBancaria
        Dim dtAyuda As DataTable = oAyuda.Filter(f, Nothing, Nothing)

        ' The deletion runs before the header is checked, so even a rejected file clears the
        ' earlier automatic help rows.
        oAyuda.Delete(dtAyuda)

        Dim value As String = Mid(data.Cabecera, 1, 2)

        ' The header is split into fields whatever its record code. The fields are used only in
        ' the "11" branch.
        Dim Cabecera As typCabeceraCuenta = ProcessServer.ExecuteTask(Of String, typCabeceraCuenta)(AddressOf ExtraerCabecera, data.Cabecera, services)
        Select Case value
            Case "11"

                ' Obtener información de la cabecera.
                Dim d As New DataValidarCabecera(Cabecera, data.IDCContable)
                ' Failed checks are reported through ApplicationService.GenerateError inside
                ' ValidarCabeceraCuenta. Only a True result leads to parsing the dates.
                If ProcessServer.ExecuteTask(Of DataValidarCabecera, Boolean)(AddressOf ValidarCabeceraCuenta, d, services) Then

                    Returnvalue = New Hashtable
                    Returnvalue.Clear()

                    ' Both dates are YYMMDD strings. The century is fixed by prefixing "20", so
                    ' year digits 00–99 map to 2000–2099, and non-numeric text makes CInt fail.
                    Returnvalue("FechaIni") = New Date(CInt("20" & Left(Cabecera.strFechaInicial, 2)), CInt(Mid(Cabecera.strFechaInicial, 3, 2)), CInt(Right(Cabecera.strFechaInicial, 2)))
                    Returnvalue("FechaFin") = New Date(CInt("20" & Left(Cabecera.strFechaFinal, 2)), CInt(Mid(Cabecera.strFechaFinal, 3, 2)), CInt(Right(Cabecera.strFechaFinal, 2)))

                End If
        End Select

        Return Returnvalue
    End Function

    ''' <summary>
    ''' Mid is 1-based. Positions 1–2 hold the record code and are skipped, and each later start
    ''' equals the previous start plus its width. On a short line, Mid returns a truncated or empty
    ''' string instead of failing.
    ''' </summary>
    <Task()> Public Shared Function ExtraerCabecera(ByVal strCabecera As String, ByVal services As ServiceProvider) As typCabeceraCuenta
        Dim cabecera As New typCabeceraCuenta
        cabecera.strBanco = Mid(strCabecera, 3, 4)
        cabecera.strOficina = Mid(strCabecera, 7, 4)
        cabecera.strCuenta = Mid(strCabecera, 11, 10)
        cabecera.strFechaInicial = Mid(strCabecera, 21, 6)
        cabecera.strFechaFinal = Mid(strCabecera, 27, 6)
        cabecera.strCodigoSaldo = Mid(strCabecera, 33, 1)
        cabecera.strImporteSaldo = Mid(strCabecera, 34, 14)
        cabecera.strClaveDivisa = Mid(strCabecera, 48, 3)
        cabecera.strInformacion = Mid(strCabecera, 51, 1)
        cabecera.strNombre = Mid(strCabecera, 52, 26)
        cabecera.strLibre = Mid(strCabecera, 78, 3)
        Return cabecera
    End Function

    ''' <summary>
    ''' Carries the split header together with the ledger account it must be checked against.
    ''' </summary>
    <Serializable()> Public Class DataValidarCabecera
        Public Cabecera As typCabeceraCuenta
        Public IDCContable As String

        Public Sub New(ByVal Cabecera As typCabeceraCuenta, ByVal IDCContable As String)
            Me.Cabecera = Cabecera
            Me.IDCContable = IDCContable
        End Sub
    End Class
    ''' <summary>
    ''' Runs two independent checks. The bank code must exist in Banco by primary key, and a
    ''' BancoPropio row must link the ledger account (CContable) to the account number from the
    ''' header (NCuenta). The second check does not involve the bank code.
    ''' </summary>
    <Task()> Public Shared Function ValidarCabeceraCuenta(ByVal data As DataValidarCabecera, ByVal services As ServiceProvider) As Boolean
        '      Este proceso realiza las siguientes tareas:
        '       *  Comprueba que el Banco indicado en la cabecera existe en la tabla de bancos
        '       *  Comprueba que la cuenta que viene en la cabecera se encuentra declarada para
        '          el banco que viene en la cabecera
        '
        '       *  Si alguno de los datos anteriores no es valido, muestra mensaje indicado que no 
        '          se va a realizar el proceso
        '
        'Parámetros de entrada: data() --> cabecera : Estructura que contiene la cabecera del extracto
        '                                 IDCContable : Cuenta contable
        '
        'Parámetros de salida:  Returnvalue --> En caso de que no se cumpla alguna de las condiciones
        '                                       anteriores se devuelve FALSE, en otro caso TRUE

        Dim Returnvalue As Boolean = False

        Dim oBanco As New Banco
        Dim dtBanco As DataTable = oBanco.SelOnPrimaryKey(data.Cabecera.strBanco)
        If IsNothing(dtBanco) OrElse dtBanco.Rows.Count = 0 Then
            ApplicationService.GenerateError("Operación cancelada. No existe el código Banco Cliente.")
        End If

        Dim ff As New Filter
        ff.Add(New StringFilterItem("CContable", data.IDCContable))
        ff.Add(New StringFilterItem("NCuenta", data.Cabecera.strCuenta))
        Dim oBancoPro As New BancoPropio
        Dim dtBancoPro As DataTable = oBancoPro.Filter(ff, Nothing, Nothing)
        If IsNothing(dtBancoPro) OrElse dtBancoPro.Rows.Count = 0 Then
            ' Returnvalue becomes True only after both checks have been passed through.
            ApplicationService.GenerateError("Operación cancelada. No existe la cuenta contable para ese Banco.")
        End If

        Returnvalue = True

        Return Returnvalue
    End Function

#End Region

#Region " Leer Movimientos de archivo de Conciliación Bancaria "

    ''' <summary>
    ''' Fichero is expected to hold one row per file line, with the raw text in column "Linea" and a
    ''' line number in column "NumLinea". LeerMovimientos reads both columns.
    ''' </summary>
    <Serializable()> _
    Public Class DataLeerMovimientos
        Public FechaInicio As DateTime
        Public FechaFin As DateTime
        Public IDEjercicio As String
        Public IDCContable As String
        Public ConciliacionPorFechaValor As Boolean
        Public Fichero As DataTable

        Public Sub New(ByVal FechaInicio As DateTime, ByVal FechaFin As DateTime, ByVal IDEjercicio As String, ByVal IDCContable As String, ByVal ConciliacionPorFechaValor As Boolean, ByVal Fichero As DataTable)
            Me.FechaInicio = FechaInicio
            Me.FechaFin = FechaFin
            Me.IDEjercicio = IDEjercicio
            Me.IDCContable = IDCContable
            Me.ConciliacionPorFechaValor = ConciliacionPorFechaValor
            Me.Fichero = Fichero
        End Sub
    End Class
    ''' <summary>
    ''' Fixed-width movement record after its 2-character code. The widths 4+4+6+6+2+3+1+14+10+28
    ''' add up to 78, matching the offsets in ExtraerMovimiento.
    ''' </summary>
    Public Structure typMovimiento
        <VBFixedString(4), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=4)> _
       Public strLibre1 As String
        <VBFixedString(4), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=4)> _
        Public strOficina As String
        <VBFixedString(6), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=6)> _
        Public strFechaoperacion As String
        <VBFixedString(6), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=6)> _
        Public strFechavalor As String
        <VBFixedString(2), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> _
        Public strConceptoComun As String
        <VBFixedString(3), _
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> _
       Public strConceptoPropio As String
        <VBFixedString(1), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=1)> _
       Public strdebehaber As String
        <VBFixedString(14), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=14)> _
        Public strImporte As String
        <VBFixedString(10), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> _
        Public strdocumento As String
        <VBFixedString(28), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=28)> _
        Public strLibre2 As String
    End Structure
    ''' <summary>
    ''' Description record: a 2-character data field followed by 76 characters of concept text, for
    ''' 78 characters after the record code.
    ''' </summary>
    Public Structure typMovimientoDescripcion
        <VBFixedString(2), _
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> _
               Public strDato As String
        <VBFixedString(76), _
      System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=76)> _
               Public strConcepto As String
    End Structure
    ''' <summary>
    ''' TratarMovimiento matches only entries with ConciliacionAutomatica = 0. Clearing the flag on
    ''' every entry of the account dated within the statement range is therefore what lets a
    ''' re-imported statement match again instead of producing "No existe" help rows. The range is
    ''' always tested on FechaApunte, and manual flags are left untouched.
    ''' </summary>
    <Task()> Public Shared Function DesmarcarCA(ByVal data As DataLeerMovimientos, ByVal services As ServiceProvider) As Boolean

        Dim bResul As Boolean = False

        Dim ff As New Filter
        ff.Add("IDEjercicio", FilterOperator.Equal, data.IDEjercicio)
        ff.Add("IDCContable", FilterOperator.Equal, data.IDCContable)
        ff.Add("FechaApunte", FilterOperator.MoreThanOrEqual, data.FechaInicio)
        ff.Add("FechaApunte", FilterOperator.LessThanOrEqual, data.FechaFin)

        Dim tbDiarioContable As New DiarioContable
        Dim dt As DataTable = tbDiarioContable.Filter(ff, Nothing, Nothing)
        If Not IsNothing(dt) AndAlso dt.Rows.Count Then
            Dim r As DataRow
            For Each r In dt.Select
                r.Item("ConciliacionAutomatica") = 0
            Next
            'Se actualiza la tabla directamente.
            tbDiarioContable.Update(dt)

        End If

        ' The result is whatever LeerMovimientos returns. Movement reading always follows the
        ' reset.
        bResul = ProcessServer.ExecuteTask(Of DataLeerMovimientos, Boolean)(AddressOf LeerMovimientos, data, services)

        Return bResul
    End Function

    ''' <summary>
    ''' Walks the file rows in table order and dispatches on the 2-character record code. Code "22"
    ''' movements are matched and saved one at a time. Codes 23 and 24 reaching the inner Else, 33
    ''' and 88 only keep their text in local strings, and other codes are ignored. Afterwards the
    ''' last reconciled date is recomputed and saved, and True is returned.
    ''' </summary>
    <Task()> Public Shared Function LeerMovimientos(ByVal data As DataLeerMovimientos, ByVal services As ServiceProvider) As Boolean
        Dim f As New Filter
        Dim bResul As Boolean = False

        Dim strCabecera As String = ""
        Dim strOrden As String = ""
        Dim strDocumento As String = ""
        Dim r As DataRow
        For Each r In data.Fichero.Rows
            Dim value As String = Mid(r("Linea"), 1, 2)
            Select Case value
                Case "22", "23", "24"
                    Select Case value
                        Case "22"
                            Dim movimiento As typMovimiento = ProcessServer.ExecuteTask(Of DataRow, typMovimiento)(AddressOf ExtraerMovimiento, r, services)
                            Dim d As New DataTratarMovimiento(data.FechaInicio, data.FechaFin, data.ConciliacionPorFechaValor, data.IDEjercicio, data.IDCContable, movimiento)
                            ' TratarMovimiento fills d.Ayuda and d.IDAyuda only when it found no
                            ' exact match. Its return value holds ledger rows.
                            Dim dtAyuda As DataTable = ProcessServer.ExecuteTask(Of DataTratarMovimiento, DataTable)(AddressOf TratarMovimiento, d, services)

                            ' An exact match (no help row) is written back to the ledger.
                            ' Otherwise the help row in d.Ayuda is saved.
                            If d.Ayuda Is Nothing AndAlso Not dtAyuda Is Nothing AndAlso dtAyuda.Rows.Count > 0 Then
                                ' On an exact match, only the first matching ledger row was
                                ' flagged, and this call persists it.
                                BusinessHelper.UpdateTable(dtAyuda)
                            Else
                                If Not d.Ayuda Is Nothing Then
                                    ' NumLinea is used as a zero-based index into Fichero. When it
                                    ' holds the 1-based line number, this reaches the row right
                                    ' after the current movement.
                                    Dim rfila As DataRow = data.Fichero.Rows(r("NumLinea"))
                                    Dim value1 As String = Mid(rfila("Linea"), 1, 2)

                                    ' Only a following "23" record contributes a description. Any
                                    ' other record leaves DescApunte unset.
                                    If value1 = "23" Then
                                        Dim movimientoDescripcion As typMovimientoDescripcion = ProcessServer.ExecuteTask(Of DataRow, typMovimientoDescripcion)(AddressOf ExtraerMovimientosDescripcion, rfila, services)
                                        Dim strDescripcion As String = movimientoDescripcion.strConcepto
                                        f.Clear()
                                        ' The help row is located by the ID that TratarMovimiento
                                        ' copied into IDAyuda. If no row matches, the description
                                        ' is not stored.
                                        f.Add(New NumberFilterItem("ID", d.IDAyuda))
                                        ' AdoFilterComposer produces DataTable.Select expression
                                        ' syntax rather than an SQL string.
                                        Dim strfiltro As String = f.Compose(New AdoFilterComposer)
                                        Dim aa() As DataRow = d.Ayuda.Select(strfiltro)
                                        If Not IsNothing(aa) AndAlso aa.Length > 0 Then
                                            aa(0).Item("DescApunte") = strDescripcion
                                        End If
                                    End If


                                    Dim oAyuda As New AyudaConciliacionBancaria
                                    ' The help row is saved whether or not a description was
                                    ' attached.
                                    oAyuda.Update(d.Ayuda)
                                End If
                            End If

                            ' Exit Select leaves only the inner Select, and the loop continues
                            ' with the next file row.
                            Exit Select
                        Case Else
                            ' Each "23" or "24" row that reaches here overwrites strCabecera with
                            ' the 78 characters after its code.
                            strCabecera = Mid(r("Linea"), 3, 78)
                    End Select
                Case "33"
                    strDocumento = Mid(r("Linea"), 3, 78)
                Case "88"
                    strOrden = Mid(r("Linea"), 3, 78)
            End Select
        Next
        Dim ejCta As New DataEjercicioCuenta
        ejCta.IDEjercicio = data.IDEjercicio
        ejCta.IDCContable = data.IDCContable
        ejCta.Guardar = True
        ' Matching has just changed the reconciliation flags, so the stored date is refreshed
        ' here. The value itself is not returned.
        Dim ultFechaConciliada As Date = ProcessServer.ExecuteTask(Of DataEjercicioCuenta, Date)(AddressOf GetUltimaFechaConciliada, ejCta, services)

        bResul = True
        Return bResul

    End Function

    ''' <summary>
    ''' Works as both input and output. The constructor fills the movement context, and
    ''' TratarMovimiento sets Ayuda and IDAyuda for LeerMovimientos to read back.
    ''' </summary>
    Public Class DataTratarMovimiento
        Public FechaInicio As DateTime
        Public FechaFin As DateTime
        Public ConciliacionPorFechaValor As Boolean
        Public IDEjercicio As String
        Public IDCContable As String
        Public Movimiento As typMovimiento
        Public Ayuda As DataTable
        ''' <summary>
        ''' Stays 0 unless the new help row already carried an ID.
        ''' </summary>
        Public IDAyuda As Integer

        Public Sub New(ByVal FechaInicio As DateTime, _
                       ByVal FechaFin As DateTime, _
                       ByVal ConciliacionPorFechaValor As Boolean, _
                       ByVal IDEjercicio As String, _
                       ByVal IDCContable As String, _
                       ByVal Movimiento As typMovimiento)
            Me.FechaInicio = FechaInicio
            Me.FechaFin = FechaFin
            Me.ConciliacionPorFechaValor = ConciliacionPorFechaValor
            Me.IDEjercicio = IDEjercicio
            Me.IDCContable = IDCContable
            Me.Movimiento = Movimiento
        End Sub
    End Class

    ''' <summary>
    ''' Returns ledger rows, and on a mismatch it also builds a one-row help table. The signed
    ''' amount comes from the 14-digit field, with the first 12 digits as units and the last 2 as
    ''' cents. For example, "00000000012345" gives 123 + 45/100 = 123.45, and strdebehaber "1" turns
    ''' it into -123.45.
    ''' </summary>
    <Task()> Public Shared Function TratarMovimiento(ByVal data As DataTratarMovimiento, ByVal services As ServiceProvider) As DataTable
        Dim ImporteORM As Double

        ImporteORM = CDbl(Left(data.Movimiento.strImporte, 12)) + (CDbl(Right(data.Movimiento.strImporte, 2)) / 100)

        If data.Movimiento.strdebehaber = "1" Then
            ImporteORM = -1 * ImporteORM
        End If


        Dim fAux As Date
        Dim filtroFecha As String
        ' ConciliacionPorFechaValor selects both the statement date that is parsed and the ledger
        ' column it is compared with, so the two always refer to the same kind of date.
        If data.ConciliacionPorFechaValor Then
            fAux = New Date(CInt("20" & Left(data.Movimiento.strFechavalor, 2)), CInt(Mid(data.Movimiento.strFechavalor, 3, 2)), CInt(Right(data.Movimiento.strFechavalor, 2)))
            filtroFecha = "FechaValor"

        Else
            fAux = New Date(CInt("20" & Left(data.Movimiento.strFechaoperacion, 2)), CInt(Mid(data.Movimiento.strFechaoperacion, 3, 2)), CInt(Right(data.Movimiento.strFechaoperacion, 2)))
            filtroFecha = "FechaApunte"
        End If


        Dim dc As New DiarioContable
        Dim f As New Filter
        f.Add("IDEjercicio", FilterOperator.Equal, data.IDEjercicio)
        f.Add("IDCContable", FilterOperator.Equal, data.IDCContable)
        f.Add("ConciliacionAutomatica", FilterOperator.Equal, 0)
        ' An exact match needs a pending entry with the same date and the same signed amount in
        ' ImpApunteA.
        f.Add(filtroFecha, FilterOperator.Equal, fAux)
        f.Add("ImpApunteA", FilterOperator.Equal, ImporteORM)
        Dim oAyuda As New AyudaConciliacionBancaria

        Dim dt As DataTable
        dt = dc.Filter(f, Nothing, Nothing)
        ' Only the first match is flagged. Nothing is saved here; LeerMovimientos persists the
        ' returned table.
        If dt.Rows.Count <> 0 Then
            dt.Rows(0).Item("ConciliacionAutomatica") = True
        Else
            ' The fallback search accepts the same absolute amount on any date inside the
            ' statement range. Example: with a bank amount of -123.45 on date X, an entry of
            ' +123.45 on X gives "Signo", an entry of -123.45 on another date gives "Fecha", and
            ' +123.45 on another date gives "Signo-Fecha".
            Dim f1 As New Filter
            f1.Add("IDEjercicio", FilterOperator.Equal, data.IDEjercicio)
            f1.Add("IDCContable", FilterOperator.Equal, data.IDCContable)
            f1.Add("ConciliacionAutomatica", FilterOperator.Equal, 0)
            f1.Add(filtroFecha, FilterOperator.MoreThanOrEqual, data.FechaInicio)
            f1.Add(filtroFecha, FilterOperator.LessThanOrEqual, data.FechaFin)
            f1.Add("ABS(ImpApunteA)", FilterOperator.Equal, Math.Abs(ImporteORM))

            dt = dc.Filter(f1, Nothing, Nothing)

            If dt.Rows.Count = 0 Then
                ' With no candidate at all, the help row has no IDDiario or Asiento and only
                ' records the bank movement.
                data.Ayuda = oAyuda.AddNewForm
                With data.Ayuda
                    .Rows(0).Item("IdEjercicio") = data.IDEjercicio
                    .Rows(0).Item("CContable") = data.IDCContable
                    .Rows(0).Item("Tipo") = "A"
                    .Rows(0).Item("Descripcion") = "Automatico"
                    .Rows(0).Item("Descuadre") = "No existe"
                    .Rows(0).Item("Fecha") = fAux
                    .Rows(0).Item("ImporteA") = Math.Abs(ImporteORM)
                    ' DH mirrors the bank debit/credit code: "1" becomes "H" and anything else
                    ' becomes "D". ImporteA always holds the absolute value.
                    If data.Movimiento.strdebehaber = "1" Then
                        .Rows(0).Item("DH") = "H"
                    Else
                        .Rows(0).Item("DH") = "D"
                    End If
                End With
            ElseIf dt.Rows(0).Item("ImpApunteA") = ImporteORM Then
                ' The signed amount matches, so the only difference from an exact match is the
                ' date, and the row is labelled "Fecha".
                data.Ayuda = oAyuda.AddNewForm
                With data.Ayuda
                    .Rows(0).Item("IDDiario") = dt.Rows(0).Item("IdApunte")
                    .Rows(0).Item("IdEjercicio") = data.IDEjercicio
                    .Rows(0).Item("CContable") = data.IDCContable
                    .Rows(0).Item("Asiento") = dt.Rows(0).Item("NAsiento")
                    .Rows(0).Item("Tipo") = "A"
                    .Rows(0).Item("Descripcion") = "Automatico"
                    .Rows(0).Item("Descuadre") = "Fecha"
                    .Rows(0).Item("Fecha") = fAux
                    .Rows(0).Item("ImporteA") = Math.Abs(ImporteORM)
                    If data.Movimiento.strdebehaber = "1" Then
                        .Rows(0).Item("DH") = "H"
                    Else
                        .Rows(0).Item("DH") = "D"
                    End If
                End With
            ElseIf dt.Rows(0).Item(filtroFecha) = fAux Then
                ' Same date but the opposite sign, since the absolute amounts were already equal.
                data.Ayuda = oAyuda.AddNewForm
                With data.Ayuda
                    .Rows(0).Item("IDDiario") = dt.Rows(0).Item("IdApunte")
                    .Rows(0).Item("IdEjercicio") = data.IDEjercicio
                    .Rows(0).Item("CContable") = data.IDCContable
                    .Rows(0).Item("Asiento") = dt.Rows(0).Item("NAsiento")
                    .Rows(0).Item("Tipo") = "A"
                    .Rows(0).Item("Descripcion") = "Automatico"
                    .Rows(0).Item("Descuadre") = "Signo"
                    .Rows(0).Item("Fecha") = fAux
                    .Rows(0).Item("ImporteA") = Math.Abs(ImporteORM)
                    If data.Movimiento.strdebehaber = "1" Then
                        .Rows(0).Item("DH") = "H"
                    Else
                        .Rows(0).Item("DH") = "D"
                    End If
                End With
            Else
                ' Neither the sign nor the date matches; only the absolute amount agrees.
                data.Ayuda = oAyuda.AddNewForm
                With data.Ayuda
                    .Rows(0).Item("IDDiario") = dt.Rows(0).Item("IdApunte")
                    .Rows(0).Item("IdEjercicio") = data.IDEjercicio
                    .Rows(0).Item("CContable") = data.IDCContable
                    .Rows(0).Item("Asiento") = dt.Rows(0).Item("NAsiento")
                    .Rows(0).Item("Tipo") = "A"
                    .Rows(0).Item("Descripcion") = "Automatico"
                    .Rows(0).Item("Descuadre") = "Signo-Fecha"
                    .Rows(0).Item("Fecha") = fAux
                    .Rows(0).Item("ImporteA") = Math.Abs(ImporteORM)
                    If data.Movimiento.strdebehaber = "1" Then
                        .Rows(0).Item("DH") = "H"
                    Else
                        .Rows(0).Item("DH") = "D"
                    End If
                End With
            End If
            ' AddNewForm may already supply an ID. When it is empty, IDAyuda keeps its default of
            ' 0.
            If Length(data.Ayuda.Rows(0).Item("ID")) > 0 Then
                data.IDAyuda = CInt(data.Ayuda.Rows(0).Item("ID"))
            End If
        End If
        ' On an exact match this table holds the flagged entry. Otherwise it holds the fallback
        ' candidates, which the caller does not save because d.Ayuda is set.
        Return dt
    End Function
    ''' <summary>
    ''' Splits a "22" line by 1-based offsets that follow the typMovimiento widths. Positions 1–2
    ''' hold the record code and are not kept.
    ''' </summary>
    <Task()> Public Shared Function ExtraerMovimiento(ByVal row As DataRow, ByVal services As ServiceProvider) As typMovimiento
        Dim movimiento As New typMovimiento
        movimiento.strLibre1 = Mid(row("Linea"), 3, 4)
        movimiento.strOficina = Mid(row("Linea"), 7, 4)
        movimiento.strFechaoperacion = Mid(row("Linea"), 11, 6)
        movimiento.strFechavalor = Mid(row("Linea"), 17, 6)
        movimiento.strConceptoComun = Mid(row("Linea"), 23, 2)
        movimiento.strConceptoPropio = Mid(row("Linea"), 25, 3)
        movimiento.strdebehaber = Mid(row("Linea"), 28, 1)
        movimiento.strImporte = Mid(row("Linea"), 29, 14)
        movimiento.strdocumento = Mid(row("Linea"), 43, 10)
        movimiento.strLibre2 = Mid(row("Linea"), 53, 28)
        Return movimiento
    End Function
    ''' <summary>
    ''' Splits a "23" line into its 2-character data field at position 3 and its 76-character
    ''' concept starting at position 5.
    ''' </summary>
    <Task()> Public Shared Function ExtraerMovimientosDescripcion(ByVal row As DataRow, ByVal services As ServiceProvider) As typMovimientoDescripcion
        Dim movimientoDescripcion As New typMovimientoDescripcion
        movimientoDescripcion.strDato = Mid(row("Linea"), 3, 2)
        movimientoDescripcion.strConcepto = Mid(row("Linea"), 5, 76)
        Return movimientoDescripcion
    End Function

#End Region

End Class
