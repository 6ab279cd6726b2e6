' Describes, for XmlSerializer, one reply line of RespuestaLRIMetalicoType. RespuestaMetalicoType
' identifies the line by PeriodoLiquidacion and Contraparte instead of an IDFactura, and reports
' EstadoRegistro, error code and text, CSV and any RegistroDuplicadoType. Its period refers to
' RespuestaMetalicoTypePeriodoLiquidacion, an unnamed schema type holding Ejercicio and Periodo.
' Both classes only store and return what they are given. The shape repeats
' RespuestaAgenciasViajesType member for member, with its own period class.
Option Compare Text
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace OpIntracomunitarias

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
     Public Class RespuestaMetalicoType

        ''' <summary>
        ''' Each line type has its own period class, so this one cannot be swapped for
        ''' RespuestaAgenciasViajesTypePeriodoLiquidacion even though the members are identical.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion

        ''' <summary>
        ''' Counterpart reference; Nothing omits the Contraparte element when writing.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' xs:integer content held as a String, which keeps long codes intact and leaves any digit
        ''' check to the caller.
        ''' </summary>
        Private codigoErrorRegistroField As String

        ''' <summary>
        ''' Descriptive text for the code in CodigoErrorRegistro, stored as received.
        ''' </summary>
        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' After reading, this stays Nothing unless the reply includes the RegistroDuplicado
        ''' element.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        '''<comentarios/>
        Public Property PeriodoLiquidacion() As RespuestaMetalicoTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaMetalicoTypePeriodoLiquidacion)
                ' No setter here checks or copies its input.
                Me.periodoLiquidacionField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
         Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                ' Value resolves to the value parameter; Visual Basic identifiers ignore case.
                Me.codigoErrorRegistroField = Value
            End Set
        End Property

        '''<comentarios/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class


    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic" & _
        "aciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
     Public Class RespuestaMetalicoTypePeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio is text, so leading zeros or other formatting survive the serializer
        ''' unchanged.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' The same TipoPeriodoType is also used by RespuestaAgenciasViajesTypePeriodoLiquidacion,
        ''' RespuestaBienTypePeriodoLiquidacion and
        ''' RespuestaOperacionesSegurosTypePeriodoLiquidacion.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        '''<comentarios/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        '''<comentarios/>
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
