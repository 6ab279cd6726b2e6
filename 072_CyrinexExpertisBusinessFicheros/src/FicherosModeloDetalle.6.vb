' Turns file templates into text lines for EDI and Intrastat export files. GenerarFicheroEDI and
' GenerarFicheroIntrastat load a model and its active template rows, let ScriptEvalFicheros
' prepare the template, and pass the result to PrepararModeloEDI or PrepararModeloIntrastat. Those
' two build one output line per page and call ProcesarBucleEDI or ProcesarBucleIntrastat for loop
' and family rows. Each loop handler writes one line per fetched record into a shared auxiliary
' table, which the caller moves into the result and then clears. Option Compare Text makes the
' string comparisons here ignore case, including the page-change test.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Partial Public Class FicherosModeloDetalle
    Inherits BusinessHelper

    'Nombres de campos

#Region "FUNCIONES SECUNDARIAS"
    'para EDI
    <Task()> Public Shared Function GenerarFicheroEDI(ByVal DatosEdi As EstDatosFicheroEDI, ByVal services As ServiceProvider) As EstDatosFichero()
        ' Each FicherosModelo row that matches both the EDI format and the grouping becomes one
        ' output file. When nothing matches, the method returns an empty array and registers
        ' nothing.
        Dim dt As DataTable
        Dim fFormato As New Filter
        fFormato.Add(New StringFilterItem("IDEDIFormato", DatosEdi.IDEDIFormato))
        fFormato.Add(New NumberFilterItem("AgrupEdi", DatosEdi.IDAgrupEDI))
        dt = New FicherosModelo().Filter(fFormato, Nothing, Nothing)
        Dim lst As New List(Of EstDatosFichero)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim datos As New EstDatosFichero
                Dim f As New Filter
                ' Only the active pages of this model's template are loaded. The model's IDModelo
                ' also serves as the template's IDTipoFichero.
                f.Add("IDTipoFichero", FilterOperator.Equal, dt.Rows(i)("IDModelo"))
                f.Add("PaginaActiva", FilterOperator.Equal, True)
                Dim dtPlantilla = New FicherosModeloDetalle().Filter(f, Nothing, Nothing)
                Dim reqpf As New PlantillaPersonalizadaInfoRequest
                reqpf.PlantillaFichero = dtPlantilla
                reqpf.IDTipoFichero = dt.Rows(i)("IDModelo")
                reqpf.TipoSalidaFichero = dt.Rows(i)("TipoSalida")
                ' The delimiter settings are read once and kept on both the request and the
                ' result, so the writer uses the same settings the template was prepared with.
                reqpf.DataDelim = ProcessServer.ExecuteTask(Of String, EstDatosDelim)(AddressOf FicherosModeloDetalle.GetInfoDelimFich, dt.Rows(i)("IDModelo"), services)
                Dim resp As PlantillaPersonalizadaInfoResult = New ScriptEvalFicheros().PrepararFicheroModelo(reqpf, Nothing)
                Dim data = New DataPrepararModeloEDI(resp.PlantillaFichero, reqpf, DatosEdi)
                ' Lines are generated from the prepared template that PrepararFicheroModelo
                ' returns, not from the raw dtPlantilla.
                datos.DtDatos = ProcessServer.ExecuteTask(Of DataPrepararModeloEDI, DataTable)(AddressOf PrepararModeloEDI, data, services)
                datos.BlnEscribirEnLinea = dt.Rows(i)("EscribirEnLinea")
                ' The file name is the model id plus an extension; for example, IDModelo M1 gives
                ' M1.txt.
                datos.StrFichero = dt.Rows(i)("IDModelo") & ".txt"
                datos.DataDelim = reqpf.DataDelim
                lst.Add(datos)
            Next
            ' The whole list is registered with the service provider, but only when at least one
            ' model matched.
            services.RegisterService(lst)
        End If
        Return lst.ToArray
    End Function

    ''' <summary>
    ''' Builds the lines of one EDI file. Every page of the template is emitted once for each key in
    ''' IDPrimaryKey, in that order, so two keys and three pages give six page passes.
    ''' </summary>
    <Task()> Public Shared Function PrepararModeloEDI(ByVal data As DataPrepararModeloEDI, ByVal services As ServiceProvider) As DataTable
        Dim dtConsulta As New DataTable
        dtConsulta.Columns.Add("Linea", GetType(String))
        ' dtAux has the same single Linea column and collects the lines written by loop rows. It
        ' is emptied after each page.
        Dim dtAux As DataTable = dtConsulta.Clone()
        Dim blnInsertarLinea As Boolean = False
        For Each IdKey As Integer In data.DatosEdi.IDPrimaryKey
            ' Resetting strPagina for each key makes every page start over for the next document
            ' key.
            Dim strPagina As String = String.Empty
            ' Literal rows are skipped here and reach the output only through ProcesarBucleEDI,
            ' whose row set includes them. A page is handled when its Pagina differs from the
            ' previous row's, so each run of consecutive rows with the same page produces one
            ' pass.
            For Each dr As DataRow In data.DtDatos.Select("Tipo <> " & enumtbTipoDeclaracion.tbTipoCampoLiteral, StrOrder)
                If strPagina <> dr("Pagina") Then
                    strPagina = dr("Pagina")
                    Dim drfil As DataRow() = data.DtDatos.Select("Pagina = '" & strPagina & "' AND Tipo <> " & enumtbTipoDeclaracion.tbTipoCampoLiteral, StrOrder)

                    If drfil.Length > 0 Then
                        Dim drNewLinea As DataRow = dtConsulta.NewRow()
                        For Each drS As DataRow In drfil
                            Select Case CType(drS("Tipo"), enumtbTipoDeclaracion)
                                Case enumtbTipoDeclaracion.tbTipoBucleConsulta, enumtbTipoDeclaracion.tbTipoFamilia
                                    ' Gathers the page's rows that share this loop row's ID, with
                                    ' literals included and only tbTipoBucleConsulta rows
                                    ' excluded. For a family row, the row itself is therefore part
                                    ' of the set.
                                    Dim drS2 As DataRow() = data.DtDatos.Select("Pagina = '" & strPagina & "' AND Tipo <> " _
                                        & enumtbTipoDeclaracion.tbTipoBucleConsulta & " And ID = '" & drS("ID") & "'", StrOrder)
                                    Dim Data2 As New DataProcesarBucleEDI(drNewLinea, dtAux, drS2, drS, data.RtReq, IdKey, data.DatosEdi.IDAgrupEDI)
                                    ProcessServer.ExecuteTask(Of DataProcesarBucleEDI)(AddressOf ProcesarBucleEDI, Data2, services)
                                    ' Once a loop has run, the page's own line is dropped. The
                                    ' loop's lines replace it, each starting with the text built
                                    ' so far.
                                    blnInsertarLinea = True
                            End Select
                            '1.Tratar campo
                            Dim dFieldData As New DataTratarCampo(drS, drS, data.RtReq, False, "")
                            'Concatenar el resultado al DataRow.
                            drNewLinea("Linea") &= ProcessServer.ExecuteTask(Of DataTratarCampo, String)(AddressOf TratarCampo, dFieldData, services)
                        Next
                        ' Loop lines copy the line text as it stood when the loop ran. Fields
                        ' after a loop row, including that row's own TratarCampo result, therefore
                        ' reach the output only through a later loop on the same page.
                        If Not blnInsertarLinea Then
                            dtConsulta.Rows.Add(drNewLinea)
                        End If
                        blnInsertarLinea = False
                        If dtAux.Rows.Count > 0 Then
                            For Each drFila As DataRow In dtAux.Select()
                                ' Values are copied with ItemArray because a DataRow cannot belong
                                ' to two tables. Loop lines follow the page line in the output.
                                dtConsulta.Rows.Add(drFila.ItemArray)
                            Next
                            dtAux.Rows.Clear()
                        End If
                    End If
                End If
            Next
        Next
        dtConsulta.AcceptChanges()
        Return dtConsulta
    End Function

    ''' <summary>
    ''' Fetches the records for one loop or family row and writes one dtAux line per record, each
    ''' beginning with a copy of the caller's current line text. When there are no records, nothing
    ''' is added.
    ''' </summary>
    <Task()> Public Shared Sub ProcesarBucleEDI(ByVal data As DataProcesarBucleEDI, ByVal services As ServiceProvider)
        Dim dtConsulta As DataTable
        Select Case CType(data.DrS("Tipo"), enumtbTipoDeclaracion)
            Case enumtbTipoDeclaracion.tbTipoBucleConsulta
                ' A loop row's Expresion is run as a query through AdminData.Execute, with the
                ' document key passed along.
                dtConsulta = AdminData.Execute(CType(data.DrS("Expresion"), String), False, data.IDKey)
            Case enumtbTipoDeclaracion.tbTipoFamilia
                Dim strFamilia As String = "SELECT * "
                strFamilia = strFamilia & "FROM " & data.DrS("Expresion")
                ' For a family row, Expresion names the source, filtered by the document key. For
                ' example, source X grouped by invoice with key 15 gives SELECT * FROM X WHERE
                ' IDFactura = 15. Any other grouping leaves the query without a WHERE clause.
                Select Case data.TipoEDI
                    Case enumFichEDIAgrup.AgruAlbaran
                        strFamilia = strFamilia & " WHERE IDAlbaran = " & data.IDKey
                    Case enumFichEDIAgrup.AgruFactura
                        strFamilia = strFamilia & " WHERE IDFactura = " & data.IDKey
                End Select
                dtConsulta = AdminData.Execute(strFamilia, ExecuteCommand.ExecuteReader, False)
        End Select
        ' For any other row type dtConsulta stays Nothing, so no lines are added.
        If Not dtConsulta Is Nothing AndAlso dtConsulta.Rows.Count > 0 Then

            For Each drPaso As DataRow In dtConsulta.Rows
                Dim drNewLinea As DataRow = data.DtAux.NewRow()
                drNewLinea("Linea") = data.DrNewLinea("Linea")
                For Each drFil As DataRow In data.DrFil
                    ' Each template row falls into one of three cases. A literal with an
                    ' expression is evaluated against the fetched record. Any other row with an
                    ' expression is evaluated from the template row alone. A row without an
                    ' expression takes its value from the fetched record.
                    If Length(drFil("Expresion")) > 0 AndAlso drFil("Tipo") = enumtbTipoDeclaracion.tbTipoCampoLiteral Then
                        '1.Tratar campo
                        Dim dFieldData As New DataTratarCampo(drPaso, drFil, data.RtReq, True, drFil("Expresion"))
                        'Concatenar el resultado al DataRow.
                        drNewLinea("Linea") &= ProcessServer.ExecuteTask(Of DataTratarCampo, String)(AddressOf TratarCampo, dFieldData, services)
                    Else
                        If Length(drFil("Expresion")) > 0 Then
                            '1.Tratar campo
                            Dim dFieldData As New DataTratarCampo(drFil, drFil, data.RtReq, False, "")
                            'Concatenar el resultado al DataRow.
                            drNewLinea("Linea") &= ProcessServer.ExecuteTask(Of DataTratarCampo, String)(AddressOf TratarCampo, dFieldData, services)
                        Else
                            '1.Tratar campo
                            Dim dFieldData As New DataTratarCampo(drPaso, drFil, data.RtReq, True, String.Empty)
                            'Concatenar el resultado al DataRow.
                            drNewLinea("Linea") &= ProcessServer.ExecuteTask(Of DataTratarCampo, String)(AddressOf TratarCampo, dFieldData, services)
                        End If

                    End If
                Next
                ' The line goes to the shared dtAux, which the caller moves into the result after
                ' the page.
                data.DtAux.Rows.Add(drNewLinea)
            Next
        End If
    End Sub

    'para Intrastat
    <Task()> Public Shared Function GenerarFicheroIntrastat(ByVal DatosIns As EstDatosFicheroIntrastat, ByVal services As ServiceProvider) As EstDatosFichero
        ' Unlike the EDI path, this reads a single model by primary key and returns a single file,
        ' or Nothing when the key has no model. The result is not registered with the services.
        Dim D1 = New FicherosModelo()
        Dim dt = D1.SelOnPrimaryKey(DatosIns.IDFichero)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim datos As New EstDatosFichero
            Dim reqpf As New PlantillaPersonalizadaInfoRequest
            Dim f As New Filter
            f.Add("IDTipoFichero", FilterOperator.Equal, DatosIns.IDFichero)
            f.Add("PaginaActiva", FilterOperator.Equal, True)
            Dim dtPlantilla = New FicherosModeloDetalle().Filter(f, Nothing, Nothing)
            reqpf.PlantillaFichero = dtPlantilla
            reqpf.IDTipoFichero = DatosIns.IDFichero
            reqpf.TipoSalidaFichero = dt.Rows(0)("TipoSalida")
            reqpf.DataDelim = ProcessServer.ExecuteTask(Of String, EstDatosDelim)(AddressOf FicherosModeloDetalle.GetInfoDelimFich, DatosIns.IDFichero, services)
            Dim resp = New ScriptEvalFicheros().PrepararFicheroModelo(reqpf, Nothing)
            Dim data = New DataPrepararModeloIntrastat(resp.PlantillaFichero, reqpf, DatosIns)

            datos.DtDatos = ProcessServer.ExecuteTask(Of DataPrepararModeloIntrastat, DataTable)(AddressOf PrepararModeloIntrastat, data, services)
            datos.BlnEscribirEnLinea = dt.Rows(0)("EscribirEnLinea")
            ' No extension is added here, unlike the EDI file name.
            datos.StrFichero = dt.Rows(0)("IDModelo")
            datos.DataDelim = reqpf.DataDelim
            ' Expects the prepared template to have at least one row, since its first row supplies
            ' the output path.
            datos.StrRutaFichero = reqpf.PlantillaFichero.Rows(0)("RutaFichero")
            Return datos
        Else
            'No existia Plantilla.
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds lines page by page as PrepararModeloEDI does, but in one pass for the whole
    ''' declaration rather than one pass per document key. The declaration year and number go to the
    ''' loop handler in place of a key.
    ''' </summary>
    <Task()> Public Shared Function PrepararModeloIntrastat(ByVal data As DataPrepararModeloIntrastat, ByVal services As ServiceProvider) As DataTable
        Dim dtConsulta As New DataTable
        dtConsulta.Columns.Add("Linea", GetType(String))
        Dim dtAux As DataTable = dtConsulta.Clone()
        Dim strPagina As String = String.Empty
        Dim blnInsertarLinea As Boolean = False
        For Each dr As DataRow In data.DtDatos.Select("Tipo <> " & enumtbTipoDeclaracion.tbTipoCampoLiteral, StrOrder)
            If strPagina <> dr("Pagina") Then
                strPagina = dr("Pagina")
                Dim drfil As DataRow() = data.DtDatos.Select("Pagina = '" & strPagina & "' AND Tipo <> " & enumtbTipoDeclaracion.tbTipoCampoLiteral, StrOrder)

                If drfil.Length > 0 Then
                    Dim drNewLinea As DataRow = dtConsulta.NewRow()
                    For Each drS As DataRow In drfil
                        Select Case CType(drS("Tipo"), enumtbTipoDeclaracion)
                            Case enumtbTipoDeclaracion.tbTipoBucleConsulta, enumtbTipoDeclaracion.tbTipoFamilia
                                Dim drS2 As DataRow() = data.DtDatos.Select("Pagina = '" & strPagina & "' AND Tipo <> " _
                                    & enumtbTipoDeclaracion.tbTipoBucleConsulta & " AND ID = '" & drS("ID") & "'", StrOrder)
                                Dim Data2 As New DataProcesarBucleIntrastat(drNewLinea, dtAux, drS2, drS, data.RtReq, data.DatosIns.AñoDeclaracionIVA, data.DatosIns.NDeclaracionIVA)
                                ProcessServer.ExecuteTask(Of DataProcesarBucleIntrastat)(AddressOf ProcesarBucleIntrastat, Data2, services)
                                blnInsertarLinea = True
                        End Select
                        '1.Tratar campo
                        Dim dFieldData As New DataTratarCampo(drS, drS, data.RtReq, False, "")
                        'Concatenar el resultado al DataRow.
                        drNewLinea("Linea") &= ProcessServer.ExecuteTask(Of DataTratarCampo, String)(AddressOf TratarCampo, dFieldData, services)
                    Next
                    If Not blnInsertarLinea Then
                        dtConsulta.Rows.Add(drNewLinea)
                    End If
                    blnInsertarLinea = False
                    If dtAux.Rows.Count > 0 Then
                        For Each drFila As DataRow In dtAux.Select()
                            dtConsulta.Rows.Add(drFila.ItemArray)
                        Next
                        dtAux.Rows.Clear()
                    End If
                End If
            End If
        Next
        dtConsulta.AcceptChanges()
        Return dtConsulta
    End Function

    ''' <summary>
    ''' Only family rows fetch records: the entity named in Expresion is filtered by the declaration
    ''' number and year. A tbTipoBucleConsulta row also arrives here but leaves dtConsulta Nothing,
    ''' so no lines are added. Because the caller has already suppressed the page line, that page
    ''' produces no output.
    ''' </summary>
    <Task()> Public Shared Sub ProcesarBucleIntrastat(ByVal data As DataProcesarBucleIntrastat, ByVal services As ServiceProvider)
        Dim dtConsulta As DataTable
        Select Case CType(data.DrS("Tipo"), enumtbTipoDeclaracion)
            Case enumtbTipoDeclaracion.tbTipoFamilia
                Dim f As New Filter
                f.Add("NDeclaracionIntrastat", FilterOperator.Equal, data.NDeclaracionIVA)
                f.Add("AñoDeclaracionIntrastat", FilterOperator.Equal, data.AñoDeclaracionIVA)
                dtConsulta = New DataEngine().Filter(data.DrS("Expresion"), f, Nothing, Nothing, False, False)
        End Select
        If Not dtConsulta Is Nothing AndAlso dtConsulta.Rows.Count > 0 Then

            For Each drPaso As DataRow In dtConsulta.Select()
                Dim drNewLinea As DataRow = data.DtAux.NewRow()
                drNewLinea("Linea") = data.DrNewLinea("Linea")
                For Each drFil As DataRow In data.DrFil
                    ' A literal with an expression is evaluated against each fetched record, as in
                    ' the EDI handler.
                    If Length(drFil("Expresion")) > 0 AndAlso drFil("Tipo") = enumtbTipoDeclaracion.tbTipoCampoLiteral Then
                        '1.Tratar campo
                        Dim dFieldData As New DataTratarCampo(drPaso, drFil, data.RtReq, True, drFil("Expresion"))
                        'Concatenar el resultado al DataRow.
                        drNewLinea("Linea") &= ProcessServer.ExecuteTask(Of DataTratarCampo, String)(AddressOf TratarCampo, dFieldData, services)
                    Else
                        ' Of the remaining rows, only province and postal code fields are written,
                        ' each from the template row alone. Every other field adds nothing to the
                        ' line.
                        If drFil("Tipo") <> enumtbTipoDeclaracion.tbTipoFamilia AndAlso _
                            (CType(drFil("Tipo"), enumtbTipoDeclaracion) = enumtbTipoDeclaracion.tbCodigoProvincia _
                            OrElse CType(drFil("Tipo"), enumtbTipoDeclaracion) = enumtbTipoDeclaracion.tbCodigoPostal) Then
                            '1.Tratar campo
                            Dim dFieldData As New DataTratarCampo(drFil, drFil, data.RtReq, False, "")
                            'Concatenar el resultado al DataRow.
                            drNewLinea("Linea") &= ProcessServer.ExecuteTask(Of DataTratarCampo, String)(AddressOf TratarCampo, dFieldData, services)
                        End If
                    End If
                Next
                ' Adds one dtAux line for each fetched record.
                data.DtAux.Rows.Add(drNewLinea)
            Next
        End If
    End Sub

#End Region

End Class
