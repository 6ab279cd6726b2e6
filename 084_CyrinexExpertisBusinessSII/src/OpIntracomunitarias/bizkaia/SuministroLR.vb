' Holds the data shapes of submission and cancellation records for the SuministroLR schema, each
' inheriting RegistroSii and exposing its data only through plain get/set wrappers over private
' fields. XmlSerializer reads and writes these public properties as child elements named after the
' properties, in declaration order, with members inherited from the base type ahead of them.
' Cancellation classes carry only the members that identify a record, while submission classes add
' the amounts, counterparties and invoice body. No setter validates, trims or converts its input,
' so the caller must fill each record completely and in schema form before it is serialized.
' Option Compare Text makes string comparisons with = and Like case-insensitive in this file, but
' no class here compares strings, so it changes nothing in them.
Option Compare Text

Namespace OpIntracomunitarias.bizkaia

    ''' <summary>
    ''' Cancellation of an intra-community operation. The record is identified by the same
    ''' IDFacturaComunitariaType used as the key in the intra-community query.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' Backs IDFactura, the element that locates the record to cancel. It must be filled with
        ''' the same values that were sent when the record was submitted, because nothing here looks
        ''' the record up.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Backs RefExterna. While it is Nothing, XmlSerializer leaves the element out; an empty
        ''' string still writes an empty element.
        ''' </summary>
        Private refExternaField As String

        ''' <summary>
        ''' Declared before RefExterna, so its element is written first. Moving the two properties
        ''' changes the element order in the output.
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
        ''' Optional caller reference, passed through exactly as given.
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
    ''' Cancellation of an insurance operation record. It carries only the two members that lead
    ''' LROperacionesSegurosType, Contraparte and ClaveOperacion, and no amount.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' Counterparty that, together with ClaveOperacion, picks out the insurance record to
        ''' cancel.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Written first; the setter accepts Nothing, and the element is then omitted from the
        ''' output.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Written after Contraparte. The setter checks nothing, so the key must match the one used
        ''' when the record was submitted.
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
    ''' Insurance operation submission. Contraparte and ClaveOperacion come first, matching the
    ''' cancellation type.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LROperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' Counterparty of the insurance operation, written as the first element of the record.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' The amount is a String, so no numeric formatting or culture conversion happens here. The
        ''' decimal text must already be in the form the schema accepts.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Typed PersonaFisicaJuridicaUnicaESType, not PersonaFisicaJuridicaType like Contraparte.
        ''' A counterparty object cannot be reused here.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Same type as LRBajaRegistroLROperacionesSegurosType.Contraparte, so one counterparty
        ''' object can be assigned to both the submission and its cancellation.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Declared second, so it is written between Contraparte and ImporteTotal.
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
        ''' Output follows the text exactly. For example, "1234.50" is written as 1234.50, while a
        ''' Decimal turned to text under a comma-decimal culture gives "1234,50" and is written with
        ''' the comma. Format the amount with the invariant culture before assigning it.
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
        ''' Last element of the record. Left Nothing, it is skipped by XmlSerializer, so it only
        ''' needs setting when the record refers to a succeeded entity.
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
    ''' Cancellation of a cash receipt record, identified by counterparty alone.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRBajaCobrosMetalicoType
        Inherits RegistroSii

        ''' <summary>
        ''' The only identifying member, so the counterparty data must match the submitted record.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' A record with this left Nothing serializes with no identifying element at all.
        ''' </summary>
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
    ''' Cash receipt submission. It has the same three members as LRAgenciasViajesType, but the
    ''' types are separate and cannot be assigned to each other.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRCobrosMetalicoType
        Inherits RegistroSii

        ''' <summary>
        ''' Counterparty of the cash receipt, written first.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' String amount written verbatim, as in LROperacionesSegurosType.ImporteTotal.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Written after ImporteTotal because of declaration order. Nothing leaves the element out.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Same type as LRBajaCobrosMetalicoType.Contraparte, so the object can be reused for the
        ''' matching cancellation.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Example: "3000.00" goes out unchanged. Any grouping separators or surrounding spaces in
        ''' the string also go out unchanged.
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
        ''' Accepts only PersonaFisicaJuridicaUnicaESType, so a Contraparte value cannot be assigned
        ''' here without building a new object.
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
    ''' Cancellation of a travel agency record, identified by counterparty alone.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRBajaAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' The only identifying member, so the counterparty data must match the submitted record.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Same type as LRAgenciasViajesType.Contraparte, so the submission's counterparty can be
        ''' reused to cancel it.
        ''' </summary>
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
    ''' Travel agency submission, with the same shape as LRCobrosMetalicoType.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' Counterparty of the travel agency operation, written first.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' String amount written verbatim.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Same type as the other EntidadSucedida fields in this file, so the same object can be
        ''' shared between records.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Declared first, so its element leads the record.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized exactly as stored. For example, "250" stays "250" and is not padded to two
        ''' decimals.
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
        ''' Written last; Nothing makes XmlSerializer omit it.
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
    ''' Cancellation of an investment goods record. IdentificacionBien is needed in addition to the
    ''' invoice identity, and the two elements are written in that order.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRBajaBienesInversionType
        Inherits RegistroSii

        ''' <summary>
        ''' Same type as LRBienesInversionType.IDFactura, so the submitted identity can be reused
        ''' for the cancellation.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' A plain string that must match the goods entry of the submitted record exactly, since
        ''' nothing here normalizes it.
        ''' </summary>
        Private identificacionBienField As String

        ''' <summary>
        ''' Third element; omitted when Nothing.
        ''' </summary>
        Private refExternaField As String

        ''' <summary>
        ''' Written first, before IdentificacionBien.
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
        ''' Declared between IDFactura and RefExterna, which fixes its element position.
        ''' </summary>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        ''' <summary>
        ''' Optional external reference, copied through unchanged.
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
    ''' Investment goods submission. BienesInversion holds a single BienDeInversionType, not a list,
    ''' so this class carries one goods entry per record.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRBienesInversionType
        Inherits RegistroSii

        ''' <summary>
        ''' Identity of the invoice that the goods entry belongs to; written before BienesInversion.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' One BienDeInversionType per record. Reporting several goods from one invoice takes
        ''' several records that repeat the same IDFactura.
        ''' </summary>
        Private bienesInversionField As BienDeInversionType

        ''' <summary>
        ''' Same type as LRBajaBienesInversionType.IDFactura, so the object can be reused for the
        ''' cancellation.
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
        ''' Setting this to Nothing leaves the record with only its identity in the output.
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
    ''' Cancellation of a received invoice. Its IDFactura is IDFacturaRecibidaNombreBCType, while
    ''' LRFacturasRecibidasType uses IDFacturaRecibidaType, so the identity must be rebuilt rather
    ''' than assigned.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRBajaRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' The rebuilt identity must carry the same values as the IDFacturaRecibidaType that was
        ''' submitted.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private refExternaField As String

        ''' <summary>
        ''' Written first, ahead of RefExterna.
        ''' </summary>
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
    ''' Received invoice submission. The identity comes first, then the invoice body.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRFacturasRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Identity of the received invoice, written before the body. LRBajaRecibidasType uses a
        ''' different type for this.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        ''' <summary>
        ''' Holds the invoice body. Its own child elements take the SuministroInformacion namespace
        ''' from FacturaRecibidaType's XmlType, while this element stays in the SuministroLR
        ''' namespace.
        ''' </summary>
        Private facturaRecibidaField As FacturaRecibidaType

        ''' <summary>
        ''' Declared first, so its element precedes FacturaRecibida.
        ''' </summary>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing drops the whole body element, leaving only the identity in the record.
        ''' </summary>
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
    ''' Body of a received invoice, in the SuministroInformacion namespace. XmlSerializer writes the
    ''' members inherited from FacturaType before the four declared here.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class FacturaRecibidaType
        Inherits FacturaType

        ''' <summary>
        ''' Breakdown of the invoice, written first among the four members declared here.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        ''' <summary>
        ''' Counterparty of the received invoice, written after DesgloseFactura because of
        ''' declaration order.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' String, written verbatim with no date formatting.
        ''' </summary>
        Private fechaRegContableField As String

        ''' <summary>
        ''' String amount written verbatim, with no numeric formatting or culture conversion.
        ''' </summary>
        Private cuotaDeducibleField As String

        ''' <summary>
        ''' Setter stores the object as given; Nothing omits the breakdown element.
        ''' </summary>
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(ByVal value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Same type as the Contraparte members of the LR classes above, so a counterparty object
        ''' built for those can be assigned here.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Because the value is a string, no DateTime parsing or culture formatting happens; the
        ''' caller supplies the text in the layout the schema expects.
        ''' </summary>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(ByVal value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        ''' <summary>
        ''' Last element of the body. For example, "21.00" is written as 21.00, and the text is
        ''' never checked against the amounts in DesgloseFactura.
        ''' </summary>
        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set(ByVal value As String)
                Me.cuotaDeducibleField = value
            End Set
        End Property
    End Class

End Namespace
