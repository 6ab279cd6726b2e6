' Defines plain data classes that XmlSerializer maps to and from XML: one KeyValueType in the XML
' digital signature namespace and six Nuevo…Tipo classes in the Ie113V1Ent.xsd schema namespace.
' Each class only stores values in private backing fields behind public properties, with no
' validation, so whatever a caller assigns is exactly what the serializer writes. Property names
' become element names, a Nothing string or Item is left out of the output, and the one optional
' Date depends on its companion Specified flag. The classes are Partial and share no state, so
' other partial parts can add members without changing this mapping.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace IE113_DAA_CambioDest_Inter
'''<remarks/>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class KeyValueType

    ''' <summary>
    ''' Holds the single child element of a KeyValue: on reading, an RSAKeyValue element becomes an
    ''' RSAKeyValueType, a DSAKeyValue element a DSAKeyValueType, and because of XmlAnyElement any
    ''' other element arrives as an XmlElement; it stays Nothing when there is no child element.
    ''' </summary>
    Private itemField As Object

    ''' <summary>
    ''' Collects the text nodes that sit beside the child element as separate strings, for example
    ''' whitespace around an RSAKeyValue child, because XmlText on a String array keeps mixed
    ''' content; Nothing writes no text at all.
    ''' </summary>
    Private textField() As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAnyElementAttribute(),  _
     System.Xml.Serialization.XmlElementAttribute("RSAKeyValue", GetType(RSAKeyValueType)),  _
     System.Xml.Serialization.XmlElementAttribute("DSAKeyValue", GetType(DSAKeyValueType))>  _
    Public Property Item() As Object
        Get
            ' Callers have to check the runtime type of the result before using it, since Option
            ' Strict Off lets late-bound member calls compile even when the object turns out to be
            ' an XmlElement.
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            ' Only RSAKeyValueType, DSAKeyValueType or XmlElement match the attributes above; an
            ' object of any other type makes XmlSerializer throw when it writes this instance.
            Me.itemField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Text() As String()
        Get
            Return Me.textField
        End Get
        Set(ByVal value As String())
            Me.textField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/stati" & _
    "c_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Ent.xsd")>  _
Partial Public Class NuevoDetallesTransporteTipo

    ''' <summary>
    ''' Each String maps to an element named after its property, in the type's schema namespace; no
    ''' member has a Specified flag or default, so Nothing omits the element while an empty string
    ''' writes an empty element.
    ''' </summary>
    Private medioTransporteField As String

    Private paisMedioField As String

    Private identificacionMedioField As String

    Private unidadTransporteField As String

    Private precintoMedioField As String

    '''<remarks/>
    Public Property MedioTransporte() As String
        Get
            ' Returned as stored; the serializer never trims or normalises these values on reading
            ' or writing.
            Return Me.medioTransporteField
        End Get
        Set(ByVal value As String)
            Me.medioTransporteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property PaisMedio() As String
        Get
            Return Me.paisMedioField
        End Get
        Set(ByVal value As String)
            Me.paisMedioField = value
        End Set
    End Property

    '''<remarks/>
    Public Property IdentificacionMedio() As String
        Get
            Return Me.identificacionMedioField
        End Get
        Set(ByVal value As String)
            Me.identificacionMedioField = value
        End Set
    End Property

    '''<remarks/>
    Public Property UnidadTransporte() As String
        Get
            Return Me.unidadTransporteField
        End Get
        Set(ByVal value As String)
            Me.unidadTransporteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property PrecintoMedio() As String
        Get
            Return Me.precintoMedioField
        End Get
        Set(ByVal value As String)
            Me.precintoMedioField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/stati" & _
    "c_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Ent.xsd")>  _
Partial Public Class NuevoOrganizadorTransporteTipo

    ''' <summary>
    ''' Six address and identity strings; nothing here checks format or length, so any limits the
    ''' schema puts on country, tax number or postal code values must be enforced before
    ''' serializing.
    ''' </summary>
    Private paisField As String

    Private nifIvaField As String

    Private nombreField As String

    Private calleNumeroField As String

    Private ciudadField As String

    Private codigoPostalField As String

    '''<remarks/>
    Public Property Pais() As String
        Get
            ' Reading a message that lacks this element leaves the property Nothing, so callers
            ' cannot tell an absent element from one never set.
            Return Me.paisField
        End Get
        Set(ByVal value As String)
            Me.paisField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NifIva() As String
        Get
            Return Me.nifIvaField
        End Get
        Set(ByVal value As String)
            Me.nifIvaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Nombre() As String
        Get
            Return Me.nombreField
        End Get
        Set(ByVal value As String)
            Me.nombreField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CalleNumero() As String
        Get
            Return Me.calleNumeroField
        End Get
        Set(ByVal value As String)
            Me.calleNumeroField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Ciudad() As String
        Get
            Return Me.ciudadField
        End Get
        Set(ByVal value As String)
            Me.ciudadField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CodigoPostal() As String
        Get
            Return Me.codigoPostalField
        End Get
        Set(ByVal value As String)
            Me.codigoPostalField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/stati" & _
    "c_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Ent.xsd")>  _
Partial Public Class NuevoTransporteTipo

    ''' <summary>
    ''' OrganizadorTransporte is a plain String and holds no NuevoOrganizadorTransporteTipo, so the
    ''' structured organizer class is not reached through this type.
    ''' </summary>
    Private modoTransporteField As String

    Private duracionTransporteField As String

    Private organizadorTransporteField As String

    Private informacionComplementariaField As String

    '''<remarks/>
    Public Property ModoTransporte() As String
        Get
            Return Me.modoTransporteField
        End Get
        Set(ByVal value As String)
            Me.modoTransporteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DuracionTransporte() As String
        Get
            ' Kept as text rather than a number, so values such as a duration with a unit prefix
            ' pass through unparsed and unvalidated.
            Return Me.duracionTransporteField
        End Get
        Set(ByVal value As String)
            Me.duracionTransporteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property OrganizadorTransporte() As String
        Get
            Return Me.organizadorTransporteField
        End Get
        Set(ByVal value As String)
            Me.organizadorTransporteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property InformacionComplementaria() As String
        Get
            Return Me.informacionComplementariaField
        End Get
        Set(ByVal value As String)
            Me.informacionComplementariaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/stati" & _
    "c_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Ent.xsd")>  _
