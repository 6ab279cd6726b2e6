' Builds a file model's detail rows from an XSD schema, and turns a stored model into a SQL
' script. GenerarPlantillaXML writes a sample XML document for the schema to a temporary file and
' reloads it. It hands the root element to AddXmlElement, which walks the tree depth-first, one
' row per element, into a single shared DataTable, numbering rows and building dotted page paths.
' The old rows for the file type are deleted and the new table saved. GenerateScripts chains
' ActualizarRegistros, InsertarRegistros and TratarColumna into one script. Option Compare Text
' makes every string "=" below case-insensitive.
Option Compare Text

#Region "Importaciones"
Imports System.IO
Imports System.Xml
Imports System.Xml.Schema
Imports System.Xml.Serialization
Imports System.Text
Imports Microsoft.VisualBasic
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum

#End Region
Partial Public Class XSDToXML

#Region "Estructuras"

    ''' <summary>
    ''' Input for GenerarPlantillaXML. FileTempXML is a folder that is joined to IDFichero with no
    ''' separator added, so it must end in a path separator: "C:\Temp\" and "M01" give RutaFichero
    ''' "C:\Temp\M01".
    ''' </summary>
    <Serializable()> _
    Public Class DataGenPlanXML

        Public FileTempXML As String
        Public FileXSD As String
        Public IDFichero As String
        ' Path del archivo xml
        Public RutaFichero As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal FileTempXML As String, ByVal FileXSD As String, ByVal IDFichero As String)
            Me.FileTempXML = FileTempXML
            Me.FileXSD = FileXSD
            Me.IDFichero = IDFichero
            Me.RutaFichero = Me.FileTempXML & IDFichero
        End Sub

    End Class

    ''' <summary>
    ''' State passed down each level of AddXmlElement. DtElem is the one table that every level
    ''' appends to, and DtFichero holds the previous rows whose settings are carried over. Pagina is
    ''' this element's dotted path, PaginaPadre the parent's path, and Secuencia the Numero given to
    ''' this element.
    ''' </summary>
    <Serializable()> _
    Public Class DataAddXmlElem

        Public XmlElem As XmlElement
        Public DtElem As DataTable
        Public DtFichero As DataTable
        Public IDFichero As String
        Public Secuencia As Integer = 10
        ' Path del archivo xml que genera programador
        Public RutaFichero As String = String.Empty
        Public Pagina As String
        Public PaginaPadre As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal XmlElem As XmlElement, ByVal DtElem As DataTable, ByVal DtFichero As DataTable, ByVal IDFichero As String, Optional ByVal Pagina As String = "", Optional ByVal PaginaPadre As String = "", Optional ByVal Secuencia As Integer = 10, Optional ByVal RutaFichero As String = "")
            Me.XmlElem = XmlElem
            Me.DtElem = DtElem
            Me.DtFichero = DtFichero
            Me.IDFichero = IDFichero
            Me.Secuencia = Secuencia
            Me.RutaFichero = RutaFichero
            Me.Pagina = Pagina
            Me.PaginaPadre = PaginaPadre
        End Sub

    End Class

    ''' <summary>
    ''' Result of AddXmlElement: the shared table plus the last Numero used in the subtree, so the
    ''' caller can keep numbering after it.
    ''' </summary>
    <Serializable()> _
    Public Class DataReturnXmlElem

        Public DtElem As DataTable
        Public Secuencia As Integer = 10

        Public Sub New()
        End Sub

        Public Sub New(ByVal DtElem As DataTable, ByVal Secuencia As Integer)
            Me.DtElem = DtElem
            Me.Secuencia = Secuencia
        End Sub

    End Class

    ''' <summary>
    ''' Pairs a model identifier with the business object whose table is scripted.
    ''' </summary>
    Public Class DataTratarRegistros
        Public IDModelo As String
        Public Entidad As BusinessHelper
        Public Sub New(ByVal IDModelo As String, ByVal Entidad As BusinessHelper)
            Me.IDModelo = IDModelo
            Me.Entidad = Entidad
        End Sub
    End Class

    ''' <summary>
    ''' A column and the row to read it from, for TratarColumna.
    ''' </summary>
    Public Class DataTratarColumna
        Public columna As DataColumn
        Public registro As DataRow
        Public Sub New(ByVal columna As DataColumn, ByVal registro As DataRow)
            Me.columna = columna
            Me.registro = registro
        End Sub
    End Class

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Returns True on success; any exception is caught, the temporary file removed if present, and
    ''' False returned.
    ''' </summary>
    <Task()> _
    Public Shared Function GenerarPlantillaXML(ByVal data As DataGenPlanXML, ByVal services As ServiceProvider) As Boolean

        Dim estado As Boolean = True

        Try

            If Not Directory.Exists(data.FileTempXML) Then
                Directory.CreateDirectory(data.FileTempXML)
            End If

            ' Overwrites the caller's FileTempXML with the full file path, e.g. "C:\Temp\M01.xml",
            ' so the object no longer holds the folder afterwards.
            data.FileTempXML = data.FileTempXML & data.IDFichero & ".xml"

            ' Si existe lo borramos
            If File.Exists(data.FileTempXML) Then
                File.Delete(data.FileTempXML)
            End If

            ' No encoding is passed, so the writer uses its default encoding.
            Dim writer As New XmlTextWriter(data.FileTempXML, Nothing)
            writer.Formatting = Formatting.Indented
            ' The root element is named after IDFichero in the tempuri namespace, so the schema
            ' must declare a matching root element.
            Dim rootQName As New XmlQualifiedName(data.IDFichero, "http://tempuri.org")
            Dim generator As New XMLGenerator.XmlSampleGenerator(data.FileXSD, rootQName)
            generator.MaxThreshold = 1
            generator.WriteXml(writer)
            ' The writer is closed before loading so the file is complete and no longer held open.
            writer.Close()

            Dim xmlDoc As New XmlDocument
            ' With no resolver, loading does not fetch external resources referenced by the
            ' document.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(data.FileTempXML)

            Dim objFicherosModeloDetalle As New FicherosModeloDetalle
            ' The existing rows are read before anything is deleted, so AddXmlElement can copy
            ' their settings onto matching new rows.
            Dim dtFichero As DataTable = objFicherosModeloDetalle.Filter(New FilterItem("IDTipoFichero", FilterOperator.Equal, data.IDFichero))

            ' Insertamos los registros a la nueva DataTable
            Dim DataToAdd As New DataAddXmlElem(xmlDoc.DocumentElement, objFicherosModeloDetalle.AddNew, dtFichero, data.IDFichero, "1", "0", 10, data.RutaFichero)
            ' The root starts with Pagina "1", PaginaPadre "0" and Numero 10. AddXmlElement relies
            ' on that pair to mark it as the page row. AddNew supplies the table the new rows are
            ' appended to.
            Dim rAddElement As DataReturnXmlElem = ProcessServer.ExecuteTask(Of DataAddXmlElem, DataReturnXmlElem)(AddressOf AddXmlElement, DataToAdd, services)

            ' borramos los registros de la base de datos
            If Not dtFichero Is Nothing AndAlso dtFichero.Rows.Count > 0 Then
                ' Old rows are removed only after the new set is built in memory, and before it is
                ' saved.
                objFicherosModeloDetalle.Delete(dtFichero)
            End If

            ' Insertamos los nuevos registros
            BusinessHelper.UpdateTable(rAddElement.DtElem)

            ' The temporary XML is only needed to drive the walk, so it is removed on success too.
            File.Delete(data.FileTempXML)

        Catch ex As Exception

            If File.Exists(data.FileTempXML) Then
                File.Delete(data.FileTempXML)
            End If
            Return False

        End Try

        Return estado

    End Function

    ''' <summary>
    ''' Genera el contenido del xml en las datatables
    ''' </summary>
    <Task()> _
    Public Shared Function AddXmlElement(ByVal data As DataAddXmlElem, ByVal services As ServiceProvider) As DataReturnXmlElem

        ' Copiamos los datos hacia la DataTables
        Dim rowItem As DataRow
        ' One row per element, with fixed defaults. NombreCampo takes the element's qualified
        ' name, prefix included.
        rowItem = data.DtElem.NewRow
        rowItem.Item("IDTipoFichero") = data.IDFichero
        rowItem.Item("NombreCampo") = data.XmlElem.Name
        rowItem.Item("Descripcion") = "Nodo: " & data.XmlElem.Name
        rowItem.Item("Numero") = data.Secuencia
        rowItem.Item("Pagina") = data.Pagina
        rowItem.Item("PaginaPadre") = data.PaginaPadre
        rowItem.Item("Longitud") = 0
        rowItem.Item("TipoSalida") = enumTipoSalidaFicheroDeclaracion.XML
        rowItem.Item("GenerarFichero") = True
        rowItem.Item("Impresion") = False
        rowItem.Item("FiltroFactura") = False
        rowItem.Item("FiltroPeriodo") = False
        rowItem.Item("Posicion") = 0
        rowItem.Item("OcultarConNulos") = False

        ' Cargamos los datos adicionales para el xml
        Dim filter As New Filter
        filter.Add("Pagina", FilterOperator.Equal, data.Pagina)
        filter.Add("PaginaPadre", FilterOperator.Equal, data.PaginaPadre)
        filter.Add("Numero", FilterOperator.Equal, data.Secuencia)

        ' A previous row matches on Pagina, PaginaPadre and Numero, and the first match wins.
        ' Numbering follows element order, so an unchanged schema gives the same keys and keeps
        ' earlier settings. If elements are reordered, settings follow the position, not the
        ' element.
        Dim rows As DataRow() = data.DtFichero.Select(filter.Compose(New AdoFilterComposer))
        If rows.Length > 0 Then
            rowItem.Item("TipoDato") = rows(0).Item("TipoDato")
            rowItem.Item("PaginaActiva") = rows(0).Item("PaginaActiva")
            rowItem.Item("RutaFichero") = rows(0).Item("RutaFichero")
            ' ID and IDSub are copied only when Length reports a value. Otherwise the new row
            ' keeps its default.
            If Length(rows(0).Item("ID")) > 0 Then
                rowItem.Item("ID") = rows(0).Item("ID")
            End If
            If Length(rows(0).Item("IDSub")) > 0 Then
                rowItem.Item("IDSub") = rows(0).Item("IDSub")
            End If
        Else
            ' Elements with no earlier row get TipoDato Nulo, are active, and take the RutaFichero
            ' passed down from GenerarPlantillaXML.
            rowItem.Item("TipoDato") = enumTipoCampoDeclaracion.Nulo
            rowItem.Item("PaginaActiva") = True
            rowItem.Item("RutaFichero") = data.RutaFichero
        End If

        ' Cargamos los atributos para el xml
        If data.XmlElem.HasChildNodes Then
            ' The root is the page (17). An element whose only child is text is content, and one
            ' with element children is a table. Example: <a>x</a> gives Contenido, <a><b/></a>
            ' gives Tabla.
            If rowItem.Item("Pagina") = "1" AndAlso rowItem.Item("PaginaPadre") = "0" Then
                rowItem.Item("Tipo") = 17 ' Página
            ElseIf data.XmlElem.ChildNodes.Count = 1 AndAlso data.XmlElem.ChildNodes(0).NodeType = XmlNodeType.Text Then
                rowItem.Item("Tipo") = enumtbTipoDeclaracion.Contenido
            Else
                rowItem.Item("Tipo") = enumtbTipoDeclaracion.Tabla
            End If
        Else
            ' An element with no children at all is content.
            rowItem.Item("Tipo") = enumtbTipoDeclaracion.Contenido
        End If
        ' Attribute names are joined with "|". Attributes a and b give CampoAtributoXML "a|b" and
        ' ValorAtributoXML "@a|@b". Only content rows are switched to the attribute variant; page
        ' and table rows keep their Tipo.
        If data.XmlElem.HasAttributes Then
            For Each atributo As XmlAttribute In data.XmlElem.Attributes
                If Length(rowItem.Item("CampoAtributoXML")) > 0 Then
                    rowItem("CampoAtributoXML") &= "|" & atributo.Name
                    rowItem("ValorAtributoXML") &= "|@" & atributo.Name
                Else
                    rowItem.Item("CampoAtributoXML") = atributo.Name
                    rowItem.Item("ValorAtributoXML") = "@" & atributo.Name
                End If
            Next
            If rowItem.Item("Tipo") = enumtbTipoDeclaracion.Contenido Then
                rowItem.Item("Tipo") = enumtbTipoDeclaracion.ContenidoXMLAtributo
            End If
        End If
        ' The row is added before the children are visited, so each parent precedes its
        ' descendants in the table.
        data.DtElem.Rows.Add(rowItem)

        Dim rAddElement As New DataReturnXmlElem
        ' Numbering resumes from this element's own Numero.
        rAddElement.Secuencia = data.Secuencia

        rAddElement.DtElem = data.DtElem
        ' Recorremos todos los nodos hijos de forma recursiva
        Dim num As Integer = 1
        ' Text nodes are skipped, both for numbering and for path indexes. Each child gets the
        ' last Numero used so far plus 10, so numbers rise by 10 across the whole tree in document
        ' order. Example: root 10, its first child 20, that child's child 30, the root's second
        ' child 40. Paths run "1", "1.1", "1.1.1", "1.2", each child's PaginaPadre being its
        ' parent's Pagina.
        For Each xmlNodo As XmlNode In data.XmlElem.ChildNodes
            If Not TypeOf xmlNodo Is XmlText Then
                rAddElement.Secuencia += 10
                Dim DataToAdd As New DataAddXmlElem(xmlNodo, data.DtElem, data.DtFichero, data.IDFichero, data.Pagina & "." & num, data.Pagina, rAddElement.Secuencia, data.RutaFichero)
                ' Replacing rAddElement with the child's result carries forward the last Numero
                ' used inside that child's subtree. DtElem stays the same shared table.
                rAddElement = ProcessServer.ExecuteTask(Of DataAddXmlElem, DataReturnXmlElem)(AddressOf AddXmlElement, DataToAdd, services)
                num += 1
            End If
        Next

        Return rAddElement

    End Function

    <Task()> _
    Public Shared Function GenerateScripts(ByVal idModelo As String, ByVal services As ServiceProvider) As String
        Dim strScript As String = String.Empty

        If Length(idModelo) > 0 Then

            Dim sb As New StringBuilder
            sb.AppendLine("/********************************************************************")
            sb.AppendLine("***************SCRIPT MODELO: " & idModelo & "****************")
            sb.AppendLine("********************************************************************/")
            sb.AppendLine()

            Dim objFicherosModelo As BusinessHelper = BusinessHelper.CreateBusinessObject(GetType(Cyrinex.Expertis.Business.Ficheros.FicherosModelo).Name)
            Dim data As New DataTratarRegistros(idModelo, objFicherosModelo)
            Dim scriptContent As String = ProcessServer.ExecuteTask(Of DataTratarRegistros, String)(AddressOf ActualizarRegistros, data, services)
            sb.Append(scriptContent)
            ' This ELSE pairs with the IF EXISTS that opens ActualizarRegistros' output.
            ' InsertarRegistros indents model-table inserts by four spaces to sit under it.
            sb.AppendLine("ELSE")

            scriptContent = ProcessServer.ExecuteTask(Of DataTratarRegistros, String)(AddressOf InsertarRegistros, data, services)
            sb.AppendLine(scriptContent)

            Dim objFicherosModeloDetalle As BusinessHelper = BusinessHelper.CreateBusinessObject(GetType(Cyrinex.Expertis.Business.Ficheros.FicherosModeloDetalle).Name)
            sb.AppendLine()
            sb.AppendLine("IF EXISTS")
            sb.AppendLine("(")
            sb.AppendLine(Space(4) & "SELECT ''")
            sb.AppendLine(Space(4) & "FROM sys.objects")
            ' The DELETE only runs if the detail table exists in the target database.
            sb.AppendLine(Space(4) & "WHERE object_id = OBJECT_ID(N'" & objFicherosModeloDetalle.Table & "')")
            sb.AppendLine(")")
            sb.AppendLine(Space(4) & "DELETE FROM " & objFicherosModeloDetalle.Table)
            sb.AppendLine(Space(4) & "WHERE IDTipoFichero = " & Quoted(idModelo))
            sb.AppendLine("GO")
            sb.AppendLine()

            ' Detail rows are inserted after the DELETE. InsertarRegistros filters them by
            ' IDTipoFichero because this entity is not the model entity.
            data = New DataTratarRegistros(idModelo, objFicherosModeloDetalle)
            scriptContent = ProcessServer.ExecuteTask(Of DataTratarRegistros, String)(AddressOf InsertarRegistros, data, services)
            sb.AppendLine(scriptContent)
            strScript = sb.ToString
        End If

        Return strScript
    End Function


    ''' <summary>
    ''' Genera una consulta UPDATE con todos los campos de la tabla, para el elemento que tenga IDModelo = data.IDModelo
    ''' </summary>
    <Task()> _
    Public Shared Function ActualizarRegistros(ByVal data As DataTratarRegistros, ByVal services As ServiceProvider) As String
        ' Emits one IF EXISTS header using the IDModelo filter, then one UPDATE per matching row.
        ' Each UPDATE sets every column except IDModelo and the audit columns, with values
        ' formatted by TratarColumna.
        Dim strScript As New System.Text.StringBuilder

        Dim dtRows As DataTable
        Dim Filters As New Filter
        Filters.Add("IDModelo", FilterOperator.Equal, data.IDModelo, FilterType.String)

        strScript.AppendLine("IF EXISTS")
        strScript.AppendLine("(")
        strScript.AppendLine(Space(4) & "SELECT ''")
        strScript.AppendLine(Space(4) & "FROM " & data.Entidad.Table)
        strScript.AppendLine(Space(4) & "WHERE " & AdminData.ComposeFilter(Filters))
        strScript.AppendLine(")")

        ' The rows are read with the same filter that the IF EXISTS clause tests.
        dtRows = data.Entidad.Filter(Filters)

        For Each row As DataRow In dtRows.Rows
            strScript.AppendLine(Space(4) & "UPDATE " & data.Entidad.Table)
            strScript.AppendLine(Space(6) & "SET")
            ' The comma goes before each scripted column but the first, so none follows the last one.
            Dim separador As String = String.Empty
            For Each col As DataColumn In dtRows.Columns
                'Filtro de columnas a tratar no incluidas. En este caso todas excepto los campos de auditoria y el campo IDModelo
                If Not col.ColumnName = "IDModelo" And
                      Not col.ColumnName = "FechaCreacionAudi" And
                      Not col.ColumnName = "FechaModificacionAudi" And
                      Not col.ColumnName = "UsuarioAudi" Then
                    strScript.Append(separador & Space(10) & col.ColumnName)
                    strScript.Append(" = ")
                    'Obtenemos el valor formateado del campo
                    Dim datacol As New DataTratarColumna(col, row)
                    strScript.Append(ProcessServer.ExecuteTask(Of DataTratarColumna, String)(AddressOf TratarColumna, datacol, services))
                    ' The separator starts with a comma and a line break, so each assignment after
                    ' the first begins on its own line.
                    separador = "," & Environment.NewLine
                End If
            Next
            strScript.AppendLine()
            ' Apostrophes are doubled to keep the literal valid: O'X becomes 'O''X'.
            strScript.AppendLine(Space(4) & "WHERE IDModelo = '" & Replace(data.IDModelo, "'", "''") & "'")
        Next

        Return strScript.ToString

    End Function
    ''' <summary>
    ''' Genera una consulta de INSERT con todos los campos de la tabla, para el objeto que tenga
    ''' IDModelo o IDTipoFichero = data.IDModelo
    ''' </summary>
    <Task()> _
    Public Shared Function InsertarRegistros(ByVal data As DataTratarRegistros, ByVal services As ServiceProvider) As String
        ' Picks the filter column by entity: IDModelo for the model entity, IDTipoFichero for any
        ' other. Then it writes one INSERT with an explicit column list and a VALUES list per
        ' matching row.
        Dim strScript As New System.Text.StringBuilder

        Dim dtRows As DataTable
        Dim Filters As New Filter

        'Comprobación de qué tabla tratamos
        If data.Entidad.Entity = GetType(Cyrinex.Expertis.Business.Ficheros.FicherosModelo).Name Then
            Filters.Add("IDModelo", FilterOperator.Equal, data.IDModelo, FilterType.String)
        Else
            Filters.Add("IDTipoFichero", FilterOperator.Equal, data.IDModelo, FilterType.String)
        End If
        dtRows = data.Entidad.Filter(Filters)

        For Each row As DataRow In dtRows.Rows

            If data.Entidad.Entity = GetType(Cyrinex.Expertis.Business.Ficheros.FicherosModelo).Name Then
                strScript.Append(Space(4) & "INSERT INTO " & data.Entidad.Table)
            Else
                strScript.Append("INSERT INTO " & data.Entidad.Table)
            End If

            strScript.Append("(")

            ' The comma goes before each scripted column but the first, so none follows the last one.
            Dim separador As String = String.Empty
            ' The column list and the VALUES loop below both walk dtRows.Columns in the same order
            ' and skip the same audit columns. That keeps each name aligned with its value, so any
            ' change to one exclusion list must be made to the other.
            For Each col As DataColumn In dtRows.Columns
                If dtRows.TableName.Equals("FicherosModeloDetalle") Then
                    'Filtro de columnas a tratar no incluidas. En este caso todas excepto las de auditoria
                    If Not col.ColumnName = "FechaCreacionAudi" And
                      Not col.ColumnName = "FechaModificacionAudi" And
                      Not col.ColumnName = "UsuarioAudi" Then
                        strScript.Append(separador & col.ColumnName)
                        separador = ", "
                    End If
                Else
                    'Filtro de columnas a tratar no incluidas. En este caso todas excepto las de auditoria
                    If Not col.ColumnName = "FechaCreacionAudi" And
                      Not col.ColumnName = "FechaModificacionAudi" And
                      Not col.ColumnName = "UsuarioAudi" Then
                        strScript.Append(separador & col.ColumnName)
                        separador = ", "
                    End If
                End If
            Next

            strScript.Append(")")
            strScript.AppendLine()

            If data.Entidad.Entity = GetType(Cyrinex.Expertis.Business.Ficheros.FicherosModelo).Name Then
                strScript.Append(Space(4) & "VALUES (")
            Else
                strScript.Append("VALUES (")
            End If

            separador = String.Empty
            ' The separator is reset so the VALUES list does not start with a comma.
            For Each col As DataColumn In dtRows.Columns
                'Filtro de columnas a tratar no incluidas. En este caso todas excepto las de auditoria
                If Not col.ColumnName = "FechaCreacionAudi" And
                   Not col.ColumnName = "FechaModificacionAudi" And
                   Not col.ColumnName = "UsuarioAudi" Then
                    'Obtenemos el valor formateado del campo
                    Dim datacol As New DataTratarColumna(col, row)
                    strScript.Append(separador & ProcessServer.ExecuteTask(Of DataTratarColumna, String)(AddressOf TratarColumna, datacol, services))
                    separador = ", "
                End If
            Next

            strScript.AppendLine(")")
            ' Each INSERT is followed by GO, so every row ends its own batch.
            strScript.AppendLine("GO")
        Next

        Return strScript.ToString

    End Function

    ''' <summary>
    ''' Devuelve el valor de la columna en formato SQL
    ''' </summary>
    <Task()> _
    Public Shared Function TratarColumna(ByVal data As DataTratarColumna, ByVal services As ServiceProvider) As String
        ' For each supported type, a non-empty value becomes a SQL literal. An empty value becomes
        ' NULL if the column allows DBNull, else a default. Any other data type returns an empty
        ' string.
        Dim strScript As New System.Text.StringBuilder                   'Valor de columna formateado

        If data.columna.DataType Is GetType(String) Then
            If Length(data.registro(data.columna.ColumnName)) > 0 Then
                ' Quoted, with apostrophes doubled: O'Brien gives 'O''Brien'.
                strScript.Append("'" & Replace(CStr(data.registro(data.columna.ColumnName)), "'", "''") & "'")
            ElseIf data.columna.AllowDBNull Then
                strScript.Append("NULL")
            Else
                strScript.Append("''")
            End If
        ElseIf data.columna.DataType Is GetType(Boolean) Then
            If Length(data.registro(data.columna.ColumnName)) > 0 Then
                ' CInt(True) is -1 in Visual Basic, so Math.Abs yields 1 for True and 0 for False.
                strScript.Append(Math.Abs(CInt(data.registro(data.columna.ColumnName))))
            ElseIf data.columna.AllowDBNull Then
                strScript.Append("NULL")
            Else
                strScript.Append("0")
            End If
        ElseIf data.columna.DataType Is GetType(Date) Then
            If Length(data.registro(data.columna.ColumnName)) > 0 Then
                ' The value is converted to UTC and turned into text by the default conversion, so
                ' its format follows the current culture settings.
                strScript.Append("'" & CDate(data.registro(data.columna.ColumnName)).ToUniversalTime & "'")
            ElseIf data.columna.AllowDBNull Then
                strScript.Append("NULL")
            Else
                ' Non-nullable dates fall back to the earliest Date value, converted the same way.
                strScript.Append("'" & Date.MinValue.ToUniversalTime & "'")
            End If
        ElseIf data.columna.DataType Is GetType(Integer) Then
            If Length(data.registro(data.columna.ColumnName)) > 0 Then
                strScript.Append(CInt(data.registro(data.columna.ColumnName)))
            ElseIf data.columna.AllowDBNull Then
                strScript.Append("NULL")
            Else
                strScript.Append("0")
            End If
        ElseIf data.columna.DataType Is GetType(Double) Then
            If Length(data.registro(data.columna.ColumnName)) > 0 Then
                ' The text form may use a comma as decimal mark in some cultures, so commas are
                ' replaced: "3,5" gives 3.5.
                strScript.Append(Replace(data.registro(data.columna.ColumnName), ",", "."))
            ElseIf data.columna.AllowDBNull Then
                strScript.Append("NULL")
            Else
                strScript.Append("0")
            End If
        ElseIf data.columna.DataType Is GetType(Decimal) Then
            If Length(data.registro(data.columna.ColumnName)) > 0 Then
                strScript.Append(Replace(data.registro(data.columna.ColumnName), ",", "."))
            ElseIf data.columna.AllowDBNull Then
                strScript.Append("NULL")
            Else
                strScript.Append("0")
            End If
        ElseIf data.columna.DataType Is GetType(Byte()) Then
            ' Binary content is never scripted; only NULL or 0 is written.
            If data.columna.AllowDBNull Then
                strScript.Append("NULL")
            Else
                strScript.Append("0")
            End If
        End If

        Return strScript.ToString

    End Function
#End Region

End Class
