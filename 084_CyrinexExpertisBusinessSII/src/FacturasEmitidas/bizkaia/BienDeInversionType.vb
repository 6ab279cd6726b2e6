' Holds one BienDeInversion entry for XmlSerializer to write or read as XML, qualified with the
' SuministroInformacion.xsd namespace named in its XmlType attribute. Eight members are Strings
' and one is a nested PersonaFisicaJuridicaUnicaESType. Every property is a plain get/set over its
' backing field, so nothing is parsed, computed, range-checked or validated here. The text a
' caller assigns is exactly the text that appears in the XML. Formatting dates and figures
' correctly is therefore up to whoever fills the object.
Option Compare Text
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization

Namespace FacturasEmitidas.bizkaia
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> Partial Public Class BienDeInversionType

        ''' <summary>
        ''' A String member left as Nothing is omitted from the XML by the serializer. An empty
        ''' string is still written, as an empty element.
        ''' </summary>
        Private identificacionBienField As String

        ''' <summary>
        ''' The start-of-use date is kept as text and is never parsed, so any format the caller
        ''' supplies goes out unchanged.
        ''' </summary>
        Private fechaInicioUtilizacionField As String

        ''' <summary>
        ''' This is held as text rather than a number. "75" and "75.00" are written as different
        ''' values, and no check keeps the figure within a range.
        ''' </summary>
        Private prorrataAnualDefinitivaField As String

        ''' <summary>
        ''' Like the prorata, this deduction figure is free text, and it is not checked against any
        ''' other member.
        ''' </summary>
        Private regularizacionAnualDeduccionField As String

        Private identificacionEntregaField As String

        Private regularizacionDeduccionEfectuadaField As String

        Private refExternaField As String

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' When Nothing, the whole EntidadSucedida element is left out. When set, its own members
        ''' are serialized as children, following that type's rules.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        Public Property FechaInicioUtilizacion() As String
            Get
                Return Me.fechaInicioUtilizacionField
            End Get
            Set(ByVal value As String)
                Me.fechaInicioUtilizacionField = value
            End Set
        End Property

        Public Property ProrrataAnualDefinitiva() As String
            Get
                Return Me.prorrataAnualDefinitivaField
            End Get
            Set(ByVal value As String)
                Me.prorrataAnualDefinitivaField = value
            End Set
        End Property

        Public Property RegularizacionAnualDeduccion() As String
            Get
                Return Me.regularizacionAnualDeduccionField
            End Get
            Set(ByVal value As String)
                Me.regularizacionAnualDeduccionField = value
            End Set
        End Property

        Public Property IdentificacionEntrega() As String
            Get
                Return Me.identificacionEntregaField
            End Get
            Set(ByVal value As String)
                Me.identificacionEntregaField = value
            End Set
        End Property

        Public Property RegularizacionDeduccionEfectuada() As String
            Get
                Return Me.regularizacionDeduccionEfectuadaField
            End Get
            Set(ByVal value As String)
                Me.regularizacionDeduccionEfectuadaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(ByVal value As String)
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

End Namespace
