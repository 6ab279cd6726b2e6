''' <summary>
''' The FOSS wine analyser's results (tbBdgFossVino): each sample read from the analyser waits here, with up
''' to 60 variables and their values (CodVarN/VarN), until its wine is found (validated) and it is imported
''' into the wine's analysis (tbBdgVinoAnalisis/tbBdgVinoVariable, 064 BdgVinoAnalisis). The wine tab's
''' samples come from the analyser's query (a row per sample and component, the component named by the
''' variable's CodigoFoss); the deposits' CSV has a line per sample with a variable per column (ColFossVino,
''' the column's number from 1).
''' </summary>
Public Class BdgFossVino
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgFossVino"
    Private Const cnAnalisisFoss As String = "BDGFOSVIN"
    Private Const cnAnalisisFossDep As String = "BDGFOSDEP"
    Private Const cnVistaVariables As String = "vNegAnalisisPredeterminadoFoss"
    Private Const cnMaxVariables As Integer = 60
    ' The deposits' CSV: fields split by ";", the sample's code first, its deposit second, its date fifth.
    Private Const cnDelimiter As Char = ";"c
    Private Const cnPosCodigo As Integer = 0
    Private Const cnPosDeposito As Integer = 1
    Private Const cnPosDate As Integer = 4

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Access "

    ''' <summary>The rows read from the analyser (the screen's table: Samp, SampNo, SampleId, NoOfReps,
    ''' ProductName, ComponentName, Value, DateTime, IDControl).</summary>
    <Serializable()> Public Class StProcesarAccessUva
        Public DtDatos As DataTable
        Public Sub New(ByVal DtDatos As DataTable)
            Me.DtDatos = DtDatos
        End Sub
    End Class

    ''' <summary>Whether a sample was written, and the codes of the samples that were already there.</summary>
    <Serializable()> Public Class StResultProcesarAccessUva
        Public blnResultOk As Boolean
        Public strCodigoFossYaImportado As String
    End Class

    ''' <summary>The dates of the screen's top panel, as typed (empty: no limit).</summary>
    <Serializable()> Public Class StAccessFilterCompose
        Public FechaDesde As String
        Public FechaHasta As String
        Public Sub New(ByVal FechaDesde As String, ByVal FechaHasta As String)
            Me.FechaDesde = FechaDesde
            Me.FechaHasta = FechaHasta
        End Sub
    End Class

    ''' <summary>The WHERE clause (Access SQL) of the analyser's query "Consulta" for the dates asked for:
    ''' its DateTime from the first day to the end of the last one; empty where no date is given.</summary>
    <Task()> Public Shared Function AccessFilterCompose(ByVal data As StAccessFilterCompose, ByVal services As ServiceProvider) As String
        Dim partes As New List(Of String)
        If IsDate(data.FechaDesde) Then partes.Add("[DateTime] >= #" & CDate(data.FechaDesde).Date.ToString("MM\/dd\/yyyy") & "#")
        If IsDate(data.FechaHasta) Then partes.Add("[DateTime] < #" & CDate(data.FechaHasta).Date.AddDays(1).ToString("MM\/dd\/yyyy") & "#")
        Return String.Join(" AND ", partes.ToArray)
    End Function

    ''' <summary>
    ''' Writes a wine sample for each group of rows (IDControl; SampleId where it is 0): its code (SampleId),
    ''' its date (the first row's), and the value of each component that is a variable of the default FOSS
    ''' wine analysis (BDGFOSVIN), in the variables' order, as the screen's columns show them. A sample whose
    ''' code and date are already there is not written again: its code is returned.
    ''' </summary>
    <Task()> Public Shared Function AccessDataFoss(ByVal data As StProcesarAccessUva, ByVal services As ServiceProvider) As StResultProcesarAccessUva
        Dim result As New StResultProcesarAccessUva
        result.strCodigoFossYaImportado = String.Empty
        Dim variables As DataTable = VariablesAnalisis(cnAnalisisFoss, "CodigoFoss")
        Dim muestras As New List(Of String)
        Dim grupos As New Dictionary(Of String, List(Of DataRow))
        For Each r As DataRow In data.DtDatos.Rows
            Dim clave As String = CStr(r("SampleId") & String.Empty)
            If Length(r("IDControl")) > 0 AndAlso CInt(r("IDControl")) > 0 Then clave = CStr(r("IDControl"))
            If Not grupos.ContainsKey(clave) Then
                grupos(clave) = New List(Of DataRow)
                muestras.Add(clave)
            End If
            grupos(clave).Add(r)
        Next

        Dim fv As New BdgFossVino
        Dim dt As DataTable = fv.AddNew
        Dim ya As New List(Of String)
        For Each clave As String In muestras
            Dim primera As DataRow = grupos(clave)(0)
            Dim codigo As String = Trim(CStr(primera("SampleId") & String.Empty))
            Dim f As New Filter
            f.Add(New StringFilterItem("CodigoFoss", codigo))
            f.Add(New DateFilterItem("Fecha", CDate(primera("DateTime"))))
            If fv.Filter(f).Rows.Count > 0 Then
                If Not ya.Contains(codigo) Then ya.Add(codigo)
                Continue For
            End If
            Dim n As DataRow = NuevaMuestra(dt, codigo, CDate(primera("DateTime")), False)
            For Each r As DataRow In grupos(clave)
                Dim i As Integer = PosicionVariable(variables, "CodigoFoss", CStr(r("ComponentName") & String.Empty))
                If i > 0 AndAlso Length(r("Value")) > 0 Then
                    n("CodVar" & i) = variables.Rows(i - 1)("IDVariable")
                    n("Var" & i) = r("Value")
                End If
            Next
            dt.Rows.Add(n)
        Next
        If dt.Rows.Count > 0 Then
            fv.Update(dt)
            result.blnResultOk = True
        End If
        result.strCodigoFossYaImportado = String.Join(", ", ya.ToArray)
        Return result
    End Function

