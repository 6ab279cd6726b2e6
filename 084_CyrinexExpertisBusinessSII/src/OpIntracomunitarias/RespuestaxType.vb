' Holds three XmlSerializer reply classes, none of which matches the file name.
' RespuestaComunitariaType is the line type of RespuestaLROComunitariasType. RespuestaBienType is
' the line type of RespuestaLRBienesInversionType. RespuestaBienTypePeriodoLiquidacion is the
' unnamed period type that RespuestaBienType uses. The two line types share the state, error code
' and text, CSV and RegistroDuplicado members of the other replies, and RespuestaBienType adds a
' period and IdentificacionBien ahead of them. Each property only stores and returns its field.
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
     Public Class RespuestaComunitariaType

        ''' <summary>
        ''' Lines are identified by an IDFacturaComunitariaType, the same ID type that
        ''' RespuestaBienType uses.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Free text kept as given, with no length or format check in this class.
        ''' </summary>
        Private refExternaField As String

        ''' <summary>
        ''' State of this record, distinct from EstadoEnvio on RespuestaComunAltaType, which covers
        ''' the whole send.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Declared as a String but serialized as xs:integer, so large codes round-trip unchanged
        ''' and no digit check happens here.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' CSV of this record, separate from the submission CSV on the base reply class.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Nested duplicate details; Nothing after reading a reply without RegistroDuplicado, and
        ''' omitted when writing while still Nothing.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        '''<comentarios/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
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
                ' Value and value are the same parameter; case does not matter in Visual Basic
                ' names.
                Me.codigoErrorRegistroField = Value
            End Set
        End Property

        '''<comentarios/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = Value
            End Set
        End Property

        '''<comentarios/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = Value
            End Set
        End Property

        '''<comentarios/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = Value
            End Set
        End Property

    End Class


    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
     Public Class RespuestaBienType

        ''' <summary>
        ''' The property declaration order follows the element sequence, so moving the properties
        ''' can change the order in which the serializer writes PeriodoLiquidacion, IDFactura and
        ''' the rest.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' Held alongside PeriodoLiquidacion and IdentificacionBien as an independent member; any
        ''' of them may be Nothing, because nothing here requires them to be set together.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Plain text held as given; the class enforces no length or format.
        ''' </summary>
        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' xs:integer text held in a String, as in the other replies, so no numeric parse is done.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Nothing unless the reply carried RegistroDuplicado.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        '''<comentarios/>
        Public Property PeriodoLiquidacion() As RespuestaBienTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaBienTypePeriodoLiquidacion)
                ' The setter stores whatever reference it gets, Nothing included, without copying
                ' it.
                Me.periodoLiquidacionField = Value
            End Set
        End Property

        '''<comentarios/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<comentarios/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                ' IdentificacionBien accepts any string; the class does not trim or validate it.
                Me.identificacionBienField = Value
            End Set
        End Property

        '''<comentarios/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = Value
            End Set
        End Property

        '''<comentarios/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = Value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
         Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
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
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic" & _
           "aciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> Public Class RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio is held as text and written exactly as stored.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Uses the same TipoPeriodoType as the other period classes, but this class is a distinct
        ''' type and cannot be swapped for them.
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
