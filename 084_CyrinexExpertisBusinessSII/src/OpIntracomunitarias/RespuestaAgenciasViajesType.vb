' Describes, for XmlSerializer, one reply line of the RespuestaLRAgenciasViajesType list.
' RespuestaAgenciasViajesType carries the period, counterpart, record state, error code and text,
' CSV and duplicate details. Its PeriodoLiquidacion member refers to the nested
' RespuestaAgenciasViajesTypePeriodoLiquidacion, which holds Ejercicio and Periodo. Neither class
' holds logic; each property stores and returns its backing field as given, so any check on the
' values falls to the caller. Option Compare Text makes string comparisons in this file
' case-insensitive, although these accessors make none.
Option Compare Text
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace OpIntracomunitarias


    '''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
           "eat/ssii/fact/ws/RespuestaSuministro.xsd")> Public Class RespuestaAgenciasViajesType

        ''' <summary>
        ''' Reference to the nested period object; if it is left as Nothing, the PeriodoLiquidacion
        ''' element is omitted when the object is serialized.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion

        ''' <summary>
        ''' PersonaFisicaJuridicaType is also used by RespuestaMetalicoType, so a change to that
        ''' type alters both reply shapes.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Kept as a String although serialized as xs:integer, so codes of any length pass through
        ''' without conversion; nothing here checks that the text holds digits.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' This CSV belongs to the single line; RespuestaComunAltaType has a separate CSV for the
        ''' whole submission.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Nested RegistroDuplicadoType with its own state, code and text; it stays Nothing after
        ''' reading a reply that has no such element.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        '''<comentarios/>
        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesTypePeriodoLiquidacion)
                ' Setters accept any value, including Nothing; no property in this class validates
                ' its input or raises notifications.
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
                Me.codigoErrorRegistroField = value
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
    Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio is a String, not a number, so its text is written and read exactly as stored.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        '''<comentarios/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                ' Value and value name the same parameter, because Visual Basic identifiers ignore
                ' case.
                Me.ejercicioField = Value
            End Set
        End Property

        '''<comentarios/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = Value
            End Set
        End Property
    End Class

End Namespace
