' Defines the record classes that XmlSerializer turns into SII ledger entries for issued and
' received invoices, intra-community operations, capital goods, cash collections, travel agencies
' and insurance operations. Each class derives from RegistroSii and belongs to a pair: an LRBaja
' variant holding only identifying fields, and a full variant that adds the operation payload.
' Most pairs share their identifying types, so key values can be copied across; the received and
' issued invoice pairs use different identifier types. Elements are written after RegistroSii's
' members in declaration order, and a property left Nothing writes no element. Amounts are plain
' Strings passed through untouched, so number formatting falls to the caller.
Option Compare Text

Imports System.Xml.Serialization

Namespace CobrosEmitidos.gipuzkoa
''' <summary>
''' Every class in this file is qualified with the SuministroLR.xsd namespace, and by default so are
''' its child elements. This one identifies an intra-community record only by
''' IDFacturaComunitariaType and RefExterna. It has none of the Contraparte or operation data of
''' LROperacionIntracomunitariaType.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
Public Class LRBajaOperacionIntracomunitariaType
    Inherits RegistroSii

    ''' <summary>
    ''' First element after RegistroSii's members. Same type as in LROperacionIntracomunitariaType
    ''' and both capital-goods classes, so an identifier taken from a full record can be reused here
    ''' unchanged.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' This is written verbatim. Nothing omits the element, while an empty string writes an empty
    ''' RefExterna element.
    ''' </summary>
    Private refExternaField As String

    ''' <summary>
    ''' The setter stores the reference only, so one IDFacturaComunitariaType instance assigned to
    ''' two records is written in both and changes to it show in each.
    ''' </summary>
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
            Me.iDFacturaField = value
        End Set
    End Property

    ''' <summary>
    ''' Sits after IDFactura; moving this declaration above it would reverse the two elements in the
    ''' output.
    ''' </summary>
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set(ByVal value As String)
            Me.refExternaField = value
        End Set
    End Property
End Class

''' <summary>
''' Full intra-community record. Contraparte is a PersonaFisicaJuridicaType, a different type from
''' the PersonaFisicaJuridicaUnicaESType used by EntidadSucedida elsewhere, so values are not
''' interchangeable.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
Public Class LROperacionIntracomunitariaType
    Inherits RegistroSii

    ''' <summary>
    ''' Written first, then Contraparte, then OperacionIntracomunitaria, following declaration order
    ''' after the base members.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Nothing writes no Contraparte element; this class does not check that one is present.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Holds the operation payload that LRBajaOperacionIntracomunitariaType leaves out, and is the
    ''' last element of the record.
    ''' </summary>
    Private operacionIntracomunitariaField As OperacionIntracomunitariaType

    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
            Me.iDFacturaField = value
        End Set
    End Property

    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
        Get
            Return Me.operacionIntracomunitariaField
        End Get
        Set(ByVal value As OperacionIntracomunitariaType)
            Me.operacionIntracomunitariaField = value
        End Set
    End Property
End Class

''' <summary>
''' Identifies an insurance record by Contraparte and ClaveOperacion only. It has no amount and no
''' EntidadSucedida.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
Public Class LRBajaRegistroLROperacionesSegurosType
    Inherits RegistroSii

    ''' <summary>
    ''' Contraparte then ClaveOperacion, the same two members in the same order as
    ''' LROperacionesSegurosType, so copying both properties from a full record yields the matching
    ''' record of this kind.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    Private claveOperacionField As ClaveOperacionType

    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    ''' <summary>
    ''' ClaveOperacion is the second and last element of this record.
    ''' </summary>
    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set(ByVal value As ClaveOperacionType)
            Me.claveOperacionField = value
        End Set
    End Property
End Class

