' Declares the XML records sent to the SuministroLR.xsd ledgers, each a RegistroSii subclass with
' only field-backed properties. They come in seven pairs: a full record with the identifier plus
' its data, and a companion LRBaja record with only the identifying members. For an LRBaja record
' those are IDFactura with RefExterna (plus IdentificacionBien for assets), or Contraparte alone
' (with ClaveOperacion for OperacionesSeguros). A caller builds one record, assigns its properties
' and passes it to XmlSerializer; members left Nothing are omitted, and the rest become child
' elements in declaration order after anything inherited from RegistroSii. Amounts are Strings
' written exactly as assigned.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace InmueblesAdicionales.bizkaia
''' <summary>
''' Identifies an OperacionIntracomunitaria entry by IDFactura with RefExterna beside it. It uses
''' IDFacturaComunitariaType, the same identifier type as LROperacionIntracomunitariaType, so the
''' identifier built for the full record can be reused here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
Public Class LRBajaOperacionIntracomunitariaType
    Inherits RegistroSii

    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Free text written exactly as assigned; when it is Nothing, the RefExterna element is left
    ''' out.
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
''' Full record for the same ledger. It writes IDFactura, Contraparte and OperacionIntracomunitaria
''' in that order, and no member has a Specified flag.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
Public Class LROperacionIntracomunitariaType
    Inherits RegistroSii

    Private iDFacturaField As IDFacturaComunitariaType

    Private contraparteField As PersonaFisicaJuridicaType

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
''' Has no IDFactura; the entry is identified by Contraparte together with ClaveOperacion. These
''' match the first two members of LROperacionesSegurosType, with the same types.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
Public Class LRBajaRegistroLROperacionesSegurosType
    Inherits RegistroSii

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
''' Full OperacionesSeguros record. Contraparte and ClaveOperacion come first, as in the LRBaja
''' companion, followed by ImporteTotal and EntidadSucedida.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
Public Class LROperacionesSegurosType
    Inherits RegistroSii

    Private contraparteField As PersonaFisicaJuridicaType

    Private claveOperacionField As ClaveOperacionType

    ''' <summary>
    ''' The amount is kept as text, so the serializer writes it verbatim and nothing here checks
    ''' that it is numeric. The decimal separator and precision are whatever the caller produced.
    ''' For example, 1234.5.ToString() under a culture that uses a comma separator yields 1234,5 in
    ''' the XML.
    ''' </summary>
    Private importeTotalField As String

    ''' <summary>
    ''' Single-person type, the same as CabeceraConsultaSii.Titular; when left Nothing, the element
    ''' is omitted.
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

    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set(ByVal value As ClaveOperacionType)
            Me.claveOperacionField = value
        End Set
    End Property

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
''' Identified by Contraparte alone, which is also the first member of LRCobrosMetalicoType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
Public Class LRBajaCobrosMetalicoType
    Inherits RegistroSii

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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
Public Class LRCobrosMetalicoType
    Inherits RegistroSii

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Follows the same verbatim-text rule as LROperacionesSegurosType.ImporteTotal, so formatting
    ''' is up to the caller.
    ''' </summary>
    Private importeTotalField As String

    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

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
''' Identified by Contraparte alone, mirroring LRBajaCobrosMetalicoType member for member.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
Public Class LRBajaAgenciasViajesType
    Inherits RegistroSii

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
''' Has the same three members, in the same order, as LRCobrosMetalicoType. The two classes share no
''' base type other than RegistroSii, so code filling one cannot fill the other through a common
''' type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
Public Class LRAgenciasViajesType
    Inherits RegistroSii

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Text amount written as assigned, with no numeric check, like the other ImporteTotal members.
    ''' </summary>
    Private importeTotalField As String

    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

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
''' Unlike the other IDFactura-based LRBaja records, this one places IdentificacionBien between
''' IDFactura and RefExterna. All three are written in that order when set.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
Public Class LRBajaBienesInversionType
    Inherits RegistroSii

    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Free text written as assigned; no format is enforced here.
    ''' </summary>
    Private identificacionBienField As String

    Private refExternaField As String

    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
            Me.iDFacturaField = value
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
''' Full asset record: IDFactura first, then the asset data.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
Public Class LRBienesInversionType
    Inherits RegistroSii

    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Despite the plural name, this member is a single BienDeInversionType, so each record carries
    ''' exactly one BienesInversion element.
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
''' Here IDFactura is IDFacturaRecibidaNombreBCType, not the IDFacturaRecibidaType used by
''' LRFacturasRecibidasType. It is the same type as LRFiltroRecibidasType.ClavePaginacion and
''' RespuestaConsultaFacturaPagosType.IDFactura.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
Public Class LRBajaRecibidasType
    Inherits RegistroSii

    Private iDFacturaField As IDFacturaRecibidaNombreBCType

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
''' Full received-invoice record, written as IDFactura followed by FacturaRecibida.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
Public Class LRFacturasRecibidasType
    Inherits RegistroSii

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
''' Uses IDFacturaExpedidaBCType, which it shares with LRFiltroEmitidasType.ClavePaginacion and the
''' IDFactura of the InmueblesAdicionales and collections responses. The full record,
''' LRfacturasEmitidasType, uses IDFacturaExpedidaType instead.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
Public Class LRBajaExpedidasType
    Inherits RegistroSii

    Private iDFacturaField As IDFacturaExpedidaBCType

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
''' XmlType gives no TypeName, so the XML type name is the class name exactly as spelled, including
''' the lower-case f. That spelling is what appears in any xsi:type attribute or exported schema for
''' this record.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
Public Class LRfacturasEmitidasType
    Inherits RegistroSii

    Private iDFacturaField As IDFacturaExpedidaType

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