#End Region

#Region " CSV de depósitos "

    ''' <summary>A line of the deposits' CSV, the variables of the default deposits' analysis, the dates
    ''' asked for (as typed; empty: no limit) and the samples read so far.</summary>
    <Serializable()> Public Class StProcesarLineFossVino
        Public Linea As String
        Public DtAnalisis As DataTable
        Public FechaDesde As String
        Public FechaHasta As String
        Public DtResult As DataTable
        Public Sub New(ByVal Linea As String, ByVal DtAnalisis As DataTable, ByVal FechaDesde As String, ByVal FechaHasta As String, ByVal DtResult As DataTable)
            Me.Linea = Linea
            Me.DtAnalisis = DtAnalisis
            Me.FechaDesde = FechaDesde
            Me.FechaHasta = FechaHasta
            Me.DtResult = DtResult
        End Sub
    End Class

    ''' <summary>
    ''' Adds the line's sample to the samples read so far: its code, deposit and date, and the value of each
    ''' variable of the analysis at its column (ColFossVino). A line without a date (the header) or with a
    ''' date out of the dates asked for adds nothing.
    ''' </summary>
    <Task()> Public Shared Function ProcesarLineFossVino(ByVal data As StProcesarLineFossVino, ByVal services As ServiceProvider) As DataTable
        Dim campos() As String = Split(data.Linea & String.Empty, cnDelimiter)
        If campos.Length <= cnPosDate OrElse Not IsDate(campos(cnPosDate)) Then Return data.DtResult
        Dim fecha As Date = CDate(campos(cnPosDate))
        If IsDate(data.FechaDesde) AndAlso fecha.Date < CDate(data.FechaDesde).Date Then Return data.DtResult
        If IsDate(data.FechaHasta) AndAlso fecha.Date > CDate(data.FechaHasta).Date Then Return data.DtResult

        Dim n As DataRow = NuevaMuestra(data.DtResult, Trim(campos(cnPosCodigo)), fecha, True)
        If Length(Trim(campos(cnPosDeposito))) > 0 Then n("IDDeposito") = Trim(campos(cnPosDeposito))
        Dim i As Integer = 0
        For Each v As DataRow In data.DtAnalisis.Rows
            If Length(v("ColFossVino")) = 0 OrElse Not IsNumeric(v("ColFossVino")) Then Continue For
            i += 1
            If i > cnMaxVariables Then Exit For
            Dim col As Integer = CInt(v("ColFossVino")) - 1
            n("CodVar" & i) = v("IDVariable")
            If col >= 0 AndAlso col < campos.Length AndAlso IsNumeric(Trim(campos(col))) Then n("Var" & i) = CDbl(Trim(campos(col)))
        Next
        data.DtResult.Rows.Add(n)
        Return data.DtResult
    End Function

#End Region

#Region " Validar e importar "

    ''' <summary>
    ''' Finds each sample's wine: the one it names (IDVino), else the wine held now in its deposit (IDDeposito,
    ''' else its code as a deposit's), the newest one. Found: the sample takes its wine, deposit, item and lot
    ''' and is validated; else it is marked in error with the reason, not validated.
    ''' </summary>
    <Task()> Public Shared Function ValidatedImportDataFoss(ByVal data As DataTable, ByVal services As ServiceProvider) As Boolean
        Dim fv As New BdgFossVino
        Dim todos As Boolean = True
        For Each sel As DataRow In data.Rows
            Dim dt As DataTable = fv.SelOnPrimaryKey(sel("IDFossVino"))
            If dt.Rows.Count = 0 Then Continue For
            Dim r As DataRow = dt.Rows(0)
            Dim vino As DataRow = Nothing
            If Length(r("IDVino")) > 0 Then
                Dim v As DataTable = New BdgVino().SelOnPrimaryKey(r("IDVino"))
                If v.Rows.Count > 0 Then vino = v.Rows(0)
            End If
            Dim deposito As String = CStr(IIf(Length(r("IDDeposito")) > 0, r("IDDeposito"), r("CodigoFoss")) & String.Empty)
            If vino Is Nothing AndAlso Length(deposito) > 0 Then vino = VinoEnDeposito(deposito)
            If vino Is Nothing Then
                r("Validado") = 0
                r("Error") = 1
                r("DescError") = "No se encuentra el vino del depósito " & deposito & "."
                todos = False
            Else
                r("IDVino") = vino("IDVino")
                r("IDDeposito") = vino("IDDeposito")
                r("IDArticulo") = vino("IDArticulo")
                r("Lote") = vino("Lote")
                r("Validado") = 1
                r("Error") = 0
                r("DescError") = DBNull.Value
            End If
            fv.Update(dt)
        Next
        Return todos
    End Function

    ''' <summary>The samples chosen, and whether they are the wine tab's (True) or the deposits' (False).</summary>
    <Serializable()> Public Class StImportDataFoss
        Public DtDatos As DataTable
        Public Vino As Boolean
        Public Sub New(ByVal DtDatos As DataTable, ByVal Vino As Boolean)
            Me.DtDatos = DtDatos
            Me.Vino = Vino
        End Sub
    End Class

    ''' <summary>
    ''' Imports each validated sample not yet imported into an analysis of its wine on its date, of the
    ''' default FOSS analysis of its tab (BDGFOSVIN, BDGFOSDEP), with its code and the values of its
    ''' variables; the sample is marked as imported (Recuperado) with its analysis. A sample not validated is
    ''' marked in error and not imported; then the result is False.
    ''' </summary>
    <Task()> Public Shared Function ImportDataFoss(ByVal data As StImportDataFoss, ByVal services As ServiceProvider) As Boolean
        Dim idAnalisis As String = CStr(New Parametro().ObtenerPredeterminado(IIf(data.Vino, cnAnalisisFoss, cnAnalisisFossDep).ToString) & String.Empty)
        Dim fv As New BdgFossVino
        Dim todos As Boolean = True
        For Each sel As DataRow In data.DtDatos.Rows
            Dim dt As DataTable = fv.SelOnPrimaryKey(sel("IDFossVino"))
            If dt.Rows.Count = 0 Then Continue For
            Dim r As DataRow = dt.Rows(0)
            If Length(r("Recuperado")) > 0 AndAlso CInt(r("Recuperado")) = 1 Then Continue For
            If Length(r("Validado")) = 0 OrElse CInt(r("Validado")) <> 1 OrElse Length(r("IDVino")) = 0 Then
                r("Error") = 1
                r("DescError") = "Muestra sin validar: no se importa."
                fv.Update(dt)
                todos = False
                Continue For
            End If

            Dim crear As New BdgVinoAnalisis.DataCrearAnalisisVino(CDate(r("Fecha")), idAnalisis, "Foss " & CStr(r("CodigoFoss") & String.Empty), CType(r("IDVino"), Guid), String.Empty)
            Dim analisis As BdgVinoAnalisis.DataCrearAnalisisVinoResult = ProcessServer.ExecuteTask(Of BdgVinoAnalisis.DataCrearAnalisisVino, BdgVinoAnalisis.DataCrearAnalisisVinoResult)(AddressOf BdgVinoAnalisis.CrearAnalisisVino, crear, services)
            Dim ba As New BdgVinoAnalisis
            Dim cab As DataTable = ba.SelOnPrimaryKey(analisis.IDVinoAnalisis)
            cab.Rows(0)("CodigoFoss") = r("CodigoFoss")
            ba.Update(cab)

            Dim bv As New BdgVinoVariable
            Dim lineas As DataTable = bv.Filter(New GuidFilterItem("IDVinoAnalisis", analisis.IDVinoAnalisis))
            For i As Integer = 1 To cnMaxVariables
                If Length(r("CodVar" & i)) = 0 OrElse Length(r("Var" & i)) = 0 Then Continue For
                Dim l() As DataRow = lineas.Select("IDVariable = '" & CStr(r("CodVar" & i)).Replace("'", "''") & "'")
                Dim linea As DataRow
                If l.Length > 0 Then
                    linea = l(0)
                Else
                    linea = lineas.NewRow
                    linea("IDVinoAnalisis") = analisis.IDVinoAnalisis
                    linea("IDVariable") = r("CodVar" & i)
                    lineas.Rows.Add(linea)
                End If
                linea("ValorNumerico") = r("Var" & i)
                linea("Valor") = CStr(r("Var" & i))
            Next
            bv.Update(lineas)

            r("IDVinoAnalisis") = analisis.IDVinoAnalisis
            r("Recuperado") = 1
            r("Error") = 0
            r("DescError") = DBNull.Value
            fv.Update(dt)
        Next
        Return todos
    End Function

#End Region

#Region " Auxiliares "

    Private Shared Function NuevaMuestra(ByVal dt As DataTable, ByVal codigo As String, ByVal fecha As Date, ByVal esDeposito As Boolean) As DataRow
        Dim n As DataRow = dt.NewRow
        n("IDFossVino") = Guid.NewGuid
        n("CodigoFoss") = codigo
        n("Fecha") = fecha
        n("EsDeposito") = esDeposito
        n("Validado") = 0
        n("Recuperado") = 0
        n("Error") = 0
        Return n
    End Function

    ''' <summary>The variables of the default analysis of the parameter that have the FOSS name, in order.</summary>
    Private Shared Function VariablesAnalisis(ByVal parametro As String, ByVal campoFoss As String) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDAnalisis", CStr(New Parametro().ObtenerPredeterminado(parametro) & String.Empty)))
        f.Add(New IsNullFilterItem(campoFoss, False))
        Return AdminData.GetData(cnVistaVariables, f, Nothing, "Orden")
    End Function

    ''' <summary>The variable's place (from 1) whose FOSS name is this one; 0 where none is.</summary>
    Private Shared Function PosicionVariable(ByVal variables As DataTable, ByVal campoFoss As String, ByVal nombre As String) As Integer
        For i As Integer = 0 To Math.Min(variables.Rows.Count, cnMaxVariables) - 1
            If String.Equals(Trim(CStr(variables.Rows(i)(campoFoss))), Trim(nombre), StringComparison.OrdinalIgnoreCase) Then Return i + 1
        Next
        Return 0
    End Function

    ''' <summary>The newest wine held now in the deposit (tbBdgDepositoVino), with its deposit; Nothing where none is.</summary>
    Private Shared Function VinoEnDeposito(ByVal idDeposito As String) As DataRow
        Dim f As New Filter
        f.Add(New StringFilterItem("IDDeposito", idDeposito))
        f.Add(New NumberFilterItem("Cantidad", FilterOperator.GreaterThan, 0))
        Dim ids As New List(Of Object)
        For Each dv As DataRow In AdminData.GetData("tbBdgDepositoVino", f).Rows
            ids.Add(dv("IDVino"))
        Next
        If ids.Count = 0 Then Return Nothing
        Dim vinos As DataTable = AdminData.GetData("tbBdgVino", New InListFilterItem("IDVino", ids.ToArray, FilterType.Guid), Nothing, "Fecha DESC")
        If vinos.Rows.Count = 0 Then Return Nothing
        Dim r As DataRow = vinos.Rows(0)
        If Length(r("IDDeposito")) = 0 Then r("IDDeposito") = idDeposito
        Return r
    End Function

#End Region

End Class
