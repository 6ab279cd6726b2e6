' Represents one entry of the RespuestaLinea array of RespuestaLRIMetalicoType for XmlSerializer,
' in the RespuestaSuministro.xsd namespace. Unlike the line types keyed by IDFactura, an entry is
' identified by a nested period together with a Contraparte. The period is
' RespuestaMetalicoTypePeriodoLiquidacion, which holds Ejercicio and Periodo. After these keys,
' the entry carries the same outcome fields as the other lines. Child elements follow declaration
' order, and no accessor checks or converts values.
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
    Public Class RespuestaMetalicoType

        ''' <summary>
        ''' Period object mapped to an anonymous schema type; when it is null, no PeriodoLiquidacion
        ''' element is written.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion

        ''' <summary>
        ''' Counterparty typed PersonaFisicaJuridicaType, written right after the period.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Per-record status, separate from the EstadoEnvio on the enclosing
        ''' RespuestaComunAltaType.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Kept as a String mapped to schema integer; numeric comparisons need an explicit parse.
        ''' </summary>
        Private codigoErrorRegistroField As String

        ''' <summary>
        ''' Message paired with the code; null when the response omits it.
        ''' </summary>
        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' CSV for this entry alone, distinct from the envelope CSV.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Nested RegistroDuplicadoType declared under SuministroInformacion.xsd; it has its own
        ''' status, code and text.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaMetalicoTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaMetalicoTypePeriodoLiquidacion)
                ' Replaces the reference; the period object is shared, not copied.
                Me.periodoLiquidacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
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
    Public Class RespuestaMetalicoTypePeriodoLiquidacion

        ''' <summary>
        ''' Year held as text; nothing in this class checks its format.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Period typed TipoPeriodoType, serialized after Ejercicio.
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
