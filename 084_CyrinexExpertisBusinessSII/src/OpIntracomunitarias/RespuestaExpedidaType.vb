' Describes, for XmlSerializer, one reply line of RespuestaLRFEmitidasType. It holds the record's
' IDFactura and RefExterna, its EstadoRegistro, error code and text, CSV, and a
' RegistroDuplicadoType when the reply carries one. Each property just stores or returns its
' field.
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
     Public Class RespuestaExpedidaType

        ''' <summary>
        ''' IDFacturaExpedidaType is the only member that differs from RespuestaRecibidaType, whose
        ''' IDFactura is an IDFacturaRecibidaType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        ''' <summary>
        ''' Plain text, with no length or format check in this class.
        ''' </summary>
        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' A String mapped to xs:integer, so the code keeps its exact digits and no numeric parse
        ''' happens here.
        ''' </summary>
        Private codigoErrorRegistroField As String

        ''' <summary>
        ''' Free text paired with CodigoErrorRegistro; both are Nothing after reading a reply that
        ''' omits them.
        ''' </summary>
        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' CSV for this line, distinct from the CSV on RespuestaComunAltaType.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Nested duplicate details; because this is a reference, Nothing means the element is
        ''' absent.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        '''<comentarios/>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                ' Value matches the value parameter, because Visual Basic names are
                ' case-insensitive.
                Me.iDFacturaField = Value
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

End Namespace
