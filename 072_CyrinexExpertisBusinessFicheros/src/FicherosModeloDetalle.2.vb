' Builds the lines of a declaration file, as text or as XML, from rows that describe the model.
' The text path walks the rows page by page and joins each field's formatted value, produced by
' TratarCampo, into one line per page. When a page holds a loop, entity-loop or decode row,
' ProcesarBucle loads or reuses a named data table and writes one line per data row into a scratch
' table, and PrepararModelo then appends those lines in place of the page's base line.
' TransformDatatableRowsToColumns pivots stored result rows into the single-row table used as loop
' data. The XML path creates a root element named by the declaration row and hands each of its
' direct child rows to ProcesarBucleXML. Option Compare Text makes the string "=" comparisons here
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Partial Public Class FicherosModeloDetalle
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region " Métodos TXT "

    ''' <summary>
    ''' Returns one "Linea" row per page with no loop, or one row per loop data row for a page that
    ''' has a loop, together with the DataFicheroTextoLog service.
    ''' </summary>
    <Task()> Public Shared Function PrepararModelo(ByVal data As DataPrepararModelo, ByVal services As ServiceProvider) As DataResultPrepararModelo
        Dim dtResul As New DataTable
        dtResul.Columns.Add("Linea", GetType(System.String))
        ' Scratch table with the same "Linea" column; ProcesarBucle fills it and it is emptied
        ' after each page.
        Dim dtauxLinea As System.Data.DataTable = dtResul.Clone
        ' Starts at -1 so the first page read always counts as new.
        Dim nPagina As Integer = -1
        Dim bExisteBucle As Boolean = False

        Dim dtModeloDetalle As DataTable = data.DtDatos.Clone
        ' A maximum length only applies to string columns, so it is reset before Pagina becomes
        ' Int32, which makes the page filters and comparisons numeric.
        dtModeloDetalle.Columns("Pagina").MaxLength = -1
        dtModeloDetalle.Columns("Pagina").DataType = GetType(System.Int32)

        'Tratamos los bucles
        For Each drModeloDetalle As DataRow In data.DtDatos.Select
            ' Values are converted to Int32 as they are copied, so a Pagina that cannot be read as
            ' a number fails here.
            dtModeloDetalle.Rows.Add(drModeloDetalle.ItemArray)

        Next


        Dim bolog As DataFicheroTextoLog
        ' One instance serves every loop row, so the DsDatosBucle tables that ProcesarBucle stores
        ' on it persist across pages; decode rows depend on this to find tables loaded earlier.
        Dim oTaskGenerarLinea As New DataProcesarBucle


        'Bucle for por tabla de SUBCONSULTAS
        For Each drNewLinea As DataRow In dtModeloDetalle.Select("Tipo <> " & enumtbTipoDeclaracion.Consulta, StrOrder)
            If nPagina <> drNewLinea("Pagina") Then
                nPagina = drNewLinea("Pagina")

                'Mi nueva línea
                Dim datalinea As DataRow() = dtModeloDetalle.Select("Pagina = " & nPagina & " AND Tipo <> " & enumtbTipoDeclaracion.Consulta, StrOrder)
                If datalinea.Length > 0 Then

                    Dim drNuevaLinea As DataRow = dtResul.NewRow

                    'Recorremos los campos 
                    For Each dr As DataRow In datalinea
                        Select Case CInt(dr("Tipo"))
                            Case enumtbTipoDeclaracion.Bucle, enumtbTipoDeclaracion.BucleEntidad, enumtbTipoDeclaracion.Decode
                                ' Fields that belong to this loop: same page and same ID,
                                ' excluding Bucle rows. For a BucleEntidad or Decode row, the
                                ' triggering row itself stays in the set.
                                Dim dtLinea1 As DataRow() = dtModeloDetalle.Select("Pagina = " & nPagina & " AND Tipo <> " & enumtbTipoDeclaracion.Bucle & " AND ID = '" & dr("ID") & "'", StrOrder)
                                With oTaskGenerarLinea
                                    .DrNewLinea = drNuevaLinea
                                    .DtAux = dtauxLinea
                                    .DrFil = dtLinea1
                                    .DrS = dr
                                    .RtReq = data.RtReq
                                End With
                                ' ProcesarBucle uses the text gathered so far in drNuevaLinea as
                                ' the prefix of every repeated line.
                                ProcessServer.ExecuteTask(Of DataProcesarBucle)(AddressOf ProcesarBucle, oTaskGenerarLinea, services)
                                bExisteBucle = True
                                Exit Select
                        End Select
                        ' The row's own value is appended even after a loop. Once a loop has
                        ' appeared on the page, this text only matters through the prefixes
                        ' already copied.
                        drNuevaLinea("Linea") &= ProcessServer.ExecuteTask(Of DataTratarCampo, String)(AddressOf TratarCampo, New DataTratarCampo(dr, dr, data.RtReq, False), services)
                    Next

                    ' A page with a loop yields only its loop lines, not the base line. The flag
                    ' is reset for the next page.
                    If Not bExisteBucle Then dtResul.Rows.Add(drNuevaLinea)
                    bExisteBucle = False

                    ' Acabamos de procesar una linea
                    ' Si se han generado registros auxiliares, los incorporamos
                    If dtauxLinea.Rows.Count > 0 Then

                        'Iterar
                        For Each drAuxLinea As DataRow In dtauxLinea.Select
                            dtResul.Rows.Add(drAuxLinea.ItemArray)
                        Next
                        ' Emptied so loop lines are not added again for the next page.
                        dtauxLinea.Rows.Clear()

                    End If
                End If
            End If

        Next

        dtResul.AcceptChanges()
        bolog = services.GetService(Of DataFicheroTextoLog)()
        Return New DataResultPrepararModelo(dtResul, bolog)
    End Function

    ''' <summary>
    ''' Loads the loop's rows into DsDatosBucle, except for Decode rows, which reuse a stored table.
    ''' It then adds one scratch line per row to DtAux, built from the base-line prefix plus each
    ''' field in DrFil.
    ''' </summary>
    <Task()> Public Shared Sub ProcesarBucle(ByVal data As DataProcesarBucle, ByVal services As ServiceProvider)
        'Buscamos la subconsulta
        Dim dtSubconsulta As DataTable
        Select Case CInt(data.DrS("Tipo"))
            Case enumtbTipoDeclaracion.Bucle
                ' Obtener la consulta para crear un bucle una tabla
                Select Case data.RtReq.PeriodoDeclaracion
                    Case enumFichPeriodoDeclaracion.Anual
                        ' IDDeclaracion is read as a Boolean, so saved results are used only when
                        ' the flag is set and the ID is nonzero.
                        If data.RtReq.DeclararResultadoTabla AndAlso data.RtReq.IDDeclaracion Then
                            Dim f As New Filter
                            f.Add(New NumberFilterItem("IDDeclaracion", data.RtReq.IDDeclaracion))
                            f.Add(New NumberFilterItem("Pagina", data.DrS("Pagina")))
                            f.Add(New NumberFilterItem("Tipo", FilterOperator.Equal, enumtbTipoDeclaracion.Consulta))
                            f.Add(New IsNullFilterItem("Expresion", False))
                            ' Column order matters: TransformDatatableRowsToColumns takes column 0
                            ' (Expresion) as the new column name.
                            Dim dtRows As DataTable = New FicherosModeloResultado().Filter(f, , "Expresion, DividirPor, ValorDeclarado")
                            dtSubconsulta = ProcessServer.ExecuteTask(Of System.Data.DataTable, System.Data.DataTable)(AddressOf TransformDatatableRowsToColumns, dtRows, services)
                        Else
                            ' For annual declarations the query receives the year, the declaration
                            ' number and the period.
                            dtSubconsulta = AdminData.Execute(CStr(data.DrS("Expresion")), False, data.RtReq.AñoDeclaracionIVA, data.RtReq.NDeclaracionIVA, data.RtReq.Periodo)
                        End If

                    Case enumFichPeriodoDeclaracion.Trimestral
                        If data.RtReq.DeclararResultadoTabla AndAlso data.RtReq.IDDeclaracion Then
                            Dim f As New Filter
                            f.Add(New NumberFilterItem("IDDeclaracion", data.RtReq.IDDeclaracion))
                            f.Add(New NumberFilterItem("Pagina", data.DrS("Pagina")))
                            f.Add(New NumberFilterItem("Tipo", FilterOperator.Equal, enumtbTipoDeclaracion.Consulta))
                            f.Add(New IsNullFilterItem("Expresion", False))
                            Dim dtRows As DataTable = New FicherosModeloResultado().Filter(f, , "Expresion, DividirPor, ValorDeclarado")
                            dtSubconsulta = ProcessServer.ExecuteTask(Of System.Data.DataTable, System.Data.DataTable)(AddressOf TransformDatatableRowsToColumns, dtRows, services)
                        Else
                            ' For quarterly declarations the query receives the date range and the
                            ' year.
                            dtSubconsulta = AdminData.Execute(CStr(data.DrS("Expresion")), False, data.RtReq.FechaDesde, data.RtReq.FechaHasta, data.RtReq.AñoDeclaracionIVA)
                        End If

                End Select

                ' The table is named "Bucle" plus page plus ID, so page 3 with ID 12 becomes
                ' "Bucle312". An existing table with that name is replaced, so the newest data
                ' wins.
                If Not data.DsDatosBucle Is Nothing AndAlso data.DsDatosBucle.Tables.Count > 0 Then
                    If data.DsDatosBucle.Tables.Contains("Bucle" & CInt(data.DrS("Pagina")) & CInt(data.DrS("ID"))) Then
                        data.DsDatosBucle.Tables.Remove("Bucle" & CInt(data.DrS("Pagina")) & CInt(data.DrS("ID")))
                        dtSubconsulta.TableName = "Bucle" & CInt(data.DrS("Pagina")) & CInt(data.DrS("ID"))
                        data.DsDatosBucle.Tables.Add(dtSubconsulta)
                    Else
                        dtSubconsulta.TableName = "Bucle" & CInt(data.DrS("Pagina")) & CInt(data.DrS("ID"))
                        data.DsDatosBucle.Tables.Add(dtSubconsulta)
                    End If
                Else
                    If data.DsDatosBucle Is Nothing Then data.DsDatosBucle = New System.Data.DataSet("DataBucle")
                    dtSubconsulta.TableName = "Bucle" & CInt(data.DrS("Pagina")) & CInt(data.DrS("ID"))
                    data.DsDatosBucle.Tables.Add(dtSubconsulta)
                End If
            Case enumtbTipoDeclaracion.BucleEntidad
                ' Cuando en el modelo se pinta varias veces una misma entidad
                Dim f As New Filter
                f.Add("Fecha", FilterOperator.GreaterThanOrEqual, data.RtReq.FechaDesde)
                f.Add("Fecha", FilterOperator.LessThanOrEqual, data.RtReq.FechaHasta)
                ' The entity named in Expresion is filtered to the request's date range, inclusive
                ' at both ends.
                dtSubconsulta = New BE.DataEngine().Filter(CStr(data.DrS("Expresion")), f)
                If data.DsDatosBucle Is Nothing Then data.DsDatosBucle = New System.Data.DataSet("DataBucle")
                If data.DsDatosBucle.Tables.Contains("Bucle" & CInt(data.DrS("Pagina")) & CInt(data.DrS("ID"))) Then data.DsDatosBucle.Tables.Remove("Bucle" & CInt(data.DrS("Pagina")) & CInt(data.DrS("ID")))
                dtSubconsulta.TableName = "Bucle" & CInt(data.DrS("Pagina")) & CInt(data.DrS("ID"))
                data.DsDatosBucle.Tables.Add(dtSubconsulta)
        End Select

        If Not data.DsDatosBucle Is Nothing AndAlso data.DsDatosBucle.Tables.Count > 0 Then

            'Bucle
            Dim nomBucle As String = String.Empty
            If data.DrS("Tipo") = enumtbTipoDeclaracion.Bucle Or data.DrS("Tipo") = enumtbTipoDeclaracion.BucleEntidad Then
                nomBucle = CInt(data.DrS("Pagina")) & CInt(data.DrS("ID"))
            ElseIf data.DrS("Tipo") = enumtbTipoDeclaracion.Decode Then
                ' A Decode row names, in Expresion, a table loaded by an earlier loop; Expresion
                ' 312 reads "Bucle312".
                nomBucle = CInt(data.DrS("Expresion"))
            End If

            'Filas del bucle
            Dim drBucles() As DataRow = data.DsDatosBucle.Tables("Bucle" & CInt(nomBucle)).Select

            'RECORREMOS EL NUMERO DE VECES QUE SE VA A REPetir la línea
            For Each drBucle As DataRow In drBucles

                Dim dr As DataRow = data.DtAux.NewRow
                ' Each repeated line starts with the base line's text built before the loop row.
                dr("Linea") = data.DrNewLinea("Linea")

                'Recorremos las columnas del RECORD-SET
                For Each drx As DataRow In data.DrFil
                    ' Consulta fields take their value from the current loop row, using their
                    ' expression.
                    If Length(drx("Expresion")) > 0 AndAlso drx("Tipo") = enumtbTipoDeclaracion.Consulta Then
                        dr("Linea") &= ProcessServer.ExecuteTask(Of DataTratarCampo, String)(AddressOf TratarCampo, New DataTratarCampo(drBucle, drx, data.RtReq, True, CStr(drx("Expresion"))), services)
                    ElseIf Length(drx("Expresion")) > 0 Then
                        ' Other fields with an expression are formatted from their own definition,
                        ' so they give the same text on every repetition.
                        dr("Linea") &= ProcessServer.ExecuteTask(Of DataTratarCampo, String)(AddressOf TratarCampo, New DataTratarCampo(drx, drx, data.RtReq, False), services)
                    Else
                        ' Fields without an expression read the loop row. TipoDato values outside
                        ' 0–4 and 7 add nothing to the line.
                        Select Case CInt(drx("TipoDato"))
                            Case 0, 3, 7
                                dr("Linea") &= ProcessServer.ExecuteTask(Of DataTratarCampo, String)(AddressOf TratarCampo, New DataTratarCampo(drBucle, drx, data.RtReq, True, String.Empty), services)
                            Case 1, 2, 4
                                dr("Linea") &= ProcessServer.ExecuteTask(Of DataTratarCampo, String)(AddressOf TratarCampo, New DataTratarCampo(drBucle, drx, data.RtReq, True, String.Empty), services)
                        End Select
                    End If

                Next

                data.DtAux.Rows.Add(dr)
            Next
        End If

    End Sub

#Region " TransformDatatableColumnsToRows "

    ''' <summary>
    ''' Pivots rows of (Expresion, DividirPor, ValorDeclarado) into one row with a column per
    ''' distinct Expresion. For example, Expresion "Base" with ValorDeclarado 100 and DividirPor 10
    ''' gives column Base = 1000. An empty input gives a table with no columns and one empty row.
    ''' </summary>
    <Task()> Public Shared Function TransformDatatableRowsToColumns(ByVal dtOriginal As System.Data.DataTable, ByVal services As ServiceProvider) As System.Data.DataTable
        Dim dtNew As New System.Data.DataTable
        For Each drOriginal As System.Data.DataRow In dtOriginal.Rows
            Dim fieldName As String = drOriginal(0).ToString
            If Not dtNew.Columns.Contains(fieldName) Then
                ' Columns are added without a type, so they are String and hold the product as
                ' text.
                dtNew.Columns.Add(fieldName)
            End If
        Next
        Dim drNew As System.Data.DataRow = dtNew.NewRow
        For Each col As System.Data.DataColumn In dtNew.Columns
            ' When an Expresion repeats, only its first row supplies the value.
            Dim drValue As System.Data.DataRow = (From drRow In dtOriginal.AsEnumerable Where drRow(0).ToString = col.ColumnName Select drRow).FirstOrDefault
            ' Both values must be numeric to be multiplied. Nulls become empty strings, which are
            ' not numeric, so the declared value is copied as it stands.
            If IsNumeric(Nz(drValue("ValorDeclarado"), String.Empty)) AndAlso IsNumeric(Nz(drValue("DividirPor"), String.Empty)) Then
                drNew(col.ColumnName) = drValue("ValorDeclarado") * drValue("DividirPor")
            Else
                drNew(col.ColumnName) = Nz(drValue("ValorDeclarado"), String.Empty)
            End If
        Next
        dtNew.Rows.Add(drNew)
        Return dtNew
    End Function

