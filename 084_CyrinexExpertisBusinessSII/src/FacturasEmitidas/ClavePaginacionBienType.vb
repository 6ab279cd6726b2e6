' Holds one pagination key built from an issuer, a series number, an issue date and an asset
' identifier, which the XML serializer reads and writes in the SuministroInformacion namespace.
' Each property only stores and returns its backing field, with no checks, so each element carries
' exactly what the caller set. The issuer is a separate nested object of type
' ClavePaginacionBienTypeIDEmisorFactura and must be built and assigned for that element to
' appear. Option Compare Text affects only string comparisons written in this file.
Option Compare Text
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas

Namespace FacturasEmitidas
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class ClavePaginacionBienType

        ''' <summary>
        ''' If this is left as Nothing, the serializer omits the IDEmisorFactura element entirely
        ''' rather than writing an empty one.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The date is kept as a String, so whatever text was assigned is written verbatim, with no
        ''' date parsing or format check here.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' An empty string is written as an empty IdentificacionBien element, while Nothing leaves
        ''' the element out.
        ''' </summary>
        Private identificacionBienField As String

        Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As ClavePaginacionBienTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property
    End Class

End Namespace