Partial Public Class NuevoOrganismoExentoTipo

    ''' <summary>
    ''' Two independent strings; either may be Nothing, in which case only the other element is
    ''' written.
    ''' </summary>
    Private tipoOrganismoField As String

    Private paisOrganismoField As String

    '''<remarks/>
    Public Property TipoOrganismo() As String
        Get
            Return Me.tipoOrganismoField
        End Get
        Set(ByVal value As String)
            Me.tipoOrganismoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property PaisOrganismo() As String
        Get
            Return Me.paisOrganismoField
        End Get
        Set(ByVal value As String)
            Me.paisOrganismoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/stati" & _
    "c_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Ent.xsd")>  _
Partial Public Class NuevoExportacionTipo

    ''' <summary>
    ''' Both values are written even when one is empty, because only Nothing, not an empty string,
    ''' suppresses an element.
    ''' </summary>
    Private aduanaExportacionField As String

    Private paisDestinoField As String

    '''<remarks/>
    Public Property AduanaExportacion() As String
        Get
            Return Me.aduanaExportacionField
        End Get
        Set(ByVal value As String)
            Me.aduanaExportacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property PaisDestino() As String
        Get
            Return Me.paisDestinoField
        End Get
        Set(ByVal value As String)
            Me.paisDestinoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/stati" & _
    "c_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Ent.xsd")>  _
Partial Public Class NuevoDestinatarioTipo

    ''' <summary>
    ''' Seven strings plus an optional invoice date; the strings follow the same omit-on-Nothing
    ''' rule as the other classes, while the date needs its flag to appear.
    ''' </summary>
    Private regimenFiscalField As String

    Private tipoDestinoField As String

    Private destinatarioNifField As String

    Private destinatarioNombreField As String

    Private destinatarioSynolorField As String

    Private lugarEntregaField As String

    Private numeroFacturaField As String

    ''' <summary>
    ''' DataType "date" makes the serializer write only the calendar part in yyyy-MM-dd form and
    ''' drop any time of day; an unset value is Date.MinValue, not Nothing.
    ''' </summary>
    Private fechaFacturaField As Date

    ''' <summary>
    ''' XmlSerializer writes FechaFactura only while this is True and sets it True itself when it
    ''' reads the element, so it is the only way to tell a missing invoice date from Date.MinValue.
    ''' </summary>
    Private fechaFacturaFieldSpecified As Boolean

    '''<remarks/>
    Public Property RegimenFiscal() As String
        Get
            Return Me.regimenFiscalField
        End Get
        Set(ByVal value As String)
            Me.regimenFiscalField = value
        End Set
    End Property

    '''<remarks/>
    Public Property TipoDestino() As String
        Get
            Return Me.tipoDestinoField
        End Get
        Set(ByVal value As String)
            Me.tipoDestinoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DestinatarioNif() As String
        Get
            Return Me.destinatarioNifField
        End Get
        Set(ByVal value As String)
            Me.destinatarioNifField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DestinatarioNombre() As String
        Get
            Return Me.destinatarioNombreField
        End Get
        Set(ByVal value As String)
            Me.destinatarioNombreField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DestinatarioSynolor() As String
        Get
            Return Me.destinatarioSynolorField
        End Get
        Set(ByVal value As String)
            Me.destinatarioSynolorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property LugarEntrega() As String
        Get
            Return Me.lugarEntregaField
        End Get
        Set(ByVal value As String)
            Me.lugarEntregaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumeroFactura() As String
        Get
            Return Me.numeroFacturaField
        End Get
        Set(ByVal value As String)
            Me.numeroFacturaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaFactura() As Date
        Get
            ' After deserializing, check FechaFacturaSpecified first; when it is False this
            ' returns the Date default rather than a value from the message.
            Return Me.fechaFacturaField
        End Get
        Set(ByVal value As Date)
            ' Assigning a date here does not set the flag, so a date assigned with
            ' FechaFacturaSpecified still False is silently left out of the output.
            Me.fechaFacturaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FechaFacturaSpecified() As Boolean
        Get
            ' XmlIgnore keeps the flag itself out of the XML; the serializer recognises it by the
            ' Specified suffix on the FechaFactura name, so renaming either property breaks the
            ' pairing.
            Return Me.fechaFacturaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            ' Setting True with FechaFactura never assigned writes the Date.MinValue calendar day
            ' as the invoice date.
            Me.fechaFacturaFieldSpecified = value
        End Set
    End Property
End Class

End Namespace
