' Maps the response to a collections-and-payments submission onto classes for XmlSerializer.
' RespuestaCobrosPagosType holds what each such response shares: the CSV text, presentation data,
' a header with version and holder, and the overall send state. Its two XmlInclude subtypes each
' add a repeated RespuestaLinea list, one of RespuestaExpedidaCobroType and one of
' RespuestaRecibidaPagoType. Each line pairs an invoice identifier with its record state and any
' error code and text. The presentation and header classes are bound to the SuministroInformacion
' namespace, while the response classes use RespuestaSuministro, so the namespace an element needs
' depends on which class declares it.
Namespace PagosRecibidos.araba
#Region "Respuesta"

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class RespuestaRecibidaPagoType

        ''' <summary>
        ''' Identifies the received invoice this line reports on. The state and error fields that
        ''' follow apply to this invoice alone.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' Record state for this single line. It is separate from EstadoEnvio on the base class,
        ''' which covers the whole submission.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        ''' <summary>
        ''' Free text paired with CodigoErrorRegistro. Either can be Nothing when the line carried
        ''' no such element.
        ''' </summary>
        Private descripcionErrorRegistroField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType integer gives the element the xs:integer schema type, but the property stays a
        ''' String. The code therefore passes through as text, and callers must convert it
        ''' themselves if they need a number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as text and not interpreted by this class.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class RespuestaExpedidaCobroType

        ''' <summary>
        ''' Mirrors RespuestaRecibidaPagoType field for field, differing only in the identifier
        ''' type, IDFacturaExpedidaBCType. A change to the error fields of one class likely belongs
        ''' in the other too.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Same xs:integer-as-String mapping as the pago line: the code text is not parsed here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

    End Class

#End Region

#Region "Datos Presentacion"
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class DatosPresentacionType

        ''' <summary>
        ''' NIFPresentador and TimestampPresentacion are both plain Strings. The timestamp is not
        ''' parsed into a date, so its format is whatever the response holds.
        ''' </summary>
        Private nIFPresentadorField As String

        Private timestampPresentacionField As String

        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set(ByVal value As String)
                Me.nIFPresentadorField = value
            End Set
        End Property

        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set(ByVal value As String)
                Me.timestampPresentacionField = value
            End Set
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class CabeceraSiiCobrosPagos

        ''' <summary>
        ''' Header of the collections-and-payments response. The version comes first and the holder
        ''' second, following declaration order.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Holder of the books, described by name, NIF and an optional representative NIF in
        ''' PersonaFisicaJuridicaESType.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaESType)
                Me.titularField = value
            End Set
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class PersonaFisicaJuridicaESType

        ''' <summary>
        ''' The serializer writes these in declaration order: NombreRazon, NIFRepresentante, then
        ''' NIF. Reordering the properties changes the element sequence.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' May be Nothing when no representative element is present. Nothing in these classes fills
        ''' it in.
        ''' </summary>
        Private nIFRepresentanteField As String

        Private nIFField As String

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set(ByVal value As String)
                Me.nIFRepresentanteField = value
            End Set
        End Property

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property

    End Class

#End Region

#Region "RespuestaLRCobrosEmitidas"
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class RespuestaLRCobrosEmitidasType
        Inherits RespuestaCobrosPagosType

        ''' <summary>
        ''' Each result line is a RespuestaLinea element read into this array. The array can be
        ''' Nothing when the response held no lines.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaCobroType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaExpedidaCobroType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaExpedidaCobroType())
                Me.respuestaLineaField = value
            End Set
        End Property

    End Class
#End Region

#Region "RespuestaLRPagosRecibidas"
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class RespuestaLRPagosRecibidasType
        Inherits RespuestaCobrosPagosType

        ''' <summary>
        ''' Uses the same element name, RespuestaLinea, as the collections type. Only the class
        ''' being deserialized decides whether lines become RespuestaRecibidaPagoType or
        ''' RespuestaExpedidaCobroType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaPagoType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaPagoType())
                Me.respuestaLineaField = value
            End Set
        End Property

    End Class
#End Region

#Region "Respuesta Cobros Pagos"
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRCobrosEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRPagosRecibidasType)), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class RespuestaCobrosPagosType

        ''' <summary>
        ''' XmlInclude on this base registers both derived response types, so a serializer built for
        ''' the base can create either one from xsi:type. The CSV text is stored as received.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' DatosPresentacionType is bound to the SuministroInformacion namespace, so its child
        ''' elements are matched in that namespace rather than RespuestaSuministro.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType

        Private cabeceraField As CabeceraSiiCobrosPagos

        Private estadoEnvioField As EstadoEnvioType

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacionType)
                Me.datosPresentacionField = value
            End Set
        End Property

        Public Property Cabecera() As CabeceraSiiCobrosPagos
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiCobrosPagos)
                Me.cabeceraField = value
            End Set
        End Property

        ''' <summary>
        ''' Overall state of the submission. Check it together with each line's EstadoRegistro,
        ''' since a line can report its own state and error.
        ''' </summary>
        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set(ByVal value As EstadoEnvioType)
                Me.estadoEnvioField = value
            End Set
        End Property

    End Class

#End Region

End Namespace
