' Describes one entry of the RespuestaLinea array of RespuestaLRBienesInversionType, mapped by
' XmlSerializer in the RespuestaSuministro.xsd namespace. Properties become child elements in the
' order of the declarations below, so reordering them produces XML in a different sequence. The
' nested RespuestaBienTypePeriodoLiquidacion class is bound as an anonymous schema type that
' exists only inside this element. Every accessor is a plain field pass-through, so any checking
' of values is left to the schema or the caller.
Option Compare Text
Option Strict On
Option Explicit On


Namespace OpTrascendenciaTributaria.bizkaia

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienType

        ''' <summary>
        ''' Period object for this line; it is null until assigned or read, and a null value writes
        ''' no PeriodoLiquidacion element.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' Uses IDFacturaComunitariaType, the same identifier type as RespuestaComunitariaType, so
        ''' both line kinds share one invoice-key shape.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Plain text with no length or content check; XmlSerializer writes it after IDFactura
        ''' because its property is declared next.
        ''' </summary>
        Private identificacionBienField As String

        ''' <summary>
        ''' External reference carried as given; null leaves out the RefExterna element.
        ''' </summary>
        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Mapped to schema integer but held as a String, so the text is not range-limited by any
        ''' .NET number type and must be parsed before numeric comparison.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' CSV for this individual line, separate from the CSV on the enclosing
        ''' RespuestaComunAltaType.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Optional nested block; stays null when the response has no RegistroDuplicado element.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaBienTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaBienTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' Year as a String; no conversion happens in this class.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Period typed TipoPeriodoType, written after Ejercicio.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

End Namespace