''' <summary>
''' Full insurance record: the key of LRBajaRegistroLROperacionesSegurosType followed by
''' ImporteTotal and an optional EntidadSucedida.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
Public Class LROperacionesSegurosType
    Inherits RegistroSii

    ''' <summary>
    ''' Nothing writes no Contraparte element, leaving ClaveOperacion as the first element after the
    ''' base members.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    Private claveOperacionField As ClaveOperacionType

    ''' <summary>
    ''' The serializer applies no number formatting to a String. Whatever text the caller builds is
    ''' sent as is, so "1234.50" and "1234,50" reach the service unchanged. Formatting must be done
    ''' before assignment.
    ''' </summary>
    Private importeTotalField As String

    ''' <summary>
    ''' This is optional: Nothing writes no element.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    ''' <summary>
    ''' Same position as in LRBajaRegistroLROperacionesSegurosType, second after Contraparte.
    ''' </summary>
    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set(ByVal value As ClaveOperacionType)
            Me.claveOperacionField = value
        End Set
    End Property

    ''' <summary>
    ''' Example: a Decimal 1234.5 formatted with ToString("0.00", CultureInfo.InvariantCulture)
    ''' becomes "1234.50", while ToString() under a Spanish culture gives "1234,5"; whichever string
    ''' is assigned here is the one sent.
    ''' </summary>
    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set(ByVal value As String)
            Me.importeTotalField = value
        End Set
    End Property

    ''' <summary>
    ''' Same type as a query header's Titular, so a holder object built for a query can be assigned
    ''' here.
    ''' </summary>
    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.entidadSucedidaField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
            Me.entidadSucedidaField = value
        End Set
    End Property
End Class

''' <summary>
''' Cash-collection record keyed by Contraparte only. LRCobrosMetalicoType adds ImporteTotal and
''' EntidadSucedida.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
Public Class LRBajaCobrosMetalicoType
    Inherits RegistroSii

    ''' <summary>
    ''' The only member beyond RegistroSii; Nothing leaves the record with no element of its own.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property
End Class

''' <summary>
''' Full cash-collection record: Contraparte, then ImporteTotal, then the optional EntidadSucedida.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
Public Class LRCobrosMetalicoType
    Inherits RegistroSii

    ''' <summary>
    ''' Written first, matching the sole member of LRBajaCobrosMetalicoType, so its value identifies
    ''' the same record there.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Sent verbatim, with the same formatting rule as LROperacionesSegurosType.ImporteTotal.
    ''' </summary>
    Private importeTotalField As String

    ''' <summary>
    ''' Optional: Nothing writes no element. Same type as EntidadSucedida in the insurance and
    ''' travel-agency records.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    ''' <summary>
    ''' The serializer neither validates nor trims this text; an empty string writes an empty
    ''' ImporteTotal element, while Nothing omits it.
    ''' </summary>
    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set(ByVal value As String)
            Me.importeTotalField = value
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

''' <summary>
''' Travel-agency record keyed by Contraparte only. It mirrors LRBajaCobrosMetalicoType.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
Public Class LRBajaAgenciasViajesType
    Inherits RegistroSii

    ''' <summary>
    ''' Same single key as the first member of LRAgenciasViajesType, so the value can be copied from
    ''' a full record.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property
End Class

''' <summary>
''' Full travel-agency record, with the same three members in the same order as
''' LRCobrosMetalicoType.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
Public Class LRAgenciasViajesType
    Inherits RegistroSii

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Sent verbatim. The caller must format the amount.
    ''' </summary>
    Private importeTotalField As String

    ''' <summary>
    ''' Optional; Nothing omits the element and the record then ends at ImporteTotal.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    ''' <summary>
    ''' Assigned text is sent unchanged, e.g. "1500.00" stays "1500.00" and "1.500,00" stays
    ''' "1.500,00".
    ''' </summary>
    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set(ByVal value As String)
            Me.importeTotalField = value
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

''' <summary>
''' Identifies a capital-goods record by IDFactura plus the free-text IdentificacionBien.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
Public Class LRBajaBienesInversionType
    Inherits RegistroSii

    ''' <summary>
    ''' Same type as LRBienesInversionType.IDFactura, so the key from a full capital-goods record
    ''' can be reused here.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Sent exactly as given. Nothing omits the element, while an empty string writes an empty
    ''' element.
    ''' </summary>
    Private identificacionBienField As String

    ''' <summary>
    ''' Follows IdentificacionBien, so it is the last element of the record.
    ''' </summary>
    Private refExternaField As String

    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
            Me.iDFacturaField = value
        End Set
    End Property

    ''' <summary>
    ''' The file's Option Compare Text governs only string comparisons in this code, not the
    ''' serializer; the text's casing is written exactly as assigned.
    ''' </summary>
    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set(ByVal value As String)
            Me.identificacionBienField = value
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
End Class

