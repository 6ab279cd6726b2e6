' Builds XML output for one declaration row (data.dr), choosing what to write from the row's Tipo.
' Loop values are read from the current loop row (data.drbucle), and fixed values come from the
' Dato or Importe columns. Dynamic tables and files run a command or a DataEngine filter, and each
' result row drives recursive ProcesarBucleXML calls for the child declarations picked from
' data.Dt. Blocks group their child declarations under a new element, and image rows write a value
' or splice in an imported XML fragment. All branches share data.XMLDoc, the parent node
' data.XNodo and data.RtReq, and text-like values pass through TratarSimbolosEspeciales.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.Util
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class FicherosModeloDetalle
    Inherits BusinessHelper

#Region "Procesar - Buble GAIA.XML"

#Region "Tipo de Línea -> Tabla Dinámica"
    ''' <summary>
    ''' Returns nothing; its whole effect is adding (and sometimes removing again) children of
    ''' data.XNodo, so callers must pass a node that already belongs to data.XMLDoc.
    ''' </summary>
    <Task()> Public Shared Sub ProcesarBucleGAIAXMLTLR(ByVal data As DataProcesarBucleGAIAXMLTLR, ByVal services As ServiceProvider)

        Dim xmlElem As System.Xml.XmlElement
        ' Assigned only in the dynamic-table branch and left Nothing elsewhere, which the Is
        ' Nothing test before the row loop depends on.
        Dim dt As DataTable
        Dim xmlElem1 As System.Xml.XmlElement

        Select Case CType(data.dr("Tipo"), enumtbTipoDeclaracion)
            Case enumtbTipoDeclaracion.ValorBucle
                ' Here Expresion holds a column name of the loop row, not a query; when there is
                ' no loop row or that column is empty, nothing is written, so no empty element
                ' appears.
                If data.drbucle Is Nothing OrElse Length(data.drbucle.Item(data.dr("Expresion"))) <= 0 Then Exit Sub
                xmlElem = data.XMLDoc.CreateElement(data.dr("NombreCampo"))
                Select Case CType(data.dr("TipoDato"), EnumTipoCampoDeclaracion)
                    Case EnumTipoCampoDeclaracion.Cadena, EnumTipoCampoDeclaracion.EnumSimboloEspecial
                        ' Text and special-symbol values are passed through
                        ' TratarSimbolosEspeciales with the flag True, and a null becomes an empty
                        ' string before processing.
                        Dim campo As New DataTratarSimEsp(Nz(data.drbucle.Item(data.dr("Expresion")), String.Empty), True)
                        xmlElem.InnerText = ProcessServer.ExecuteTask(Of DataTratarSimEsp, String)(AddressOf TratarSimbolosEspeciales, campo, services)
                    Case EnumTipoCampoDeclaracion.Fecha
                        xmlElem.InnerText = CStr(Nz(data.drbucle.Item(data.dr("Expresion")), String.Empty))
                    Case EnumTipoCampoDeclaracion.Importe
                        ' A null amount is written as "0" rather than left blank.
                        xmlElem.InnerText = CStr(Nz(data.drbucle.Item(data.dr("Expresion")), 0))
                    Case Else
                        xmlElem.InnerText = CStr(Nz(data.drbucle.Item(data.dr("Expresion")), 0))
                End Select
                data.XNodo.AppendChild(xmlElem)
            ' Same as ValorBucle, but there is no separate Importe case (it falls to Case Else)
            ' and the element also gets an attribute.
            Case enumtbTipoDeclaracion.ValorBucleModoEstructura
                If data.drbucle Is Nothing OrElse Length(data.drbucle.Item(data.dr("Expresion"))) <= 0 Then Exit Sub
                xmlElem = data.XMLDoc.CreateElement(data.dr("NombreCampo"))
                Select Case CType(data.dr("TipoDato"), EnumTipoCampoDeclaracion)
                    Case EnumTipoCampoDeclaracion.Cadena, EnumTipoCampoDeclaracion.EnumSimboloEspecial
                        Dim campo As New DataTratarSimEsp(Nz(data.drbucle.Item(data.dr("Expresion")), String.Empty), True)
                        xmlElem.InnerText = ProcessServer.ExecuteTask(Of DataTratarSimEsp, String)(AddressOf TratarSimbolosEspeciales, campo, services)
                    Case EnumTipoCampoDeclaracion.Fecha
                        xmlElem.InnerText = CStr(Nz(data.drbucle.Item(data.dr("Expresion")), String.Empty))
                    Case Else
                        xmlElem.InnerText = CStr(Nz(data.drbucle.Item(data.dr("Expresion")), 0))
                End Select
                ' The attribute name comes from CampoAtributoXML, and its value is read from the
                ' loop-row column named by ValorAtributoXML.
                xmlElem.SetAttribute(data.dr("CampoAtributoXML"), data.drbucle.Item(data.dr("ValorAtributoXML")))
                data.XNodo.AppendChild(xmlElem)
            Case enumtbTipoDeclaracion.Fichero, enumtbTipoDeclaracion.SQL, _
                enumtbTipoDeclaracion.TablaFija, _
                enumtbTipoDeclaracion.ProcedimientoAlmacenado, enumtbTipoDeclaracion.FormuladeConsulta
                ' For these types the value is already stored on the declaration row, so the
                ' element is skipped only when both Dato and Importe are empty.
                If Length(data.dr("Dato")) <= 0 AndAlso Length(data.dr("Importe")) <= 0 Then Exit Sub
                xmlElem1 = data.XMLDoc.CreateElement(data.dr("NombreCampo"))
                Select Case CType(data.dr("TipoDato"), EnumTipoCampoDeclaracion)
                    Case EnumTipoCampoDeclaracion.Cadena, EnumTipoCampoDeclaracion.EnumSimboloEspecial
                        Dim campo As New DataTratarSimEsp(Nz(data.dr("Dato"), String.Empty), True)
                        xmlElem1.InnerText = ProcessServer.ExecuteTask(Of DataTratarSimEsp, String)(AddressOf TratarSimbolosEspeciales, campo, services)
                    Case EnumTipoCampoDeclaracion.Fecha
                        xmlElem1.InnerText = CStr(Nz(data.dr("Dato"), String.Empty))
                    Case Else
                        ' Every type other than text and date reads Importe instead of Dato.
                        xmlElem1.InnerText = CStr(Nz(data.dr("Importe"), 0))
                End Select
                data.XNodo.AppendChild(xmlElem1)
            Case enumtbTipoDeclaracion.TablaDinamica, enumtbTipoDeclaracion.TablaDinamicaCascada, _
               enumtbTipoDeclaracion.FicheroDinamico, enumtbTipoDeclaracion.TablaDinamicaEstructura, _
               enumtbTipoDeclaracion.FicheroDinamicoEstructura
                ' Expresion must have the form Name(col1,col2). For "PROC(A, B)": indexini = 4 + 1
                ' = 5, parameters = Substring(5, 10 - 6) = "A, B", arrParameters = {"A", " B"} and
                ' expr = "PROC".
                If data.dr("Tipo") = enumtbTipoDeclaracion.FicheroDinamico OrElse data.dr("Tipo") = enumtbTipoDeclaracion.FicheroDinamicoEstructura Then ' Ficheros dinámicos
                    Dim indexini As Integer = CStr(data.dr("Expresion")).IndexOf("(") + 1
                    Dim parameters As String = CStr(data.dr("Expresion")).Substring(indexini, CStr(data.dr("Expresion")).Length - (indexini + 1))
                    ' Split always returns at least one element, and each name is trimmed where it
                    ' is used.
                    Dim arrParameters() As String = parameters.Split(",")
                    Dim expr As String = CStr(data.dr("Expresion")).Substring(0, indexini - 1)
                    Select Case CType(data.dr("Tipo"), enumtbTipoDeclaracion)
                        Case enumtbTipoDeclaracion.FicheroDinamico
                            Dim cmd As Data.Common.DbCommand = AdminData.GetCommand
                            ' Falls back to the full Expresion as the procedure name when nothing
                            ' precedes the parenthesis.
                            cmd.CommandText = IIf(Length(expr) > 0, expr, data.dr("Expresion"))
                            cmd.CommandType = CommandType.StoredProcedure
                            ' With FiltroPeriodo set, the current exercise from RtReq is also
                            ' passed as @pIDEjercicio.
                            If CType(data.dr("FiltroPeriodo"), Boolean) Then
                                Dim prmEjer As Data.Common.DbParameter = cmd.CreateParameter
                                cmd.Parameters.Add(prmEjer)
                                prmEjer.ParameterName = "@pIDEjercicio"
                                prmEjer.Value = data.RtReq.EjercicioActual
                            End If
                            If arrParameters.Length > 0 Then
                                For Each param As String In arrParameters
                                    Dim ParamCmd As Data.Common.DbParameter = cmd.CreateParameter()
                                    cmd.Parameters.Add(ParamCmd)
                                    ' Each listed column becomes a parameter named "@pID" plus the
                                    ' column name, valued from the current loop row; for example,
                                    ' column A gives @pIDA = drbucle("A"). A loop row is therefore
                                    ' required.
                                    ParamCmd.ParameterName = "@pID" & Trim(param)
                                    ParamCmd.Value = data.drbucle.Item(Trim(param))
                                Next
                            End If
                            dt = AdminData.Execute(cmd, ExecuteCommand.ExecuteReader, False)
                        Case enumtbTipoDeclaracion.FicheroDinamicoEstructura
                            ' The structure variant sends the same inputs as equality conditions
                            ' to a DataEngine query on expr instead of stored procedure
                            ' parameters.
                            Dim filtro As New Filter
                            If CType(data.dr("FiltroPeriodo"), Boolean) Then filtro.Add("IDEjercicio", FilterOperator.Equal, data.RtReq.EjercicioActual)
                            If arrParameters.Length > 0 Then
                                For Each param As String In arrParameters
                                    filtro.Add(Trim(param), FilterOperator.Equal, data.drbucle.Item(Trim(param)))
                                Next
                            End If
                            dt = (New DataEngine).Filter(IIf(Length(expr) > 0, expr, data.dr("Expresion")), filtro, Nothing, Nothing, False, False)
                    End Select
                Else
                    'Guardamos en datatable el resultado de la ejecución la consulta
                    Select Case CType(data.dr("Tipo"), enumtbTipoDeclaracion)
                        Case enumtbTipoDeclaracion.TablaDinamica, enumtbTipoDeclaracion.TablaDinamicaCascada
                            ' GetCommandParams may return a prepared command or Nothing. When it
                            ' returns Nothing, Expresion is executed as plain text, with the
                            ' exercise appended as an argument only when FiltroPeriodo is set.
                            Dim cmd As Data.Common.DbCommand = CType(GetCommandParams(CStr(data.dr("Expresion")), CType(data.dr("Tipo"), enumtbTipoDeclaracion), data.RtReq), Data.Common.DbCommand)
                            If Not cmd Is Nothing Then
                                dt = AdminData.Execute(cmd, ExecuteCommand.ExecuteReader, False)
                            Else
                                If CType(data.dr("FiltroPeriodo"), Boolean) Then
                                    dt = AdminData.Execute(CStr(data.dr("Expresion")), False, data.RtReq.EjercicioActual)
                                Else
                                    dt = AdminData.Execute(CStr(data.dr("Expresion")), False)
                                End If
                            End If
                        Case enumtbTipoDeclaracion.TablaDinamicaEstructura
                            ' Same pattern returning a Filter; the fallback filters by IDEjercicio
                            ' or, without FiltroPeriodo, requests "*" with no condition.
                            Dim filtro As Filter = CType(GetCommandParams(CStr(data.dr("Expresion")), CType(data.dr("Tipo"), enumtbTipoDeclaracion), data.RtReq), Filter)
                            If Not (filtro Is Nothing) Then
                                dt = (New DataEngine).Filter(CStr(data.dr("Expresion")), filtro, Nothing, Nothing, False, False)
                            Else
                                If CType(data.dr("FiltroPeriodo"), Boolean) Then
                                    filtro = New Filter
                                    filtro.Add("IDEjercicio", FilterOperator.Equal, data.RtReq.EjercicioActual)
                                    dt = (New DataEngine).Filter(CStr(data.dr("Expresion")), filtro, Nothing, Nothing, False, False)
                                Else
                                    dt = (New DataEngine).Filter(CStr(data.dr("Expresion")), "*", "", Nothing, False, False)
                                End If
                            End If
                    End Select
                End If
                'ahora recorro los datos del Datatable para añadirlos al xml
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    Dim xmlElem3 As System.Xml.XmlElement = Nothing
                    ' For cascade tables a single wrapper element is created once and all result
                    ' rows feed into it, instead of one element per row.
                    If data.dr("Tipo") = enumtbTipoDeclaracion.TablaDinamicaCascada Then
                        xmlElem3 = data.XMLDoc.CreateElement(data.dr("NombreCampo"))
                        data.XNodo.AppendChild(xmlElem3)
                    End If

                    For Each dr As DataRow In dt.Select
                        Dim xmlElem2 As System.Xml.XmlElement = Nothing
                        ' Non-cascade types with a NombreCampo get one element per result row;
                        ' with an empty NombreCampo, children go under whatever node was appended
                        ' last.
                        If Length(data.dr("NombreCampo")) > 0 And Not data.dr("Tipo") = enumtbTipoDeclaracion.TablaDinamicaCascada Then
                            xmlElem2 = data.XMLDoc.CreateElement(data.dr("NombreCampo"))
                            data.XNodo.AppendChild(xmlElem2)
                        End If
                        ' Chooses which declarations of data.Dt are children of this one. Dynamic
                        ' files link them by IDSub (loop values without an ID, plus the structure
                        ' file whose ID equals IDSub); other types link them by PaginaPadre equal
                        ' to this row's Pagina, restricted to the same ID.
                        Dim cWhere As String
                        If data.dr("Tipo") = enumtbTipoDeclaracion.FicheroDinamico OrElse data.dr("Tipo") = enumtbTipoDeclaracion.FicheroDinamicoEstructura Then
                            cWhere = "(Tipo = " & enumtbTipoDeclaracion.ValorBucle & " AND ID IS NULL"
                            cWhere &= " AND IDSub = '" & data.dr("IDSub") & "')"
                            cWhere &= " OR (Tipo = " & enumtbTipoDeclaracion.ValorBucleModoEstructura & " AND ID IS NULL"
                            cWhere &= " AND IDSub = '" & data.dr("IDSub") & "')"
                            cWhere &= " OR (Tipo = " & enumtbTipoDeclaracion.FicheroDinamicoEstructura & " and ID = '" & data.dr("IDSub") & "')"
                        Else
                            cWhere = "((Tipo = " & enumtbTipoDeclaracion.ValorBucle & " AND PaginaPadre = '" & data.dr("Pagina") & _
                                "') OR " & _
                                "(Tipo = " & enumtbTipoDeclaracion.ValorBucleModoEstructura & " AND PaginaPadre = '" & data.dr("Pagina") & _
                                "') OR " & _
                                "(Tipo = " & enumtbTipoDeclaracion.FicheroDinamico & " AND PaginaPadre = '" & data.dr("Pagina") & _
                                "') OR " & _
                                "(Tipo = " & enumtbTipoDeclaracion.FicheroDinamicoEstructura & " AND PaginaPadre = '" & data.dr("Pagina") & _
                                "') OR Tipo = " & enumtbTipoDeclaracion.Fichero & _
                                " OR Tipo = " & enumtbTipoDeclaracion.TablaFija & _
                                " OR Tipo = " & enumtbTipoDeclaracion.SQL & _
                                " OR Tipo = " & enumtbTipoDeclaracion.Bloque & " AND PaginaPadre = '" & data.dr("Pagina") & _
                                "') AND ID = '" & data.dr("ID") & "'"
                        End If
                        ' Children run in Numero, Pagina, PaginaPadre order and attach under
                        ' data.XNodo.LastChild, which is the per-row element or the cascade
                        ' wrapper. The result row dr becomes their loop row, so ValorBucle
                        ' children read its columns.
                        For Each dr1 As DataRow In data.Dt.Select(cWhere, "Numero, Pagina, PaginaPadre")
                            Dim dt1 As DataProcesarBucleXML = New DataProcesarBucleXML(data.XMLDoc, data.XNodo.LastChild, dr1, data.Dt, data.RtReq, dr)
                            ProcessServer.ExecuteTask(Of DataProcesarBucleXML)(AddressOf ProcesarBucleXML, dt1, services)
                        Next
                        ' InnerText joins all descendant text, so a per-row element whose children
                        ' produced no text is removed, leaving no empty tags for empty rows.
                        If Not xmlElem2 Is Nothing AndAlso Length(xmlElem2.InnerText) = 0 Then
                            data.XNodo.RemoveChild(xmlElem2)
                        End If
                    Next
                    ' The cascade wrapper is discarded on the same rule once every result row has
                    ' been processed.
                    If Not xmlElem3 Is Nothing AndAlso Length(xmlElem3.InnerText) = 0 Then
                        data.XNodo.RemoveChild(xmlElem3)
                    End If
                End If

            ' A block opens a new element and processes every declaration whose PaginaPadre is
            ' this row's Pagina, keeping the current loop row unchanged.
            Case enumtbTipoDeclaracion.Bloque
                Dim xmlElem3 As System.Xml.XmlElement

                xmlElem3 = data.XMLDoc.CreateElement(data.dr("NombreCampo"))
                data.XNodo.AppendChild(xmlElem3)
                For Each dr As DataRow In data.Dt.Select("PaginaPadre = '" & data.dr("Pagina") & "'", "Numero, Pagina, PaginaPadre")
                    Dim dt1 As DataProcesarBucleXML = New DataProcesarBucleXML(data.XMLDoc, data.XNodo.LastChild, dr, data.Dt, data.RtReq, data.drbucle)
                    ProcessServer.ExecuteTask(Of DataProcesarBucleXML)(AddressOf ProcesarBucleXML, dt1, services)
                Next
                ' Unlike the InnerText test above, this removes the block only when it has no
                ' child nodes at all, so a block holding empty elements is kept.
                If Not data.XNodo.LastChild.HasChildNodes Then
                    data.XNodo.RemoveChild(data.XNodo.LastChild)
                End If

            Case enumtbTipoDeclaracion.Imagen

                ' What an image row writes depends on TipoDato: escaped text, a date string, an
                ' imported XML fragment or an amount.
                Select Case CType(data.dr("TipoDato"), EnumTipoCampoDeclaracion)
                    Case EnumTipoCampoDeclaracion.Cadena, EnumTipoCampoDeclaracion.EnumSimboloEspecial
                        xmlElem = data.XMLDoc.CreateElement(data.dr("NombreCampo"))
                        Dim campo As New DataTratarSimEsp(Nz(data.dr("Dato"), String.Empty), True)
                        xmlElem.InnerText = ProcessServer.ExecuteTask(Of DataTratarSimEsp, String)(AddressOf TratarSimbolosEspeciales, campo, services)
                        data.XNodo.AppendChild(xmlElem)
                    Case EnumTipoCampoDeclaracion.Fecha
                        ' Passes an explicit empty namespace URI, so the element is created
                        ' without a namespace.
                        xmlElem = data.XMLDoc.CreateElement(data.dr("NombreCampo"), "")
                        xmlElem.InnerText = CStr(Nz(data.dr("Dato"), String.Empty))
                        data.XNodo.AppendChild(xmlElem)
                    ' Bytes is converted into its own XmlDocument; only the children of that
                    ' document's first node are copied, not the node itself.
                    Case EnumTipoCampoDeclaracion.Xml
                        If Length(data.dr("Bytes")) > 0 Then
                            Dim xImportDoc As System.Xml.XmlDocument = ConvertBytesToXml(CStr(data.dr("Bytes")))
                            Dim xNodoImport As Xml.XmlNode = xImportDoc.FirstChild
                            If xNodoImport.HasChildNodes Then
                                Dim xNodeImport As Xml.XmlNode = xNodoImport.FirstChild
                                Do While Not xNodeImport Is Nothing
                                    ' ImportNode makes a deep copy owned by data.XMLDoc, which is
                                    ' needed because nodes of another document cannot be appended
                                    ' directly; the original stays in its own document.
                                    Dim xNode As Xml.XmlNode = data.XMLDoc.ImportNode(xNodeImport, True)
                                    data.XNodo.AppendChild(xNode)
                                    ' NextSibling is read from the source node, which is
                                    ' unaffected by the append, so the loop visits every sibling
                                    ' once.
                                    xNodeImport = xNodeImport.NextSibling
                                Loop
                            End If
                        End If
                    Case Else
                        xmlElem = data.XMLDoc.CreateElement(data.dr("NombreCampo"))
                        ' Any other data type writes Importe, with a null written as "0".
                        xmlElem.InnerText = CStr(Nz(data.dr("Importe"), 0))
                        data.XNodo.AppendChild(xmlElem)
                End Select

        End Select

    End Sub
#End Region

#End Region

End Class
