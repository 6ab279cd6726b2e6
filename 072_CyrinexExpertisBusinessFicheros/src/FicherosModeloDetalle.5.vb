' Builds an XML document, element by element, from a table of layout rows (data.Dt), one layout
' row (data.Dr) per call. Value rows append a single element whose text comes either from the
' current data row (data.DrBucle) or from the layout row's own Dato and Importe columns. Container
' rows query data, add one element per result row, select their child layout rows from data.Dt,
' and call this same task again for each child. Each recursive call receives the new container as
' its parent and the result row as its data row. The document, layout table, invoice filter and
' RtReq are passed down unchanged. Option Compare Text makes every string comparison here
' case-insensitive, including the field-name tests.
Option Compare Text
Imports System.Xml
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports TL = Cyrinex.Expertis.Business.BusinessEnum.enumtbTipoDeclaracion
Imports TD = Cyrinex.Expertis.Business.BusinessEnum.EnumTipoCampoDeclaracion

Partial Public Class FicherosModeloDetalle
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    ''' <summary>
    ''' Appends under data.XNodo the output of one layout row. The Tipo column decides whether this
    ''' is a value or a container, and Tipo values not handled below append nothing.
    ''' </summary>
    <Task()> Public Shared Sub ProcesarBucleXMLFacturae(ByVal data As DataProcesarBucleXMLFacturae, ByVal services As ServiceProvider)
        Select Case CType(data.Dr("Tipo"), TL)
            Case TL.Linea
                ' An element is written only when the layout row names a source column and the
                ' data row holds a non-empty value for it; otherwise nothing is appended.
                If Length(data.Dr("Expresion")) > 0 Then
                    If Length(data.DrBucle.Item(data.Dr("Expresion"))) > 0 Then
                        Dim linea As XmlElement
                        ' The element name is taken from NombreCampo and is created with no
                        ' namespace.
                        linea = data.XmlDoc.CreateNode(XmlNodeType.Element, "", data.Dr("NombreCampo"), "")
                        Select Case CType(data.Dr("TipoDato"), TD)
                            Case TD.Cadena
                                ' AndAlso means CInt only runs for TaxTypeCode, whose source value
                                ' must then be numeric. A code below 10 gets a leading zero, so 1
                                ' becomes "01"; the zero is added outside Left, so the result can
                                ' be one character longer than Longitud.
                                If data.Dr("NombreCampo") = "TaxTypeCode" AndAlso CInt(data.DrBucle.Item(data.Dr("Expresion"))) < 10 Then
                                    linea.InnerText = "0" & Left(Nz(data.DrBucle.Item(data.Dr("Expresion")), String.Empty), data.Dr("Longitud"))
                                Else
                                    linea.InnerText = Left(Nz(data.DrBucle.Item(data.Dr("Expresion")), String.Empty), data.Dr("Longitud"))
                                End If
                            Case TD.Fecha
                                Dim fecha As String
                                ' Builds the date by hand as year-month-day, padding month and day
                                ' to two digits: month 3 and day 5 give "-03-05" after the year.
                                ' The year is not padded.
                                fecha = CDate(data.DrBucle.Item(data.Dr("Expresion"))).Year & "-"
                                If CDate(data.DrBucle.Item(data.Dr("Expresion"))).Month < 10 Then
                                    fecha = fecha & "0" & CDate(data.DrBucle.Item(data.Dr("Expresion"))).Month & "-"
                                Else
                                    fecha = fecha & CDate(data.DrBucle.Item(data.Dr("Expresion"))).Month & "-"
                                End If
                                If CDate(data.DrBucle.Item(data.Dr("Expresion"))).Day < 10 Then
                                    fecha = fecha & "0" & CDate(data.DrBucle.Item(data.Dr("Expresion"))).Day
                                Else
                                    fecha = fecha & CDate(data.DrBucle.Item(data.Dr("Expresion"))).Day
                                End If
                                linea.InnerText = fecha
                            Case TD.Numerico
                                ' Decimal places depend on the element name: six for prices and
                                ' amounts, four for rates and Quantity, two otherwise.
                                Dim nDecimales As Integer = 0
                                Select Case CStr(data.Dr("NombreCampo"))
                                    Case "UnitPriceWithoutTax", "TotalCost", "GrossAmount", "DiscountAmount"
                                        nDecimales = 6
                                    Case "DiscountRate", "WithholdingRate", "Quantity"
                                        nDecimales = 4
                                    Case Else
                                        nDecimales = 2
                                End Select
                                ' Math.Round uses banker's rounding by default. The rounded number
                                ' is turned into text using the current culture, so it may contain
                                ' a comma.
                                linea.InnerText = Math.Round(Nz(data.DrBucle.Item(data.Dr("Expresion")), 0), nDecimales)
                                ' Forces a dot as the decimal separator: 12.3456 with two decimals
                                ' rounds to 12.35, may render as "12,35", and becomes "12.35".
                                linea.InnerText = Replace(linea.InnerText, ",", ".")
                        End Select
                        data.XNodo.AppendChild(linea)
                    End If
                End If
            ' These types take their value from the layout row itself rather than from the data
            ' row.
            Case TL.CampoExtra, TL.TaxableAmount, TL.ReceiverSeq
                ' An element is written when Dato has text, or when Importe is present and
                ' non-zero; a zero amount with no Dato adds nothing.
                If Length(data.Dr("Dato")) > 0 OrElse (Length(data.Dr("Importe")) > 0 AndAlso data.Dr("Importe") <> 0) Then
                    Dim linea As XmlElement
                    linea = data.XmlDoc.CreateNode(XmlNodeType.Element, "", data.Dr("NombreCampo"), "")
                    Select Case CType(data.Dr("TipoDato"), TD)
                        Case TD.Cadena
                            linea.InnerText = Left(Nz(CStr(data.Dr("Dato")), String.Empty), data.Dr("Longitud"))
                        Case TD.Fecha
                            Dim fecha As String
                            fecha = CDate(data.Dr("Dato")).Year & "-"
                            If CDate(data.Dr("Dato")).Month < 10 Then
                                fecha = fecha & "0" & CDate(data.Dr("Dato")).Month & "-"
                            Else
                                fecha = fecha & CDate(data.Dr("Dato")).Month & "-"
                            End If
                            If CDate(data.Dr("Dato")).Day < 10 Then
                                fecha = fecha & "0" & CDate(data.Dr("Dato")).Day
                            Else
                                fecha = fecha & CDate(data.Dr("Dato")).Day
                            End If
                            linea.InnerText = fecha
                        Case TD.Numerico
                            Dim nDecimales As Integer = 0
                            Select Case CStr(data.Dr("NombreCampo"))
                                Case "UnitPriceWithoutTax", "TotalCost", "GrossAmount", "DiscountAmount"
                                    nDecimales = 6
                                ' Unlike the data-row branch, Quantity and WithholdingRate fall to
                                ' two decimals here.
                                Case "DiscountRate"
                                    nDecimales = 4
                                Case Else
                                    nDecimales = 2
                            End Select
                            linea.InnerText = Math.Round(Nz(data.Dr("Importe"), 0), nDecimales)
                            linea.InnerText = Replace(linea.InnerText, ",", ".")
                    End Select
                    data.XNodo.AppendChild(linea)
                End If
            ' Container types: fetch rows, then emit one element per row with its children built
            ' recursively.
            Case TL.Selec, TL.FileReceivers, TL.InvestmentLine, TL.LegalLiteral
                Dim DtSelec As DataTable
                If data.Dr("Tipo") = TL.InvestmentLine OrElse data.Dr("Tipo") = TL.LegalLiteral Then
                    ' Expresion is expected as "Tabla(A,B)". IndexOf returns -1 when "(" is
                    ' missing, so InicioCampos is then 0. For "Tabla(A,B)" InicioCampos is 6 and
                    ' FinCampos is 9, which gives the fields "A,B" and the table "Tabla".
                    Dim InicioCampos As Integer = Nz(CStr(data.Dr("Expresion")).IndexOf("(") + 1, 0)
                    Dim FinCampos As Integer = Nz(CStr(data.Dr("Expresion")).IndexOf(")"), 0)

                    Dim Select_Tabla As String
                    Dim Select_Sql As String
                    Dim Campos As String()

                    If InicioCampos <> 0 AndAlso FinCampos <> 0 Then
                        Select_Sql = CStr(data.Dr("Expresion")).Substring(InicioCampos, FinCampos - InicioCampos)
                        Campos = Select_Sql.Split(",")
                    End If
                    If InicioCampos <> 0 AndAlso FinCampos <> 0 Then
                        ' The table or view name is the text before "("; without a field list the
                        ' whole expression is used.
                        Select_Tabla = CStr(data.Dr("Expresion")).Substring(0, InicioCampos - 1)
                    Else
                        Select_Tabla = CStr(data.Dr("Expresion"))
                    End If
                    Select Case CType(data.Dr("Tipo"), TL)
                        Case TL.InvestmentLine
                            Dim Filtro As Filter
                            Filtro = New Filter
                            ' Each listed field becomes an equality condition against the
                            ' same-named column of the current data row, so that row must contain
                            ' every listed column.
                            If Not Campos Is Nothing AndAlso Campos.Length > 0 Then
                                For Each Campo As String In Campos
                                    Filtro.Add(Trim(Campo), FilterOperator.Equal, data.DrBucle(Trim(Campo)))
                                Next
                            End If
                            ' FiltroFactura adds the invoice filter supplied by the caller.
                            If data.Dr("FiltroFactura") Then
                                Filtro.Add(data.FilFact)
                            End If
                            ' With no conditions the source is read without a filter.
                            If Filtro.Count > 0 Then
                                DtSelec = AdminData.Execute(Select_Tabla, False, AdminData.ComposeFilter(Filtro))
                            Else
                                DtSelec = AdminData.Execute(Select_Tabla, False)
                            End If
                        Case TL.LegalLiteral
                            Dim Filtro As Filter
                            Filtro = New Filter
                            If data.Dr("FiltroFactura") Then
                                Filtro.Add(data.FilFact)
                            End If
                            If Not Campos Is Nothing AndAlso Campos.Length > 0 Then
                                For Each Campo As String In Campos
                                    Filtro.Add(Trim(Campo), FilterOperator.Equal, data.DrBucle(Trim(Campo)))
                                Next
                            End If
                            ' Reads through DataEngine, falling back to the raw expression when
                            ' the part before "(" is empty.
                            DtSelec = New DataEngine().Filter(IIf(Length(Select_Tabla) > 0, Select_Tabla, data.Dr("Expresion")), Filtro)
                    End Select
                Else
                    Select Case CType(data.Dr("Tipo"), TL)
                        Case TL.Selec
                            ' Selec and FileReceivers use Expresion unchanged as the source,
                            ' filtered only by the invoice filter when FiltroFactura is set.
                            If data.Dr("FiltroFactura") Then
                                DtSelec = AdminData.Execute(data.Dr("Expresion"), False, AdminData.ComposeFilter(data.FilFact))
                            Else
                                DtSelec = AdminData.Execute(data.Dr("Expresion"), False)
                            End If
                        Case TL.FileReceivers
                            If data.Dr("FiltroFactura") Then
                                DtSelec = New DataEngine().Filter(data.Dr("Expresion"), data.FilFact)
                            Else
                                DtSelec = New DataEngine().Filter(data.Dr("Expresion"), "*", "")
                            End If
                    End Select
                End If
                ' With no result rows no element is created and no recursion happens.
                If Not DtSelec Is Nothing AndAlso DtSelec.Rows.Count > 0 Then
                    Dim DrSubBucle As DataRow
                    For Each DrSubBucle In DtSelec.Select
                        Dim NodoBucle As XmlElement
                        NodoBucle = data.XmlDoc.CreateNode(XmlNodeType.Element, "", data.Dr("NombreCampo"), "")
                        ' The container is appended before recursing, so data.XNodo.LastChild is
                        ' that container when it is passed as the children's parent.
                        data.XNodo.AppendChild(NodoBucle)
                        Dim Filtro As String
                        If data.Dr("Tipo") = TL.InvestmentLine OrElse data.Dr("Tipo") = TL.LegalLiteral Then
                            ' Children of InvestmentLine and LegalLiteral are selected in three
                            ' ways. Linea and CampoExtra rows with no ID are linked through this
                            ' row's IDSub. Nested LegalLiteral, InvestmentLine and LiteralesItems
                            ' rows are those whose ID equals this IDSub.
                            Filtro = "(Tipo = " & TL.Linea & " AND ID IS NULL"
                            ' Se filtra por el IDSub cuando se esta en una página de ProjectLine (6) que se ha volcado ya 
                            ' en el sitio que le toca. Si no se filtra por el ID es porque a veces ese IDSub se vuelca en el 
                            ' mismo código 6 aunque no cuelgue de él y se duplica.
                            Filtro = Filtro & " AND IDSub = '" & data.Dr("IDSub") & "')"

                            Filtro = Filtro & " OR (Tipo = " & TL.LegalLiteral & " and ID = '" & data.Dr("IDSub") & "')"
                            Filtro = Filtro & " OR (Tipo = " & TL.InvestmentLine & " and ID = '" & data.Dr("IDSub") & "')"
                            Filtro = Filtro & " OR (Tipo = " & TL.LiteralesItems & " and ID = '" & data.Dr("IDSub") & "')"

                            Filtro = Filtro & " OR (Tipo = " & TL.CampoExtra & " and ID IS NULL AND IDSub = '" & data.Dr("IDSub") & "')"
                        Else
                            ' Other containers take every child sharing this row's ID;
                            ' InvestmentLine and LegalLiteral children must also have PaginaPadre
                            ' equal to this row's Pagina.
                            Filtro = "(Tipo = " & TL.Linea & " OR " & _
                                    "Tipo = " & TL.Invoice & " OR " & _
                                    "(Tipo = " & TL.InvestmentLine & " AND PaginaPadre = '" & data.Dr("Pagina") & "') OR " & _
                                    "(Tipo = " & TL.LegalLiteral & " AND PaginaPadre = '" & data.Dr("Pagina") & "') OR " & _
                                    "Tipo = " & TL.CampoExtra & " OR Tipo = " & TL.ReceiverSeq & " OR Tipo = " & TL.TaxableAmount & " OR Tipo = " & TL.LiteralesItems & ") AND ID = '" & data.Dr("ID") & "'"
                        End If
                        ' Sorting by Numero, then PaginaPadre, fixes the order of the child
                        ' elements.
                        Dim DrBucles As DataRow() = data.Dt.Select(Filtro, "Numero, PaginaPadre")
                        Dim DrSubBuc As DataRow
                        For Each DrSubBuc In DrBucles
                            'Código recursivo
                            ProcessServer.ExecuteTask(Of FicherosModeloDetalle.DataProcesarBucleXMLFacturae)(AddressOf ProcesarBucleXMLFacturae, New FicherosModeloDetalle.DataProcesarBucleXMLFacturae(data.XmlDoc, data.XNodo.LastChild, DrSubBuc, data.Dt, data.RtReq, data.FilFact, DrSubBucle), services)
                        Next
                        ' Drops the container when no child produced output, so empty elements
                        ' never stay in the document.
                        If Not data.XNodo.LastChild.HasChildNodes Then
                            data.XNodo.RemoveChild(data.XNodo.LastChild)
                        End If
                    Next
                End If
            ' LiteralesItems makes one container without querying and keeps the current data row
            ' for its children.
            Case TL.LiteralesItems
                Dim NodoBucle As XmlElement
                NodoBucle = data.XmlDoc.CreateNode(XmlNodeType.Element, "", data.Dr("NombreCampo"), "")
                data.XNodo.AppendChild(NodoBucle)
                ' Children are the layout rows whose PaginaPadre is this row's Pagina, ordered by
                ' Numero, Pagina and PaginaPadre.
                Dim DrBucles As DataRow() = data.Dt.Select("PaginaPadre = '" & data.Dr("Pagina") & "'", "Numero, Pagina, PaginaPadre")
                Dim DrBucle As DataRow
                For Each DrBucle In DrBucles
                    'Código recursivo
                    ProcessServer.ExecuteTask(Of FicherosModeloDetalle.DataProcesarBucleXMLFacturae)(AddressOf ProcesarBucleXMLFacturae, New FicherosModeloDetalle.DataProcesarBucleXMLFacturae(data.XmlDoc, data.XNodo.LastChild, DrBucle, data.Dt, data.RtReq, data.FilFact, data.DrBucle), services)
                Next
                ' As with the other containers, an element left empty after recursion is removed.
                If Not data.XNodo.LastChild.HasChildNodes Then
                    data.XNodo.RemoveChild(data.XNodo.LastChild)
                End If
        End Select
    End Sub

End Class
