' Holds one entry of the RespuestaLinea array of RespuestaLRAgenciasViajesType, laid out for
' System.Xml.Serialization in the RespuestaSuministro.xsd namespace. XmlSerializer maps each
' public property to a child element and writes them in declaration order, so reordering the
' properties changes the XML produced. An entry is keyed by a PeriodoLiquidacion object plus a
' Contraparte. PeriodoLiquidacion is a nested anonymous schema type holding Ejercicio and Periodo.
' The entry reports its outcome through EstadoRegistro, the error code and text, CSV and
' RegistroDuplicado. No accessor validates or converts anything; each one just stores or returns
' its backing field.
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
    Public Class RespuestaAgenciasViajesType

        ''' <summary>
        ''' Nested period holder; while it is null, XmlSerializer emits no PeriodoLiquidacion
        ''' element, and after reading it stays null if the element was absent.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion

        ''' <summary>
        ''' Counterparty, written as a Contraparte element with the members of
        ''' PersonaFisicaJuridicaType.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' String on the .NET side, although the XmlElement DataType on CodigoErrorRegistro marks
        ''' it as schema integer, so callers must parse it before any numeric comparison.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' Null omits the CSV element on output, while an empty string writes an empty one.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Nested duplicate-record block whose type is declared in the SuministroInformacion.xsd
        ''' namespace, not in this file's RespuestaSuministro.xsd.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesTypePeriodoLiquidacion)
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
    Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion

        ''' <summary>
        ''' Year kept as text, so no numeric range or format is checked here.
        ''' </summary>
        Private ejercicioField As String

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