''' <summary>
''' BienesInversion holds one BienDeInversionType, not an array, so each record carries exactly one
''' item.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
Public Class LRBienesInversionType
    Inherits RegistroSii

    ''' <summary>
    ''' Same identifier type as LRBajaBienesInversionType, which adds IdentificacionBien and
    ''' RefExterna instead of the item data.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Nothing writes no BienesInversion element; otherwise exactly one is written.
    ''' </summary>
    Private bienesInversionField As BienDeInversionType

    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
            Me.iDFacturaField = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored item itself, so changes made to it after assignment appear in
    ''' XML written later.
    ''' </summary>
    Public Property BienesInversion() As BienDeInversionType
        Get
            Return Me.bienesInversionField
        End Get
        Set(ByVal value As BienDeInversionType)
            Me.bienesInversionField = value
        End Set
    End Property
End Class

''' <summary>
''' Received-invoice identifier. It uses IDFacturaRecibidaNombreBCType, unlike the
''' IDFacturaRecibidaType of LRFacturasRecibidasType.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
Public Class LRBajaRecibidasType
    Inherits RegistroSii

    ''' <summary>
    ''' Same type as RespuestaConsultaFacturaPagosType.IDFactura, so an identifier from a payments
    ''' response can be assigned here directly.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaNombreBCType

    ''' <summary>
    ''' Nothing omits RefExterna; an empty string writes an empty element.
    ''' </summary>
    Private refExternaField As String

    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaNombreBCType)
            Me.iDFacturaField = value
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
End Class

''' <summary>
''' Full received-invoice record. IDFactura and FacturaRecibida are separate elements, written in
''' this order.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
Public Class LRFacturasRecibidasType
    Inherits RegistroSii

    ''' <summary>
    ''' Written before FacturaRecibida. An IDFacturaRecibidaNombreBCType from LRBajaRecibidasType
    ''' cannot be assigned here, since it is a different type.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaType

    Private facturaRecibidaField As FacturaRecibidaType

    Public Property IDFactura() As IDFacturaRecibidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaType)
            Me.iDFacturaField = value
        End Set
    End Property

    Public Property FacturaRecibida() As FacturaRecibidaType
        Get
            Return Me.facturaRecibidaField
        End Get
        Set(ByVal value As FacturaRecibidaType)
            Me.facturaRecibidaField = value
        End Set
    End Property
End Class

''' <summary>
''' Issued-invoice identifier. It uses IDFacturaExpedidaBCType, unlike the IDFacturaExpedidaType of
''' LRfacturasEmitidasType.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
Public Class LRBajaExpedidasType
    Inherits RegistroSii

    ''' <summary>
    ''' Same type as IDFactura in RespuestaConsultaInmueblesType and
    ''' RespuestaConsultaFacturaCobrosType, so an identifier from those responses can be assigned
    ''' here directly.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType

    ''' <summary>
    ''' Follows IDFactura; Nothing omits it.
    ''' </summary>
    Private refExternaField As String

    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCType)
            Me.iDFacturaField = value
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
End Class

''' <summary>
''' XmlType sets no TypeName, so the class name, including its lower-case f, is the XML type name.
''' Renaming it changes the type name XmlSerializer emits wherever xsi:type is needed.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
Public Class LRfacturasEmitidasType
    Inherits RegistroSii

    ''' <summary>
    ''' IDFacturaExpedidaType differs from the IDFacturaExpedidaBCType of LRBajaExpedidasType, so
    ''' the two records cannot share an identifier object.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaType

    ''' <summary>
    ''' Written after IDFactura as the last element; Nothing leaves the record with only the
    ''' identifier and the base members.
    ''' </summary>
    Private facturaExpedidaField As FacturaExpedidaType

    Public Property IDFactura() As IDFacturaExpedidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaType)
            Me.iDFacturaField = value
        End Set
    End Property

    Public Property FacturaExpedida() As FacturaExpedidaType
        Get
            Return Me.facturaExpedidaField
        End Get
        Set(ByVal value As FacturaExpedidaType)
            Me.facturaExpedidaField = value
        End Set
    End Property
End Class

End Namespace
