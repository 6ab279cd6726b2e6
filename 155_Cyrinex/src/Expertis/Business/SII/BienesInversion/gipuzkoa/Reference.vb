' Holds plain XML-serializable data objects for issued-invoice identification and for response
' records, laid out to match two schema namespaces. The identification classes are bound by
' XmlType to the invoices schema, and the response classes to the LR schema. The response objects
' are built from the identification objects. A response line embeds an IDFacturaExpedidaEntrada,
' which in turn embeds an issuer object and a date object, and the query response carries an array
' of per-invoice entries. Every property is a direct get/set of its backing field with no
' validation or conversion. The XML written or read is therefore exactly what callers or
' XmlSerializer put into the fields.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Expertis.Business.SII.BienesInversion.gipuzkoa
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3038"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.agenciatributaria.es/static_files/common/internet/dep/aplicaciones/es/aeat/" & _
        "ssii/fact/ws/SuministroFactBienesInversionEmitidasFacturas.xsd")>  _
    Partial Public Class IDFacturaExpedidaEntrada
        
        ''' <summary>
        ''' Issuer of the invoice. It stays Nothing until assigned, and XmlSerializer leaves a
        ''' Nothing reference element out of the written XML.
        ''' </summary>
        Private EmisorFacturaField As IDFacturaExpedidaEntradaEmisorFactura
        
        ''' <summary>
        ''' Invoice number kept as free text with no length or format check, so leading zeros or
        ''' separators pass through unchanged.
        ''' </summary>
        Private NumeroFacturaField As String
        
        ''' <summary>
        ''' Issue date held as an object of three strings rather than a DateTime, so no culture or
        ''' time-zone conversion happens when it is serialized.
        ''' </summary>
        Private FechaExpedicionFacturaField As IDFacturaExpedidaEntradaFechaExpedicionFactura
        
        ''' <summary>
        ''' Each property below passes straight through to its field. Setting one stores the
        ''' reference, so two parents given the same child object share it and see each other's
        ''' edits.
        ''' </summary>
        Public Property EmisorFactura() As IDFacturaExpedidaEntradaEmisorFactura
            Get
                Return Me.EmisorFacturaField
            End Get
            Set
                Me.EmisorFacturaField = value
            End Set
        End Property
        
        Public Property NumeroFactura() As String
            Get
                Return Me.NumeroFacturaField
            End Get
            Set
                Me.NumeroFacturaField = value
            End Set
        End Property
        
        Public Property FechaExpedicionFactura() As IDFacturaExpedidaEntradaFechaExpedicionFactura
            Get
                Return Me.FechaExpedicionFacturaField
            End Get
            Set
                Me.FechaExpedicionFacturaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3038"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.agenciatributaria.es/static_files/common/internet/dep/aplicaciones/es/aeat/" & _
        "ssii/fact/ws/SuministroFactBienesInversionEmitidasFacturas.xsd")>  _
    Partial Public Class IDFacturaExpedidaEntradaEmisorFactura
        
        ''' <summary>
        ''' Tax identifier as text. This class does not stop CIF and NIFOtro from both being set or
        ''' both left empty, so the caller decides which to fill.
        ''' </summary>
        Private CIFField As String
        
        ''' <summary>
        ''' Alternative identifier of type CodigoPais2CartOtroNIFTYPE, held by reference and
        ''' independent of CIF.
        ''' </summary>
        Private NIFOtroField As CodigoPais2CartOtroNIFTYPE
        
        ''' <summary>
        ''' Issuer name stored verbatim, so any trimming or length limit has to be applied before it
        ''' is set.
        ''' </summary>
        Private NombreRazonField As String
        
        ''' <summary>
        ''' Id_Emisor is an extra issuer value held as a plain string, and nothing here links it to
        ''' CIF or NIFOtro.
        ''' </summary>
        Private Id_EmisorField As String
        
        Public Property CIF() As String
            Get
                Return Me.CIFField
            End Get
            Set
                Me.CIFField = value
            End Set
        End Property
        
        Public Property NIFOtro() As CodigoPais2CartOtroNIFTYPE
            Get
                Return Me.NIFOtroField
            End Get
            Set
                Me.NIFOtroField = value
            End Set
        End Property
        
        Public Property NombreRazon() As String
            Get
                Return Me.NombreRazonField
            End Get
            Set
                Me.NombreRazonField = value
            End Set
        End Property
        
        Public Property Id_Emisor() As String
            Get
                Return Me.Id_EmisorField
            End Get
            Set
                Me.Id_EmisorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3038"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.agenciatributaria.es/static_files/common/internet/dep/aplicaciones/es/aeat/" & _
        "ssii/fact/ws/SuministroFactBienesInversionEmitidasFacturas.xsd")>  _
    Partial Public Class IDFacturaExpedidaEntradaFechaExpedicionFactura
        
        ''' <summary>
        ''' Day, month and year are three independent strings. An impossible date such as Dia "31"
        ''' with Mes "02" is accepted here and written out as given.
        ''' </summary>
        Private DiaField As String
        
        Private MesField As String
        
        ''' <summary>
        ''' Ano is serialized under its property name as it stands, because no XmlElement attribute
        ''' renames it.
        ''' </summary>
        Private AnoField As String
        
        Public Property Dia() As String
            Get
                Return Me.DiaField
            End Get
            Set
                Me.DiaField = value
            End Set
        End Property
        
        Public Property Mes() As String
            Get
                Return Me.MesField
            End Get
            Set
                Me.MesField = value
            End Set
        End Property
        
        Public Property Ano() As String
            Get
                Return Me.AnoField
            End Get
            Set
                Me.AnoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3038"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.agenciatributaria.es/static_files/common/internet/dep/aplicaciones/es/aeat/" & _
        "ssii/fact/ws/SuministroLR/SuministroFactBienesInversionEmitidasLR.xsd")>  _
    Partial Public Class RespuestaIDFacturaExpedidaType
        
        ''' <summary>
        ''' This type reuses the same issuer and date classes as IDFacturaExpedidaEntrada, so a
        ''' value read from one can be assigned straight to the other without conversion.
        ''' </summary>
        Private EmisorFacturaField As IDFacturaExpedidaEntradaEmisorFactura
        
        Private NumeroFacturaField As String
        
        Private FechaExpedicionFacturaField As IDFacturaExpedidaEntradaFechaExpedicionFactura
        
        ''' <summary>
        ''' DescripcionImporte is the only member this type adds over IDFacturaExpedidaEntrada. It
        ''' is a string, so any amount text inside it is not parsed.
        ''' </summary>
        Private DescripcionImporteField As String
        
        Public Property EmisorFactura() As IDFacturaExpedidaEntradaEmisorFactura
            Get
                Return Me.EmisorFacturaField
            End Get
            Set
                Me.EmisorFacturaField = value
            End Set
        End Property
        
        Public Property NumeroFactura() As String
            Get
                Return Me.NumeroFacturaField
            End Get
            Set
                Me.NumeroFacturaField = value
            End Set
        End Property
        
        Public Property FechaExpedicionFactura() As IDFacturaExpedidaEntradaFechaExpedicionFactura
            Get
                Return Me.FechaExpedicionFacturaField
            End Get
            Set
                Me.FechaExpedicionFacturaField = value
            End Set
        End Property
        
        Public Property DescripcionImporte() As String
            Get
                Return Me.DescripcionImporteField
            End Get
            Set
                Me.DescripcionImporteField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3038"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.agenciatributaria.es/static_files/common/internet/dep/aplicaciones/es/aeat/" & _
        "ssii/fact/ws/SuministroLR/SuministroFactBienesInversionEmitidasLR.xsd")>  _
    Partial Public Class RespuestaLRFacturasEmitidas
        
        ''' <summary>
        ''' Header typed CabeceraType, whereas the query response below uses
        ''' CabeceraConRepresentanteType, so headers cannot be copied between the two response
        ''' classes without conversion.
        ''' </summary>
        Private CabeceraField As CabeceraType
        
        ''' <summary>
        ''' One element per returned record. It is Nothing when the response carried no lines, so
        ''' callers should check before looping.
        ''' </summary>
        Private RespuestaLineaField() As RespuestaLRFacturasEmitidasRespuestaLinea
        
        Public Property Cabecera() As CabeceraType
            Get
                Return Me.CabeceraField
            End Get
            Set
                Me.CabeceraField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The XmlElement name makes each array item serialize as a sibling RespuestaLinea element
        ''' directly under the parent, with no wrapping container. Removing it would change the XML
        ''' shape the serializer reads and writes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaLRFacturasEmitidasRespuestaLinea()
            Get
                Return Me.RespuestaLineaField
            End Get
            Set
                Me.RespuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3038"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.agenciatributaria.es/static_files/common/internet/dep/aplicaciones/es/aeat/" & _
        "ssii/fact/ws/SuministroLR/SuministroFactBienesInversionEmitidasLR.xsd"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.agenciatributaria.es/static_files/common/internet/dep/aplicaciones/es/aeat/" & _
        "ssii/fact/ws/SuministroLR/SuministroFactBienesInversionEmitidasLR.xsd", IsNullable:=false)>  _
    Partial Public Class RespuestaLRFacturasEmitidasRespuestaLinea
        
        ''' <summary>
        ''' XmlRoot lets this line type be serialized on its own as a document root in the LR
        ''' namespace. IsNullable false means no xsi:nil marker is written for a Nothing root.
        ''' </summary>
        Private IDFacturaExpedidaEntradaField As IDFacturaExpedidaEntrada
        
        ''' <summary>
        ''' Operation kind typed TipoOperacionLRType, copied as given with no mapping in this class.
        ''' </summary>
        Private TipoOperacionField As TipoOperacionLRType
        
        ''' <summary>
        ''' EstadoRegistro, CodigoErrorRegistro and DescripcionErrorRegistro are set independently,
        ''' and nothing here ties the error fields to a particular status value.
        ''' </summary>
        Private EstadoRegistroField As TipoEstadoType
        
        ''' <summary>
        ''' The error code is kept as a string, so any comparison against a known code has to be
        ''' done as text.
        ''' </summary>
        Private CodigoErrorRegistroField As String
        
        Private DescripcionErrorRegistroField As String
        
        ''' <summary>
        ''' Second invoice identity of the same type as IDFacturaExpedidaEntrada. It is a separate
        ''' object and stays Nothing unless the response supplies it.
        ''' </summary>
        Private RegistroAnteriorField As IDFacturaExpedidaEntrada
        
        Public Property IDFacturaExpedidaEntrada() As IDFacturaExpedidaEntrada
            Get
                Return Me.IDFacturaExpedidaEntradaField
            End Get
            Set
                Me.IDFacturaExpedidaEntradaField = value
            End Set
        End Property
        
        Public Property TipoOperacion() As TipoOperacionLRType
            Get
                Return Me.TipoOperacionField
            End Get
            Set
                Me.TipoOperacionField = value
            End Set
        End Property
        
        Public Property EstadoRegistro() As TipoEstadoType
            Get
                Return Me.EstadoRegistroField
            End Get
            Set
                Me.EstadoRegistroField = value
            End Set
        End Property
        
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.CodigoErrorRegistroField
            End Get
            Set
                Me.CodigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.DescripcionErrorRegistroField
            End Get
            Set
                Me.DescripcionErrorRegistroField = value
            End Set
        End Property
        
        Public Property RegistroAnterior() As IDFacturaExpedidaEntrada
            Get
                Return Me.RegistroAnteriorField
            End Get
            Set
                Me.RegistroAnteriorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3038"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.agenciatributaria.es/static_files/common/internet/dep/aplicaciones/es/aeat/" & _
        "ssii/fact/ws/SuministroLR/SuministroFactBienesInversionEmitidasLR.xsd")>  _
    Partial Public Class RespuestaConsultaLRFacturasEmitidas
        
        ''' <summary>
        ''' The header type here differs from RespuestaLRFacturasEmitidas, so code handling both
        ''' responses cannot treat their headers alike.
        ''' </summary>
        Private CabeceraField As CabeceraConRepresentanteType
        
        ''' <summary>
        ''' Period of the query, held by reference as a PeriodoImputacionType and Nothing until
        ''' assigned.
        ''' </summary>
        Private PeriodoImputacionField As PeriodoImputacionType
        
        ''' <summary>
        ''' IndicadorPaginacion is a plain string. Code that branches on it must compare text,
        ''' because the class does not map it to a Boolean or enum.
        ''' </summary>
        Private IndicadorPaginacionField As String
        
        ''' <summary>
        ''' Per-invoice results of the query. The array is Nothing when no entries were
        ''' deserialized.
        ''' </summary>
        Private RespuestaConsultaLRFacturasEmitidasField() As RespuestaConsultaLRFacturasEmitidasRespuesta
        
        Public Property Cabecera() As CabeceraConRepresentanteType
            Get
                Return Me.CabeceraField
            End Get
            Set
                Me.CabeceraField = value
            End Set
        End Property
        
        Public Property PeriodoImputacion() As PeriodoImputacionType
            Get
                Return Me.PeriodoImputacionField
            End Get
            Set
                Me.PeriodoImputacionField = value
            End Set
        End Property
        
        Public Property IndicadorPaginacion() As String
            Get
                Return Me.IndicadorPaginacionField
            End Get
            Set
                Me.IndicadorPaginacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same flattening as RespuestaLinea: each item becomes a sibling element named
        ''' RespuestaConsultaLRFacturasEmitidas. That element shares its name with the containing
        ''' class but is a separate, repeated element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFacturasEmitidas")>  _
        Public Property RespuestaConsultaLRFacturasEmitidas() As RespuestaConsultaLRFacturasEmitidasRespuesta()
            Get
                Return Me.RespuestaConsultaLRFacturasEmitidasField
            End Get
            Set
                Me.RespuestaConsultaLRFacturasEmitidasField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3038"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.agenciatributaria.es/static_files/common/internet/dep/aplicaciones/es/aeat/" & _
        "ssii/fact/ws/SuministroLR/SuministroFactBienesInversionEmitidasLR.xsd"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.agenciatributaria.es/static_files/common/internet/dep/aplicaciones/es/aeat/" & _
        "ssii/fact/ws/SuministroLR/SuministroFactBienesInversionEmitidasLR.xsd", IsNullable:=false)>  _
    Partial Public Class RespuestaConsultaLRFacturasEmitidasRespuesta
        
        ''' <summary>
        ''' XmlRoot with IsNullable false lets one entry be serialized alone without an xsi:nil
        ''' marker. IDFactura and IDFactura_ReferenciaExterna are separate fields of different
        ''' types, and this class does not require exactly one of them.
        ''' </summary>
        Private IDFacturaField As IDFacturaCBI
        
        Private IDFactura_ReferenciaExternaField As IDFacturaCBIReferenciaExterna
        
        ''' <summary>
        ''' IDPeticion is a Long, a value type, so it reads 0 when never set rather than Nothing. An
        ''' unset value cannot be told apart from an explicit zero.
        ''' </summary>
        Private IDPeticionField As Long
        
        ''' <summary>
        ''' Invoice details for this entry, typed FacturaExpedidaConsultaType and held by reference.
        ''' </summary>
        Private FacturaExpedidaField As FacturaExpedidaConsultaType
        
        ''' <summary>
        ''' Registration status and presentation data are separate objects, and either may be
        ''' Nothing independently of the other.
        ''' </summary>
        Private EstadoRegistroSIIField As EstadoRegistroSIIConsEstadoLRType
        
        Private DatosPresentacionSIIField As DatosPresentacionSIIConsultaLRTypeTipo
        
        Public Property IDFactura() As IDFacturaCBI
            Get
                Return Me.IDFacturaField
            End Get
            Set
                Me.IDFacturaField = value
            End Set
        End Property
        
        Public Property IDFactura_ReferenciaExterna() As IDFacturaCBIReferenciaExterna
            Get
                Return Me.IDFactura_ReferenciaExternaField
            End Get
            Set
                Me.IDFactura_ReferenciaExternaField = value
            End Set
        End Property
        
        Public Property IDPeticion() As Long
            Get
                Return Me.IDPeticionField
            End Get
            Set
                Me.IDPeticionField = value
            End Set
        End Property
        
        Public Property FacturaExpedida() As FacturaExpedidaConsultaType
            Get
                Return Me.FacturaExpedidaField
            End Get
            Set
                Me.FacturaExpedidaField = value
            End Set
        End Property
        
        Public Property EstadoRegistroSII() As EstadoRegistroSIIConsEstadoLRType
            Get
                Return Me.EstadoRegistroSIIField
            End Get
            Set
                Me.EstadoRegistroSIIField = value
            End Set
        End Property
        
        Public Property DatosPresentacionSII() As DatosPresentacionSIIConsultaLRTypeTipo
            Get
                Return Me.DatosPresentacionSIIField
            End Get
            Set
                Me.DatosPresentacionSIIField = value
            End Set
        End Property
    End Class
End Namespace
