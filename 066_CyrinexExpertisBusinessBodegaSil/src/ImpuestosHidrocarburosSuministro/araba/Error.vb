' Holds the XML shape of an error message from the service, for use with XmlSerializer.
' MensajeError pairs a header with a body, and the body wraps an array. Each array item is an
' ErrorFuncionalTipo holding a code, reason, position and original value as strings. Deserializing
' a message fills this graph top-down, so one error is reached as
' MensajeError.Cuerpo.ContenidoErrores(i). The three types share one XML namespace, and elements
' in any other namespace are not matched to these properties. The classes only store fields, so
' there is no call order, and any level can come back Nothing when its element is absent.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosHidrocarburosSuministro.araba

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
    Partial Public Class ErrorFuncionalTipo

        ''' <summary>
        ''' One functional error reported by the service. CodigoError is a plain string with no
        ''' token typing.
        ''' </summary>
        Private codigoErrorField As String

        ''' <summary>
        ''' Declared xs:token below, so under that standard the text is expected without leading,
        ''' trailing or repeated internal spaces. The property itself neither trims nor checks it.
        ''' </summary>
        Private motivoErrorField As String

        Private posicionErrorField As String

        Private valorOriginalField As String

        Public Property CodigoError() As String
            Get
                Return Me.codigoErrorField
            End Get
            Set
                Me.codigoErrorField = value
            End Set
        End Property

        ''' <summary>
        ''' Typed xs:token in the schema. It is still exposed as a String.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property MotivoError() As String
            Get
                Return Me.motivoErrorField
            End Get
            Set
                Me.motivoErrorField = value
            End Set
        End Property

        ''' <summary>
        ''' A token DataType is accepted only because the member is a String. Changing the property
        ''' type would make XmlSerializer reject the mapping when it is built.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property PosicionError() As String
            Get
                Return Me.posicionErrorField
            End Get
            Set
                Me.posicionErrorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ValorOriginal() As String
            Get
                Return Me.valorOriginalField
            End Get
            Set
                Me.valorOriginalField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
    Partial Public Class MensajeError

        ''' <summary>
        ''' This header uses CabeceraMensajeType, not the Response variant that IESH1V1Sal carries.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType

        ''' <summary>
        ''' Left Nothing, the Cuerpo element is omitted on write, and a missing Cuerpo reads back as
        ''' Nothing.
        ''' </summary>
        Private cuerpoField As MensajeErrorCuerpo

        ''' <summary>
        ''' XmlSerializer writes elements in property declaration order, so Cabecera precedes
        ''' Cuerpo, and swapping the two properties changes the output sequence.
        ''' </summary>
        Public Property Cabecera() As CabeceraMensajeType
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property

        Public Property Cuerpo() As MensajeErrorCuerpo
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
    Partial Public Class MensajeErrorCuerpo

        ''' <summary>
        ''' Unlike IESH1V1Sal.Cuerpo, this Cuerpo is an object wrapping the array, so errors sit one
        ''' level deeper, as ErrorFuncional items under ContenidoErrores. An absent wrapper reads
        ''' back as Nothing.
        ''' </summary>
        Private contenidoErroresField() As ErrorFuncionalTipo

        ''' <summary>
        ''' With IsNullable false, a Nothing entry in the array gets no xsi:nil item. An empty array
        ''' still writes an empty ContenidoErrores element, while Nothing writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=false)>  _
        Public Property ContenidoErrores() As ErrorFuncionalTipo()
            Get
                Return Me.contenidoErroresField
            End Get
            Set
                Me.contenidoErroresField = value
            End Set
        End Property
    End Class
End Namespace
