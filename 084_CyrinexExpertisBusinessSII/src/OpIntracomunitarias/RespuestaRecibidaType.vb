' Describes, for XmlSerializer, one reply line of RespuestaLRFRecibidasType. It holds the record's
' IDFactura and RefExterna, its EstadoRegistro, error code and text, CSV, and a
' RegistroDuplicadoType when present. The properties only store and return fields, mirroring
' RespuestaExpedidaType except for the IDFactura type.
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
     Public Class RespuestaRecibidaType

        ''' <summary>
        ''' Typed as IDFacturaRecibidaType; a change to that type alters the IDFactura element read
        ''' for every line in the list.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        ''' <summary>
        ''' Stored as given; nothing here limits its length or content.
        ''' </summary>
        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' A schema integer carried as a String, so no overflow or numeric parse can occur in this
        ''' class.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' CSV for this record, separate from the one on RespuestaComunAltaType.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Nothing unless the reply includes RegistroDuplicado; because this is a reference, it is
        ''' omitted from output while Nothing.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        '''<comentarios/>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                ' Each setter stores the reference it is given; no copy is made.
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
                ' Value is the value parameter; Visual Basic does not distinguish case in names.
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
