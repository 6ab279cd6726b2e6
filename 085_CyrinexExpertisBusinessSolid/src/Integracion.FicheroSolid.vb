Imports System.Globalization
Imports System.Xml
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.GD

''' <summary>
''' The Solid integration (128's LeerFicheroSolid and ExportarFicheroSolid): a Solid (CAD) XML file
''' read into items, their structures, characteristics, characteristic values and documents, which
''' are then created; and an item's structure written back as such a file. The file's names are the
''' Solid fields of the equivalences (tbSldEquivalencias, by element type enumSLDTipoElementoXML):
''' - an element that carries, as attribute or child element, the Solid field of the item's code
'''   (type Articulo, Expertis field IDArticulo) is an item; its other item fields are read from it
'''   the same way, and an item inside another one is a component of that item's structure, whose
'''   structure fields (type Estructura, e.g. Cantidad) are read from the component's element;
''' - an element named by the Solid field of a characteristic, characteristic value or document
'''   equivalence gives one row of that type (the values and documents of the item it stands in):
'''   its attributes SolidFieldAttr give the fields ExpertisFieldAttr (both lists separated by ";"
'''   or ","), and with no attributes given its text gives the ExpertisField.
''' The first item of the file is its root item.
''' </summary>
Public Class Integracion

    Private Const cnArticulo As Integer = 0
    Private Const cnEstructura As Integer = 1
    Private Const cnCaracteristica As Integer = 2
    Private Const cnCaracteristicaValor As Integer = 3
    Private Const cnDocumento As Integer = 4
    Private Const cnEntidadArticulo As String = "Articulo"
    Private Const cnElementoArticulo As String = "Articulo"

    ''' <summary>What a Solid file holds (CrearArticulosEstructurasXML), and the errors met reading it.</summary>
    <Serializable()> Public Class DataFicheroSolid
        Public Log As New LogProcess
        Public Articulos As DataTable
        Public ArticuloEstructura As DataTable
        Public Caracteristicas As DataTable
        Public ArticuloCaracteristicaValor As DataTable
        Public ArticuloDocumento As DataTable
        Public IDArticuloRaiz As String
    End Class

    ''' <summary>The rows read from a Solid file that CrearArticulosEstructuras creates.</summary>
    <Serializable()> Public Class DataCrearArticulos
        Public Articulos As DataTable
        Public ArticuloEstructura As DataTable
        Public Caracteristicas As DataTable
        Public ArticuloCaracteristicaValor As DataTable
        Public ArticuloDocumento As DataTable

        Public Sub New(ByVal Articulos As DataTable, ByVal ArticuloEstructura As DataTable, ByVal Caracteristicas As DataTable, ByVal ArticuloCaracteristicaValor As DataTable, ByVal ArticuloDocumento As DataTable)
            Me.Articulos = Articulos
            Me.ArticuloEstructura = ArticuloEstructura
            Me.Caracteristicas = Caracteristicas
            Me.ArticuloCaracteristicaValor = ArticuloCaracteristicaValor
            Me.ArticuloDocumento = ArticuloDocumento
        End Sub
    End Class

    ''' <summary>An item's Solid file (GenerarFicheroXML): the XmlDocument serialized, or the errors met.</summary>
    <Serializable()> Public Class DataResultGenerarFicheroXML
        Public xml As String
        Public log As New LogProcess
    End Class

    ''' <summary>One equivalence: the Solid field and its attributes, and the program's fields they give.</summary>
    Private Class Equivalencia
        Public Tipo As Integer
        Public SolidField As String
        Public ExpertisField As String
        Public SolidAttr() As String
        Public ExpertisAttr() As String
    End Class

#Region " Lectura "

    ''' <summary>Reads a Solid file (the XML document as text) into its tables, through the equivalences.</summary>
    <Task()> Public Shared Function CrearArticulosEstructurasXML(ByVal data As String, ByVal services As ServiceProvider) As DataFicheroSolid
        Dim result As New DataFicheroSolid
        Dim equivalencias As List(Of Equivalencia) = LeerEquivalencias()
        Dim clave As Equivalencia = equivalencias.FirstOrDefault(Function(e) e.Tipo = cnArticulo AndAlso e.SolidAttr Is Nothing AndAlso String.Equals(e.ExpertisField, "IDArticulo", StringComparison.OrdinalIgnoreCase))
        result.Articulos = Tabla("Articulos", equivalencias, cnArticulo, "IDArticulo")
        result.ArticuloEstructura = Tabla("ArticuloEstructura", equivalencias, cnEstructura, "IDArticulo", "IDComponente")
        result.Caracteristicas = Tabla("Caracteristicas", equivalencias, cnCaracteristica)
        result.ArticuloCaracteristicaValor = Tabla("ArticuloCaracteristicaValor", equivalencias, cnCaracteristicaValor, "IDArticulo")
        result.ArticuloDocumento = Tabla("ArticuloDocumento", equivalencias, cnDocumento, "IDArticulo")
        If clave Is Nothing Then
            result.Log.AddError(String.Empty, "No se ha indicado la equivalencia Solid del código del Artículo (IDArticulo).")
            Return result
        End If

        Dim doc As New XmlDocument
        doc.XmlResolver = Nothing
        Try
            doc.LoadXml(data)
        Catch ex As XmlException
            result.Log.AddError(String.Empty, ex.Message)
            Return result
        End Try
        LeerElemento(doc.DocumentElement, String.Empty, clave, equivalencias, result)
        Return result
    End Function

    Private Shared Sub LeerElemento(ByVal elemento As XmlElement, ByVal idArticuloPadre As String, ByVal clave As Equivalencia, ByVal equivalencias As List(Of Equivalencia), ByVal result As DataFicheroSolid)
        Dim idArticulo As String = idArticuloPadre
        Dim codigo As String = Valor(elemento, clave.SolidField)
        If codigo IsNot Nothing Then
            idArticulo = codigo.Trim
            If idArticulo.Length = 0 Then
                result.Log.AddError(elemento.Name, String.Format("El elemento {0} no tiene código de Artículo ({1}).", elemento.Name, clave.SolidField))
                Return
            End If
            If Length(result.IDArticuloRaiz) = 0 Then result.IDArticuloRaiz = idArticulo
            If result.Articulos.Rows.Find(idArticulo) Is Nothing Then
                Dim dr As DataRow = result.Articulos.NewRow
                LeerCampos(elemento, equivalencias, cnArticulo, dr)
                dr("IDArticulo") = idArticulo
                result.Articulos.Rows.Add(dr)
            End If
            If Length(idArticuloPadre) > 0 Then
                If result.ArticuloEstructura.Rows.Find(New Object() {idArticuloPadre, idArticulo}) Is Nothing Then
                    Dim dr As DataRow = result.ArticuloEstructura.NewRow
                    LeerCampos(elemento, equivalencias, cnEstructura, dr)
                    dr("IDArticulo") = idArticuloPadre
                    dr("IDComponente") = idArticulo
                    result.ArticuloEstructura.Rows.Add(dr)
                Else
                    result.Log.AddError(idArticulo, String.Format("El componente {0} está repetido en la estructura del Artículo {1}.", idArticulo, idArticuloPadre))
                End If
            End If
        Else
            For Each eq As Equivalencia In equivalencias
                If eq.Tipo < cnCaracteristica OrElse eq.SolidField <> elemento.Name Then Continue For
                Dim dt As DataTable
                Select Case eq.Tipo
                    Case cnCaracteristica : dt = result.Caracteristicas
                    Case cnCaracteristicaValor : dt = result.ArticuloCaracteristicaValor
                    Case Else : dt = result.ArticuloDocumento
                End Select
                If eq.Tipo <> cnCaracteristica AndAlso Length(idArticulo) = 0 Then
                    result.Log.AddError(elemento.Name, String.Format("El elemento {0} no está dentro de un Artículo.", elemento.Name))
                    Continue For
                End If
                Dim dr As DataRow = dt.NewRow
                If eq.SolidAttr Is Nothing Then
                    dr(eq.ExpertisField) = elemento.InnerText
                Else
                    For i As Integer = 0 To eq.SolidAttr.Length - 1
                        If elemento.HasAttribute(eq.SolidAttr(i)) Then dr(eq.ExpertisAttr(i)) = elemento.GetAttribute(eq.SolidAttr(i))
                    Next
                End If
                If eq.Tipo <> cnCaracteristica Then dr("IDArticulo") = idArticulo
                dt.Rows.Add(dr)
            Next
        End If
        For Each hijo As XmlNode In elemento.ChildNodes
            If hijo.NodeType = XmlNodeType.Element Then LeerElemento(DirectCast(hijo, XmlElement), idArticulo, clave, equivalencias, result)
        Next
    End Sub

    ''' <summary>The fields of one type whose Solid field the element carries, as attribute or child element.</summary>
    Private Shared Sub LeerCampos(ByVal elemento As XmlElement, ByVal equivalencias As List(Of Equivalencia), ByVal tipo As Integer, ByVal dr As DataRow)
        For Each eq As Equivalencia In equivalencias
            If eq.Tipo <> tipo OrElse eq.SolidAttr IsNot Nothing Then Continue For
            Dim v As String = Valor(elemento, eq.SolidField)
            If v IsNot Nothing Then dr(eq.ExpertisField) = v
        Next
    End Sub

    Private Shared Function Valor(ByVal elemento As XmlElement, ByVal campo As String) As String
        If elemento.HasAttribute(campo) Then Return elemento.GetAttribute(campo)
        For Each hijo As XmlNode In elemento.ChildNodes
            If hijo.NodeType = XmlNodeType.Element AndAlso hijo.Name = campo Then Return hijo.InnerText
        Next
        Return Nothing
    End Function

    Private Shared Function LeerEquivalencias() As List(Of Equivalencia)
        Dim lista As New List(Of Equivalencia)
        For Each dr As DataRow In New SldEquivalencias().Filter(CType(Nothing, IFilter)).Rows
            Dim eq As New Equivalencia
            eq.Tipo = CInt(Nz(dr("TipoElementoXML"), -1))
            eq.SolidField = CStr(Nz(dr("SolidField"), String.Empty))
            eq.ExpertisField = CStr(Nz(dr("ExpertisField"), String.Empty))
            If Length(dr("SolidFieldAttr")) > 0 Then
                eq.SolidAttr = Partes(dr("SolidFieldAttr"))
                eq.ExpertisAttr = Partes(dr("ExpertisFieldAttr"))
            End If
            lista.Add(eq)
        Next
        Return lista
    End Function

    Private Shared Function Partes(ByVal texto As Object) As String()
        Return CStr(Nz(texto, String.Empty)).Split(New Char() {";"c, ","c}).Select(Function(s) s.Trim).ToArray
    End Function

    ''' <summary>A table of the fields of one type (text columns), with the key columns given first.</summary>
    Private Shared Function Tabla(ByVal nombre As String, ByVal equivalencias As List(Of Equivalencia), ByVal tipo As Integer, ByVal ParamArray clave() As String) As DataTable
        Dim dt As New DataTable(nombre)
        For Each c As String In clave
            dt.Columns.Add(c, GetType(String))
        Next
        For Each eq As Equivalencia In equivalencias.Where(Function(e) e.Tipo = tipo)
            Dim campos() As String = If(eq.SolidAttr Is Nothing, New String() {eq.ExpertisField}, eq.ExpertisAttr)
            For Each c As String In campos
                If c.Length > 0 AndAlso Not dt.Columns.Contains(c) Then dt.Columns.Add(c, GetType(String))
            Next
        Next
        If clave.Length > 0 AndAlso (tipo = cnArticulo OrElse tipo = cnEstructura) Then dt.PrimaryKey = clave.Select(Function(c) dt.Columns(c)).ToArray
        Return dt
    End Function

#End Region

#Region " Creación "

    ''' <summary>
    ''' Creates what a Solid file holds: the characteristics and items that don't exist yet, the
    ''' components of each item's structure, its characteristics' values and its documents. Each
    ''' error is logged with its element and the rest goes on; each element created is logged.
    ''' </summary>
    <Task()> Public Shared Function CrearArticulosEstructuras(ByVal data As DataCrearArticulos, ByVal services As ServiceProvider) As LogProcess
        Dim log As New LogProcess
        If data.Caracteristicas IsNot Nothing Then
            For Each dr As DataRow In data.Caracteristicas.Rows
                Crear(New Caracteristica, dr, log, "IDCaracteristica")
            Next
        End If
        For Each dr As DataRow In data.Articulos.Rows
            Crear(New Articulo, dr, log, "IDArticulo")
        Next
        If data.ArticuloEstructura IsNot Nothing Then
            For Each dr As DataRow In data.ArticuloEstructura.Rows
                Try
                    CrearComponente(dr, log)
                Catch ex As Exception
                    log.AddError(dr("IDArticulo") & " / " & dr("IDComponente"), ex.Message)
                End Try
            Next
        End If
        If data.ArticuloCaracteristicaValor IsNot Nothing Then
            For Each dr As DataRow In data.ArticuloCaracteristicaValor.Rows
                Try
                    Dim bo As New ArticuloCaracteristica
                    Dim dt As DataTable = bo.SelOnPrimaryKey(dr("IDArticulo"), dr("IDCaracteristica"))
                    If dt.Rows.Count = 0 Then dt = bo.AddNewForm
                    Copiar(dr, dt.Rows(0))
                    bo.Validate(dt)
                    bo.Update(dt)
                Catch ex As Exception
                    log.AddError(dr("IDArticulo") & " / " & dr("IDCaracteristica"), ex.Message)
                End Try
            Next
        End If
        If data.ArticuloDocumento IsNot Nothing Then
            For Each dr As DataRow In data.ArticuloDocumento.Rows
                Try
                    CrearDocumento(dr, log)
                Catch ex As Exception
                    log.AddError(CStr(dr("IDArticulo")), ex.Message)
                End Try
            Next
        End If
        Return log
    End Function

    ''' <summary>A new row of the business object from the row read, unless its key exists already.</summary>
    Private Shared Sub Crear(ByVal bo As BusinessHelper, ByVal origen As DataRow, ByVal log As LogProcess, ByVal campoClave As String)
        Dim clave As String = String.Empty
        If origen.Table.Columns.Contains(campoClave) Then clave = CStr(Nz(origen(campoClave), String.Empty))
        Try
            If clave.Length = 0 OrElse bo.SelOnPrimaryKey(clave).Rows.Count > 0 Then Exit Sub
            Dim dt As DataTable = bo.AddNewForm
            Copiar(origen, dt.Rows(0))
            bo.Validate(dt)
            bo.Update(dt)
            log.AddCreatedElement(clave, clave)
        Catch ex As Exception
            log.AddError(clave, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A component of an item's structure (tbArticuloEstructura): of the structure the file names, or
    ''' with none named, of the item's components with no structure; a structure named gets its own row.
    ''' </summary>
    Private Shared Sub CrearComponente(ByVal origen As DataRow, ByVal log As LogProcess)
        Dim bo As New ArticuloEstructura
        Dim idEstructura As String = String.Empty
        If origen.Table.Columns.Contains("IDEstructura") Then idEstructura = CStr(Nz(origen("IDEstructura"), String.Empty))
        If idEstructura.Length > 0 AndAlso bo.SelOnPrimaryKey(origen("IDArticulo"), idEstructura, String.Empty).Rows.Count = 0 Then
            Dim dtE As DataTable = bo.AddNewForm
            dtE.Rows(0)("IDArticulo") = origen("IDArticulo")
            dtE.Rows(0)("IDEstructura") = idEstructura
            dtE.Rows(0)("IDComponente") = String.Empty
            If dtE.Columns.Contains("DescEstructura") AndAlso origen.Table.Columns.Contains("DescEstructura") Then dtE.Rows(0)("DescEstructura") = origen("DescEstructura")
            bo.Validate(dtE)
            bo.Update(dtE)
        End If
        If bo.SelOnPrimaryKey(origen("IDArticulo"), idEstructura, origen("IDComponente")).Rows.Count > 0 Then Exit Sub
        Dim dt As DataTable = bo.AddNewForm
        Copiar(origen, dt.Rows(0))
        dt.Rows(0)("IDEstructura") = idEstructura
        If dt.Columns.Contains("DescEstructura") Then dt.Rows(0)("DescEstructura") = DBNull.Value
        bo.Validate(dt)
        bo.Update(dt)
        log.AddCreatedElement(origen("IDComponente"), origen("IDArticulo") & " / " & origen("IDComponente"))
    End Sub

    ''' <summary>A document of the item (107 GD): the document, and its link to the item.</summary>
    Private Shared Sub CrearDocumento(ByVal origen As DataRow, ByVal log As LogProcess)
        Dim bo As New DcmMaestroDocumento
        Dim dt As DataTable = bo.AddNewForm
        Copiar(origen, dt.Rows(0))
        bo.Validate(dt)
        bo.Update(dt)
        Dim boEntidad As New DcmDocumentoEntidad
        Dim dtEntidad As DataTable = boEntidad.AddNewForm
        dtEntidad.Rows(0)("IDDocEntidad") = AdminData.GetAutoNumeric
        dtEntidad.Rows(0)("IDDocumento") = dt.Rows(0)("IDDocumento")
        dtEntidad.Rows(0)("Entidad") = cnEntidadArticulo
        dtEntidad.Rows(0)("Campo1") = "IDArticulo"
        dtEntidad.Rows(0)("Valor1") = origen("IDArticulo")
        boEntidad.Validate(dtEntidad)
        boEntidad.Update(dtEntidad)
        log.AddCreatedElement(dt.Rows(0)("IDDocumento"), CStr(Nz(dt.Rows(0)("DescDocumento"), String.Empty)))
    End Sub

    ''' <summary>The values read (text) into the fields of the same name, converted to their types.</summary>
    Private Shared Sub Copiar(ByVal origen As DataRow, ByVal destino As DataRow)
        For Each c As DataColumn In origen.Table.Columns
            If Not destino.Table.Columns.Contains(c.ColumnName) OrElse origen.IsNull(c) Then Continue For
            Dim col As DataColumn = destino.Table.Columns(c.ColumnName)
            If col.DataType Is GetType(String) Then
                destino(col) = origen(c)
            Else
                destino(col) = Convert.ChangeType(origen(c), col.DataType, CultureInfo.InvariantCulture)
            End If
        Next
    End Sub

#End Region

#Region " Exportación "

    ''' <summary>
    ''' An item's Solid file: the item and, nested in it, its components (with their structure
    ''' fields) down its structure, each with its characteristics' values and documents, named
    ''' through the equivalences, as an XmlDocument serialized.
    ''' </summary>
    <Task()> Public Shared Function GenerarFicheroXML(ByVal data As String, ByVal services As ServiceProvider) As DataResultGenerarFicheroXML
        Dim result As New DataResultGenerarFicheroXML
        Dim equivalencias As List(Of Equivalencia) = LeerEquivalencias()
        Dim dtArticulo As DataTable = New Articulo().SelOnPrimaryKey(data)
        If dtArticulo.Rows.Count = 0 Then
            result.log.AddError(data, String.Format("El Artículo {0} no existe.", data))
            Return result
        End If
        Dim doc As New XmlDocument
        doc.AppendChild(doc.CreateXmlDeclaration("1.0", "UTF-8", Nothing))
        doc.AppendChild(EscribirArticulo(doc, dtArticulo.Rows(0), Nothing, equivalencias, New List(Of String)))
        Dim xs As New System.Xml.Serialization.XmlSerializer(GetType(XmlDocument))
        Using sw As New IO.StringWriter
            xs.Serialize(sw, doc)
            result.xml = sw.ToString
        End Using
        Return result
    End Function

    Private Shared Function EscribirArticulo(ByVal doc As XmlDocument, ByVal articulo As DataRow, ByVal componente As DataRow, ByVal equivalencias As List(Of Equivalencia), ByVal camino As List(Of String)) As XmlElement
        Dim idArticulo As String = CStr(articulo("IDArticulo"))
        Dim e As XmlElement = doc.CreateElement(cnElementoArticulo)
        Atributos(e, articulo, equivalencias, cnArticulo)
        If componente IsNot Nothing Then Atributos(e, componente, equivalencias, cnEstructura)

        For Each dr As DataRow In New ArticuloCaracteristica().Filter(New StringFilterItem("IDArticulo", idArticulo)).Rows
            Elementos(doc, e, dr, equivalencias, cnCaracteristicaValor)
        Next
        Dim f As New Filter
        f.Add(New StringFilterItem("Entidad", cnEntidadArticulo))
        f.Add(New StringFilterItem("Campo1", "IDArticulo"))
        f.Add(New StringFilterItem("Valor1", idArticulo))
        For Each link As DataRow In New DcmDocumentoEntidad().Filter(f).Rows
            For Each dr As DataRow In New DcmMaestroDocumento().SelOnPrimaryKey(link("IDDocumento")).Rows
                Elementos(doc, e, dr, equivalencias, cnDocumento)
            Next
        Next

        If Not camino.Contains(idArticulo) Then
            camino.Add(idArticulo)
            Dim boArticulo As New Articulo
            For Each comp As DataRow In New ArticuloEstructura().Filter(New StringFilterItem("IDArticulo", idArticulo), "IDEstructura, IDComponente").Rows
                If Length(comp("IDComponente")) = 0 Then Continue For
                Dim dtComp As DataTable = boArticulo.SelOnPrimaryKey(comp("IDComponente"))
                If dtComp.Rows.Count > 0 Then e.AppendChild(EscribirArticulo(doc, dtComp.Rows(0), comp, equivalencias, camino))
            Next
            camino.Remove(idArticulo)
        End If
        Return e
    End Function

    Private Shared Sub Atributos(ByVal e As XmlElement, ByVal dr As DataRow, ByVal equivalencias As List(Of Equivalencia), ByVal tipo As Integer)
        For Each eq As Equivalencia In equivalencias
            If eq.Tipo = tipo AndAlso eq.SolidAttr Is Nothing AndAlso dr.Table.Columns.Contains(eq.ExpertisField) AndAlso Not dr.IsNull(eq.ExpertisField) Then
                e.SetAttribute(eq.SolidField, Texto(dr(eq.ExpertisField)))
            End If
        Next
    End Sub

    Private Shared Sub Elementos(ByVal doc As XmlDocument, ByVal padre As XmlElement, ByVal dr As DataRow, ByVal equivalencias As List(Of Equivalencia), ByVal tipo As Integer)
        For Each eq As Equivalencia In equivalencias
            If eq.Tipo <> tipo Then Continue For
            Dim e As XmlElement = doc.CreateElement(eq.SolidField)
            If eq.SolidAttr Is Nothing Then
                If Not dr.Table.Columns.Contains(eq.ExpertisField) Then Continue For
                e.InnerText = Texto(dr(eq.ExpertisField))
            Else
                For i As Integer = 0 To eq.SolidAttr.Length - 1
                    If dr.Table.Columns.Contains(eq.ExpertisAttr(i)) AndAlso Not dr.IsNull(eq.ExpertisAttr(i)) Then e.SetAttribute(eq.SolidAttr(i), Texto(dr(eq.ExpertisAttr(i))))
                Next
            End If
            padre.AppendChild(e)
        Next
    End Sub

    Private Shared Function Texto(ByVal valor As Object) As String
        If IsDBNull(valor) Then Return String.Empty
        Return Convert.ToString(valor, CultureInfo.InvariantCulture)
    End Function

#End Region

End Class