#End Region

#End Region

#Region " Métodos XML "

    ''' <summary>
    ''' Returns the whole XML document as UTF-8 bytes, built under a root element taken from the
    ''' model rows.
    ''' </summary>
    <Task()> Public Shared Function PrepararModeloXML(ByVal data As DataPrepararModeloXML, ByVal services As ServiceProvider) As Byte()
        'Document
        Dim Doc As New Xml.XmlDocument
        Doc.CreateXmlDeclaration("1.0", System.Text.Encoding.UTF8.ToString, vbNullString)
        Doc.AppendChild(Doc.CreateNode(Xml.XmlNodeType.XmlDeclaration, "", "", ""))

        'Loop of Datasets
        Dim drTemp As DataRow() = data.DtDatos.Select("Tipo = " & enumtbTipoDeclaracion.Declaration & " OR Tipo = " & enumtbTipoDeclaracion.Texto)
        Dim NomEnt As String = CStr(drTemp(0)("NombreCampo"))

        Doc.AppendChild(Doc.CreateNode(Xml.XmlNodeType.Element, "", NomEnt, ""))


        'CABECERA
        For Each drModeloDetalle As DataRow In data.DtDatos.Select("Tipo <> " & enumtbTipoDeclaracion.Consulta _
                                                                  & " AND Tipo <> " & enumtbTipoDeclaracion.Entidad _
                                                                  & " AND Tipo <> " & enumtbTipoDeclaracion.Constante _
                                                                  & " AND Tipo <> " & enumtbTipoDeclaracion.Declaration _
                                                                  & " AND Tipo <> " & enumtbTipoDeclaracion.DefinicionEntidad _
                                                                  & " AND Tipo <> " & enumtbTipoDeclaracion.Texto _
                                                                  & " AND Tipo <> " & enumtbTipoDeclaracion.Longitud _
                                                                  & " AND Tipo <> " & enumtbTipoDeclaracion.Formato _
                                                                  & " AND Tipo <> " & enumtbTipoDeclaracion.Relleno _
                                                                  & " AND Tipo <> " & enumtbTipoDeclaracion.Alineacion _
                                                                  & " AND PaginaPadre = '" & drTemp(0)("Pagina") & "'", "Numero, Pagina, PaginaPadre")
            ' Doc(NomEnt) returns the root element, so each child row is handed the same parent
            ' together with the full row set.
            ProcessServer.ExecuteTask(Of DataProcesarBucleXML)(AddressOf ProcesarBucleXML, New DataProcesarBucleXML(Doc, Doc(NomEnt), drModeloDetalle, data.DtDatos, data.RtReq), services)
        Next

        ' The document's markup, declaration included, is encoded as UTF-8.
        Return System.Text.Encoding.UTF8.GetBytes(Doc.InnerXml)
    End Function

#End Region

End Class
