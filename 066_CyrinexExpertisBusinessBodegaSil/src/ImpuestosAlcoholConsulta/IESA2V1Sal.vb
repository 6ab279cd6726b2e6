' Maps the response of the IESA2V1 query. IESA2V1Sal pairs the header
' (CabeceraConsultaTypeResponse) with a Cuerpo, and the Cuerpo holds the list of
' AsientoCompletoSA2TyPe records and a paging block. The serializer fills these objects top-down
' from the XML, and the paging block reports the current page and a more-records value exactly as
' received. Id and Test travel as XML attributes on the root element, and everything else travels
' as child elements.
Namespace ImpuestosAlcoholConsulta

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
     "s/aeat/adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd")> _
    Partial Public Class IESA2V1Sal

        Private cabeceraField As CabeceraConsultaTypeResponse

        Private cuerpoField As IESA2V1SalCuerpo

        Private idField As String

        Private testField As String

        Public Property Cabecera() As CabeceraConsultaTypeResponse
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaTypeResponse)
                Me.cabeceraField = Value
            End Set
        End Property

        Public Property Cuerpo() As IESA2V1SalCuerpo
            Get
                Return Me.cuerpoField
            End Get
            Set(ByVal value As IESA2V1SalCuerpo)
                Me.cuerpoField = Value
            End Set
        End Property

        ''' <summary>
        ''' Id is written as an attribute of the IESA2V1Sal element, not as a child element, and
        ''' when Nothing the attribute is omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = Value
            End Set
        End Property

        ''' <summary>
        ''' Test is also an attribute and is kept as a string, so any meaning it carries is left to
        ''' the caller.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set(ByVal value As String)
                Me.testField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
        "s/aeat/adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd", AnonymousType:=True)> _
    Partial Public Class IESA2V1SalCuerpo

        ''' <summary>
        ''' Because of the XmlElement name on the property, the records arrive as repeated Asiento
        ''' elements directly under Cuerpo, with no wrapping element. If the response has none, the
        ''' array can stay Nothing rather than being empty, so check it before looping.
        ''' </summary>
        Private asientoField() As AsientoCompletoSA2TyPe

        ''' <summary>
        ''' Paging data for the list above; it stays Nothing when the response carries no paging
        ''' element.
        ''' </summary>
        Private paginacionField As IESA2V1SalCuerpoPaginacion

        <System.Xml.Serialization.XmlElementAttribute("Asiento")> _
        Public Property Asiento() As AsientoCompletoSA2TyPe()
            Get
                Return Me.asientoField
            End Get
            Set(ByVal value() As AsientoCompletoSA2TyPe)
                Me.asientoField = Value
            End Set
        End Property

        Public Property Paginacion() As IESA2V1SalCuerpoPaginacion
            Get
                Return Me.paginacionField
            End Get
            Set(ByVal value As IESA2V1SalCuerpoPaginacion)
                Me.paginacionField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
        "s/aeat/adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd", AnonymousType:=True)> _
  Partial Public Class IESA2V1SalCuerpoPaginacion

        ''' <summary>
        ''' PaginaActual is Decimal, so a missing element reads as 0 and fractional values are
        ''' accepted. Callers comparing it with an integer page number must convert it.
        ''' </summary>
        Private paginaActualField As Decimal

        ''' <summary>
        ''' ExistenMasRegistros stays a string, and its values are not checked or converted here.
        ''' </summary>
        Private existenMasRegistrosField As String

        Public Property PaginaActual() As Decimal
            Get
                Return Me.paginaActualField
            End Get
            Set(ByVal value As Decimal)
                Me.paginaActualField = Value
            End Set
        End Property

        Public Property ExistenMasRegistros() As String
            Get
                Return Me.existenMasRegistrosField
            End Get
            Set(ByVal value As String)
                Me.existenMasRegistrosField = Value
            End Set
        End Property
    End Class
End Namespace
