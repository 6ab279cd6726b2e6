' Carries the balance state of one imputed invoice between the XML reply and the program, read and
' written by XmlSerializer through its public properties. EstadoCuadre and EstadoCuadreSpecified
' work as a pair: the serializer sets the flag when it reads the element, and it writes the
' element only while the flag is True.
Option Compare Text

Imports Cyrinex.Expertis.Business.SepaSrv.Presentaciones.Emision
Imports System.ComponentModel


Namespace FacturasEmitidas.bizkaia
    ''' <summary>
    ''' Balance state of an imputed invoice. Check EstadoCuadreSpecified before trusting
    ''' EstadoCuadre, because it is False when the reply omitted the element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd") _
        > _
    Public Class EstadoFacturaImputacionType

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' When building an instance to serialize, set this to True along with EstadoCuadre, or the
        ''' value is left out of the output.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        Private timestampEstadoCuadreField As String

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, while the serializer still consults it
        ''' through its Specified suffix.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The timestamp is kept as text and not parsed here.
        ''' </summary>
        Public Property TimestampEstadoCuadre() As String
            Get
                Return Me.timestampEstadoCuadreField
            End Get
            Set(ByVal value As String)
                Me.timestampEstadoCuadreField = value
            End Set
        End Property
    End Class

End Namespace
