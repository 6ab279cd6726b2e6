' Builds an XML tree from a table of declaration rows, turning the row in data.Dr into zero or
' more elements appended under data.XNodo in data.XMLDoc. Data-kind rows take their values from
' data.Drbucle, the current row of an enclosing loop; static kinds take them from the declaration
' row itself. Loop kinds run a query, pick their child declarations out of data.Dt and call
' ProcesarBucleXML again for each child through ProcessServer.ExecuteTask. Each child call gets
' data.XNodo.LastChild as its parent and the current result row as its loop row, so the nesting of
' calls shapes the nesting of the document. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

Imports System.Data.Common
Imports System.Xml
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class FicherosModeloDetalle
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper


    '+-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*
    '+
    '+   Comentarios     :   Procesa los diferentes nodos de un bucle
    '+
    '+   Tipo servicio    :   Task
    '+   Tipo objeto      :   DataProcesarBucleXML
    '+   Tipo resultado   :   NO CONTROLADO
    '+
    '+-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*
    <Task()> Public Shared Sub ProcesarBucleXML(ByVal data As DataProcesarBucleXML, ByVal services As ServiceProvider)

        ' The Tipo column picks the branch; a Tipo not listed in any Case appends nothing.
        Select Case CType(data.Dr("Tipo"), enumtbTipoDeclaracion)

            'Dato
            Case enumtbTipoDeclaracion.Dato

                ' A Dato value is read from the loop row, in the column whose name is held in
                ' Expresion; with no loop row, or a value of zero length, no element is written at
                ' all.
                If Not data.Drbucle Is Nothing AndAlso Length(data.Drbucle.Item(data.Dr("Expresion"))) > 0 Then

                    Dim XNodoHijo As XmlElement
                    XNodoHijo = data.XMLDoc.CreateElement(data.Dr("NombreCampo"))

                    Select Case CType(data.Dr("TipoDato"), enumtbTipoDatosXML)

                        Case enumtbTipoDatosXML.Integer, enumtbTipoDatosXML.String

                            ' Integer and String values go through TratarSimbolosEspeciales with
                            ' True as its second argument, and its String result becomes the text;
                            ' a null becomes an empty string before CStr.
                            XNodoHijo.InnerText = ProcessServer.ExecuteTask(Of DataTratarSimEsp, String)(AddressOf FicherosModeloDetalle.TratarSimbolosEspeciales, New DataTratarSimEsp(CStr(Nz(data.Drbucle.Item(data.Dr("Expresion")), String.Empty)), True), services)

                        Case enumtbTipoDatosXML.DateTime

                            ' DateTime values skip TratarSimbolosEspeciales and are written as
                            ' stored, with an empty string for null.
                            XNodoHijo.InnerText = Nz(data.Drbucle.Item(data.Dr("Expresion")), String.Empty)

                        Case Else

                            ' Any other data type takes 0 for null, and the value is turned into
                            ' text by implicit conversion.
                            XNodoHijo.InnerText = Nz(data.Drbucle.Item(data.Dr("Expresion")), 0)

                    End Select

                    data.XNodo.AppendChild(XNodoHijo)

                End If

                'Importe
            Case enumtbTipoDeclaracion.Importe

                ' Importe follows the same rules as Dato, and also adds one attribute to the
                ' element.
                If Not data.Drbucle Is Nothing AndAlso Length(data.Drbucle.Item(data.Dr("Expresion"))) > 0 Then

                    Dim XNodoHijo As XmlElement
                    XNodoHijo = data.XMLDoc.CreateElement(data.Dr("NombreCampo"))

                    Select Case CType(data.Dr("TipoDato"), enumtbTipoDatosXML)

                        Case enumtbTipoDatosXML.Integer, enumtbTipoDatosXML.String

                            XNodoHijo.InnerText = ProcessServer.ExecuteTask(Of DataTratarSimEsp, String)(AddressOf FicherosModeloDetalle.TratarSimbolosEspeciales, New DataTratarSimEsp(CStr(Nz(data.Drbucle.Item(data.Dr("Expresion")), String.Empty)), True), services)

                        Case enumtbTipoDatosXML.DateTime

                            XNodoHijo.InnerText = Nz(data.Drbucle.Item(data.Dr("Expresion")), String.Empty)

                        Case Else

                            XNodoHijo.InnerText = Nz(data.Drbucle.Item(data.Dr("Expresion")), 0)

                    End Select

                    ' The attribute name comes from CampoAtributoXML on the declaration row, and
                    ' its value from the loop-row column named in ValorAtributoXML.
                    XNodoHijo.SetAttribute(data.Dr("CampoAtributoXML"), data.Drbucle.Item(data.Dr("ValorAtributoXML")))

                    data.XNodo.AppendChild(XNodoHijo)

                End If

                'BucleEstático,DatoCálculado,BucleEstáticoCálculado,Codigo,Nodo
            Case enumtbTipoDeclaracion.BucleEstatico, enumtbTipoDeclaracion.DatoCalculado, enumtbTipoDeclaracion.BucleEstaticoCalculado, enumtbTipoDeclaracion.Codigo, enumtbTipoDeclaracion.Nodo

                ' These kinds read Dato and Importe from the declaration row itself. An element
                ' with content is written when Dato is non-empty, or Importe is non-empty and
                ' non-zero; with Dato empty and Importe 0, control goes to the Else branch.
                If Length(data.Dr("Dato")) > 0 OrElse (Length(data.Dr("Importe")) > 0 AndAlso data.Dr("Importe") <> 0) Then

                    Dim XNodoHijo As XmlElement
                    XNodoHijo = data.XMLDoc.CreateElement(data.Dr("NombreCampo"))

                    Select Case CType(data.Dr("TipoDato"), enumtbTipoDatosXML)

                        Case enumtbTipoDatosXML.Integer, enumtbTipoDatosXML.String

                            XNodoHijo.InnerText = ProcessServer.ExecuteTask(Of DataTratarSimEsp, String)(AddressOf FicherosModeloDetalle.TratarSimbolosEspeciales, New DataTratarSimEsp(CStr(Nz(data.Dr("Dato"), String.Empty)), True), services)

                        Case enumtbTipoDatosXML.DateTime

                            XNodoHijo.InnerText = CStr(Nz(data.Dr("Dato"), String.Empty))

                        Case enumtbTipoDatosXML.Decimal

                            Dim importe As Double
                            importe = Nz(data.Dr("Importe"), 0)
                            ' Rounds to two decimals, formats with "0.00", then swaps any comma
                            ' for a dot, so a culture that uses a decimal comma still writes a
                            ' dot: 12.5 becomes "12.50", and 3.14159 becomes "3.14".
                            XNodoHijo.InnerText = Replace(Format(System.Math.Round(importe, 2), "0.00"), ",", ".")

                        Case Else

                            ' Unlike the String case, the fallback reads Importe rather than Dato.
                            XNodoHijo.InnerText = Nz(data.Dr("Importe"), 0)

                    End Select

                    data.XNodo.AppendChild(XNodoHijo)

                Else

                    ' When there is no value, an empty element is still written unless
                    ' OcultarConNulos is set.
                    If Not CBool(data.Dr("OcultarConNulos")) Then

                        Dim XNodoHijo As XmlElement
                        XNodoHijo = data.XMLDoc.CreateElement(data.Dr("NombreCampo"))
                        data.XNodo.AppendChild(XNodoHijo)

                    End If
                End If

                'BucleTabla,BucleTablaFiltrado,BucleSQL,BucleRecordset,BucleFiltrado
            Case enumtbTipoDeclaracion.BucleTabla, enumtbTipoDeclaracion.BucleTablaFiltrado, enumtbTipoDeclaracion.BucleSQL, enumtbTipoDeclaracion.BucleRecordset, enumtbTipoDeclaracion.BucleFiltrado

                ' One of the query branches below fills this table; the result check further down
                ' also handles Nothing.
                Dim dt As DataTable

                If data.Dr("Tipo") = enumtbTipoDeclaracion.BucleTablaFiltrado _
                OrElse data.Dr("Tipo") = enumtbTipoDeclaracion.BucleFiltrado Then
                    ' Bucle tabla filtrado

                    Dim i As Integer

                    ' A filtered loop's Expresion has the form Name(Field1,Field2), and i points
                    ' just past "(". For "Proc(IDA, IDB)", "(" is at 4, so i is 5; the field list
                    ' is Substring(5, 14 - 6) = "IDA, IDB", which drops the closing ")", and the
                    ' name is Substring(0, 4) = "Proc".
                    i = CType(data.Dr("Expresion"), String).IndexOf("(") + 1
                    Dim filtro As String
                    filtro = CType(data.Dr("Expresion"), String).Substring(i, CStr(data.Dr("Expresion")).Length - (i + 1))

                    Dim nombreCampos() As String
                    ' The field names are split on commas here and trimmed where they are used.
                    nombreCampos = filtro.Split(",")

                    Dim nombreTabla As String
                    nombreTabla = CType(data.Dr("Expresion"), String).Substring(0, i - 1)

                    Select Case CType(data.Dr("Tipo"), enumtbTipoDeclaracion)
                        Case enumtbTipoDeclaracion.BucleTablaFiltrado
                            Dim dbCmd As DbCommand
                            dbCmd = AdminData.GetCommand()
                            ' The procedure name is the text before "("; the full Expresion is
                            ' used only when that part is empty.
                            dbCmd.CommandText = IIf(Length(nombreTabla) > 0, nombreTabla, data.Dr("Expresion"))
                            dbCmd.CommandType = CommandType.StoredProcedure

                            ' When FiltroPeriodo is set, the current exercise from data.RtReq is
                            ' passed as @pIDEjercicio.
                            If CBool(data.Dr("FiltroPeriodo")) Then
                                Dim prtimerParam As DbParameter
                                prtimerParam = dbCmd.CreateParameter
                                dbCmd.Parameters.Add(prtimerParam)
                                prtimerParam.ParameterName = "@pIDEjercicio"
                                prtimerParam.Value = data.RtReq.EjercicioActual
                            End If
                            If nombreCampos.Length > 0 Then
                                Dim campo As String
                                For Each campo In nombreCampos
                                    Dim paramCampo As DbParameter
                                    paramCampo = dbCmd.CreateParameter
                                    dbCmd.Parameters.Add(paramCampo)
                                    ' Each field becomes the parameter "@pID" plus its trimmed
                                    ' name, with the value taken from the same-named column of the
                                    ' current loop row; for field "IDA" that is @pIDIDA.
                                    paramCampo.ParameterName = String.Concat("@pID", Trim(campo))
                                    paramCampo.Value = data.Drbucle(Trim(campo))
                                Next
                            End If
                            dt = AdminData.Execute(dbCmd, ExecuteCommand.ExecuteReader, False)
                        Case enumtbTipoDeclaracion.BucleFiltrado
                            ' BucleFiltrado uses the same name and field list as a DataEngine
                            ' filter, with one equality condition per field, instead of a stored
                            ' procedure.
                            Dim f As New Filter
                            If CBool(data.Dr("FiltroPeriodo")) Then
                                f.Add("IDEjercicio", FilterOperator.Equal, data.RtReq.EjercicioActual)
                            End If
                            If nombreCampos.Length > 0 Then
                                Dim campo As String
                                For Each campo In nombreCampos
                                    f.Add(Trim(campo), FilterOperator.Equal, data.Drbucle(Trim(campo)))
                                Next
                            End If
                            Dim de As DataEngine
                            de = New DataEngine
                            dt = de.Filter(IIf(Length(nombreTabla) > 0, nombreTabla, data.Dr("Expresion")), f, , , False, False)
                    End Select

                Else
                    Select Case CType(data.Dr("Tipo"), enumtbTipoDeclaracion)
                        Case enumtbTipoDeclaracion.BucleSQL, enumtbTipoDeclaracion.BucleRecordset
                            Dim dbCmd As DbCommand
                            ' For BucleSQL and BucleRecordset, GetCommandParams may build a
                            ' command from Expresion. When it returns Nothing, Expresion is run as
                            ' it stands, with the current exercise as an extra argument when
                            ' FiltroPeriodo is set.
                            dbCmd = GetCommandParams(data.Dr("Expresion"), data.Dr("Tipo"), data.RtReq)
                            If Not dbCmd Is Nothing Then
                                dt = AdminData.Execute(dbCmd, ExecuteCommand.ExecuteReader, False)
                            Else
                                If CBool(data.Dr("FiltroPeriodo")) Then
                                    dt = AdminData.Execute(CStr(data.Dr("Expresion")), False, data.RtReq.EjercicioActual)
                                Else
                                    dt = AdminData.Execute(CStr(data.Dr("Expresion")), False)
                                End If
                            End If
                        Case enumtbTipoDeclaracion.BucleTabla
                            Dim f As Filter
                            ' BucleTabla calls the same helper but takes its result as a Filter on
                            ' the table named in Expresion. When there is no filter, the code
                            ' filters by IDEjercicio if FiltroPeriodo is set, and otherwise reads
                            ' the whole table.
                            f = GetCommandParams(data.Dr("Expresion"), data.Dr("Tipo"), data.RtReq)
                            If Not f Is Nothing Then
                                Dim DE As New DataEngine
                                dt = DE.Filter(data.Dr("Expresion"), f)
                            Else
                                If CBool(data.Dr("FiltroPeriodo")) Then
                                    Dim FP As New Filter
                                    FP.Add("IDEjercicio", FilterOperator.Equal, data.RtReq.EjercicioActual)
                                    Dim DE As New DataEngine
                                    dt = DE.Filter(data.Dr("Expresion"), FP)
                                Else
                                    Dim DE As New DataEngine
                                    dt = DE.Filter(CStr(data.Dr("Expresion")))
                                End If
                            End If
                    End Select
                End If

                ' When there are no result rows, nothing is written, not even the wrapper element.
                If Not dt Is Nothing AndAlso Not dt.Rows.Count <= 0 Then

                    'visualizar el cuerpo de la tabla solamente en bucles recordset y bucles tabla SQL
                    Dim XNodoRecordset As XmlElement = Nothing
                    ' Only BucleRecordset gets a single wrapper element around the whole result
                    ' set; the other loop kinds get one element per row below, but only if
                    ' NombreCampo is given.
                    If data.Dr("Tipo") = enumtbTipoDeclaracion.BucleRecordset Then
                        Dim XNodoHijo As XmlElement
                        XNodoHijo = data.XMLDoc.CreateElement(data.Dr("NombreCampo"))
                        XNodoRecordset = XNodoHijo
                        data.XNodo.AppendChild(XNodoHijo)
                    End If

                    Dim drP As DataRow
                    For Each drP In dt.Select
                        Dim XNodoHijo As XmlElement = Nothing
                        'crear elemento XML solo para los detalles de las filas
                        If Length(data.Dr("NombreCampo")) > 0 And Not data.Dr("Tipo") = enumtbTipoDeclaracion.BucleRecordset Then
                            XNodoHijo = data.XMLDoc.CreateElement(data.Dr("NombreCampo"))
                            data.XNodo.AppendChild(XNodoHijo)
                        End If

                        Dim filtro As String

                        If data.Dr("Tipo") = enumtbTipoDeclaracion.BucleTablaFiltrado OrElse _
                        data.Dr("Tipo") = enumtbTipoDeclaracion.BucleFiltrado Then
                            ' Filtered loops pick as children the Dato and Importe rows with a
                            ' null ID and the same IDSub, plus nested BucleFiltrado rows whose ID
                            ' equals this IDSub.
                            filtro = "(Tipo = " & enumtbTipoDeclaracion.Dato & " AND ID IS NULL"
                            filtro &= " AND IDSub = '" & data.Dr("IDSub") & "')"

                            filtro = filtro & " OR (Tipo = " & enumtbTipoDeclaracion.Importe & " AND ID IS NULL"
                            filtro &= " AND IDSub = '" & data.Dr("IDSub") & "')"
                            filtro &= " OR (Tipo = " & enumtbTipoDeclaracion.BucleFiltrado & " and ID = '" & data.Dr("IDSub") & "')"

                        Else
                            ' Other loops pick only rows whose ID matches this row's ID. Dato,
                            ' Importe, the two filtered loop kinds and NodoDependiente must also
                            ' have PaginaPadre equal to this Pagina. Because AND binds tighter
                            ' than OR, DatoCalculado, BucleEstaticoCalculado and BucleEstatico
                            ' match with any PaginaPadre.
                            filtro = "((Tipo = " & enumtbTipoDeclaracion.Dato & " AND PaginaPadre = '" & data.Dr("Pagina") & "') OR " & _
                                    "(Tipo = " & enumtbTipoDeclaracion.Importe & " AND PaginaPadre = '" & data.Dr("Pagina") & "') OR " & _
                                    "(Tipo = " & enumtbTipoDeclaracion.BucleTablaFiltrado & " AND PaginaPadre = '" & data.Dr("Pagina") & "') OR " & _
                                    "(Tipo = " & enumtbTipoDeclaracion.BucleFiltrado & " AND PaginaPadre = '" & data.Dr("Pagina") & "') OR " & _
                                    "Tipo = " & enumtbTipoDeclaracion.DatoCalculado & " OR Tipo = " & enumtbTipoDeclaracion.BucleEstaticoCalculado & " OR " & _
                                    "Tipo = " & enumtbTipoDeclaracion.BucleEstatico & " OR Tipo = " & enumtbTipoDeclaracion.NodoDependiente & " AND PaginaPadre = '" & data.Dr("Pagina") & "') AND " & _
                                    "ID = '" & data.Dr("ID") & "'"
                        End If

                        ' Children are processed in order of Numero, Pagina and PaginaPadre. Each
                        ' child gets the result row drP as its loop row, so a Dato or Importe
                        ' child reads its columns from drP.
                        For Each drHijo As DataRow In data.Dt.Select(filtro, "Numero, Pagina, PaginaPadre")
                            Dim ProcesarBucleXMLHijo As New DataProcesarBucleXML(data.XMLDoc, data.XNodo.LastChild, drHijo, data.Dt, data.RtReq, drP)
                            ProcessServer.ExecuteTask(Of DataProcesarBucleXML)(AddressOf ProcesarBucleXML, ProcesarBucleXMLHijo, services)
                        Next

                        ' With OcultarConNulos set, a row element is removed when it has no text,
                        ' and otherwise when it has no child nodes.
                        If CBool(data.Dr("OcultarConNulos")) AndAlso Not XNodoHijo Is Nothing AndAlso Length(XNodoHijo.InnerText) = 0 Then
                            data.XNodo.RemoveChild(XNodoHijo)
                        ElseIf CBool(data.Dr("OcultarConNulos")) AndAlso Not XNodoHijo Is Nothing AndAlso Not XNodoHijo.HasChildNodes Then
                            data.XNodo.RemoveChild(XNodoHijo)
                        End If

                    Next
                    ' The recordset wrapper is removed under OcultarConNulos only when all of its
                    ' text is empty.
                    If CBool(data.Dr("OcultarConNulos")) AndAlso Not XNodoRecordset Is Nothing AndAlso Length(XNodoRecordset.InnerText) = 0 Then
                        data.XNodo.RemoveChild(XNodoRecordset)
                    End If
                End If

            Case enumtbTipoDeclaracion.NodoDependiente

                ' The dependent node is always created first, so the recursive calls below, which
                ' get XNodo.LastChild, append into it.
                Dim XNodoHijo As XmlElement
                XNodoHijo = data.XMLDoc.CreateElement(data.Dr("NombreCampo"))
                data.XNodo.AppendChild(XNodoHijo)

                ' Every declaration whose PaginaPadre equals this Pagina is processed, whatever
                ' its Tipo or ID, and the enclosing loop row is passed on unchanged.
                For Each drHijo As DataRow In data.Dt.Select("PaginaPadre = '" & data.Dr("Pagina") & "'", "Numero, Pagina, PaginaPadre")
                    Dim ProcesarBucleXMLHijoHijo As New DataProcesarBucleXML(data.XMLDoc, data.XNodo.LastChild, drHijo, data.Dt, data.RtReq, data.Drbucle)
                    ProcessServer.ExecuteTask(Of DataProcesarBucleXML)(AddressOf ProcesarBucleXML, ProcesarBucleXMLHijoHijo, services)
                Next

                ' Under OcultarConNulos the dependent node is removed again if none of its
                ' children wrote anything into it.
                If CBool(data.Dr("OcultarConNulos")) AndAlso Not data.XNodo.LastChild.HasChildNodes Then
                    data.XNodo.RemoveChild(data.XNodo.LastChild)
                End If

            Case enumtbTipoDeclaracion.Modelo
                ' Modelo rows take their values from the declaration row, and they have no rule
                ' for skipping empty values.
                Select Case CType(data.Dr("TipoDato"), enumtbTipoDatosXML)

                    Case enumtbTipoDatosXML.Integer, enumtbTipoDatosXML.String

                        Dim XNodoHijo As XmlElement
                        XNodoHijo = data.XMLDoc.CreateElement(data.Dr("NombreCampo"))

                        XNodoHijo.InnerText = ProcessServer.ExecuteTask(Of DataTratarSimEsp, String)(AddressOf FicherosModeloDetalle.TratarSimbolosEspeciales, New DataTratarSimEsp(CStr(Nz(data.Dr("Dato"), String.Empty)), True), services)
                        data.XNodo.AppendChild(XNodoHijo)

                    Case enumtbTipoDatosXML.DateTime

                        Dim XNodoHijo As XmlElement
                        ' This overload creates the element with an empty namespace URI.
                        XNodoHijo = data.XMLDoc.CreateElement(data.Dr("NombreCampo"), String.Empty)
                        XNodoHijo.InnerText = Nz(data.Dr("Dato"), String.Empty)
                        data.XNodo.AppendChild(XNodoHijo)

                    Case enumtbTipoDatosXML.Document
                        ' A Document value is the Bytes column turned into an XmlDocument. The
                        ' children of its first node are copied straight under XNodo, with no
                        ' element named NombreCampo around them.
                        If Length(data.Dr("Bytes")) > 0 Then
                            Dim doc As XmlDocument = ConvertBytesToXml(data.Dr("Bytes"))
                            If doc.FirstChild.HasChildNodes Then
                                Dim xchild As XmlNode
                                xchild = doc.FirstChild.FirstChild
                                Do Until xchild Is Nothing
                                    Dim input As XmlNode
                                    ' ImportNode makes a deep copy owned by data.XMLDoc, because a
                                    ' node from another document cannot be appended directly. The
                                    ' loop moves on through the source node's NextSibling, which
                                    ' the copy does not affect.
                                    input = data.XMLDoc.ImportNode(xchild, True)
                                    data.XNodo.AppendChild(input)
                                    xchild = xchild.NextSibling
                                Loop
                            End If
                        End If

                    Case Else

                        Dim XNodoHijo As XmlElement
                        XNodoHijo = data.XMLDoc.CreateElement(data.Dr("NombreCampo"))

                        ' Other types write Importe, with 0 for null, converted to text
                        ' implicitly.
                        XNodoHijo.InnerText = Nz(data.Dr("Importe"), 0)
                        data.XNodo.AppendChild(XNodoHijo)

                End Select
        End Select

    End Sub

End Class
