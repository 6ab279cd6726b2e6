Option Strict Off
Option Explicit On

' Types of the SII web-service contract (PagosRecibidos) that the proxies and the program's classes of this
' namespace use; taken from the web-reference copies of the same contract in the SII parts.
Namespace PagosRecibidos

    ' CabeceraSiiCobrosPagos: from 084_CyrinexExpertisBusinessSII/src/PagosRecibidos/gipuzkoa/CabeceraSiiCobrosPagos.vb
    ''' <summary>
    ''' This header sits in the SuministroInformacion namespace even though it is carried inside a
    ''' cobros/pagos reply. IDVersionSii is written before Titular, following declaration order.
    ''' </summary>
    <System.SerializableAttribute(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class CabeceraSiiCobrosPagos

    	Private iDVersionSiiField As VersionSiiType

    	Private titularField As PersonaFisicaJuridicaESType


    	Public Property IDVersionSii() As VersionSiiType
    		Get
    			Return Me.iDVersionSiiField
    		End Get
    		Set(ByVal value As VersionSiiType)
    			Me.iDVersionSiiField = value
    		End Set
    	End Property


    	''' <summary>
    	''' Holds the holder's details. When it is Nothing, no Titular element is written.
    	''' </summary>
    	Public Property Titular() As PersonaFisicaJuridicaESType
    		Get
    			Return Me.titularField
    		End Get
    		Set(ByVal value As PersonaFisicaJuridicaESType)
    			Me.titularField = value
    		End Set
    	End Property
    End Class

    ' CausaExencionType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum CausaExencionType

        E1

        E2

        E3

        E4

        E5

        E6
    End Enum

    ' ClaveOperacionType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum ClaveOperacionType

        A

        B
    End Enum

    ' ClaveTipoFacturaType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    ''' <summary>
    ''' Members without explicit values are numbered in declaration order, from F1 = 0 to LC = 11.
    ''' Inserting or reordering members changes the number behind each code, while the XML text,
    ''' which is the member name, stays the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum ClaveTipoFacturaType

        F1

        F2

        R1

        R2

        R3

        R4

        R5

        F3

        F4

        F5

        F6

        LC
    End Enum

    ' ClaveTipoRectificativaType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum ClaveTipoRectificativaType

        S

        I

        ''' <summary>
        ''' The XML text of this member is a single space. The serializer matches enum text exactly,
        ''' so trimming the value on either side of the wire stops it matching, and reading the
        ''' document then fails.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute(" ")> _
        Item
    End Enum

    ' CompletaSinDestinatarioType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum CompletaSinDestinatarioType

        S

        N
    End Enum

    ' CountryMiembroType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    ''' <summary>
    ''' This uses the same codes as CountryType2 but numbers them differently: DE is 0 here and 2
    ''' there, so convert by name. A code that is absent from this list cannot be held in a field of
    ''' this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum CountryMiembroType

        DE

        AT

        BE

        BG

        CZ

        CY

        HR

        DK

        SK

        SI

        EE

        FI

        FR

        GR

        HU

        IE

        IT

        LV

        LT

        LU

        MT

        NL

        PL

        PT

        GB

        RO

        SE
    End Enum

    ' CountryType2: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    ''' <summary>
    ''' Names in square brackets, such as [DO], [IN], [IS], [ME], [AS] and [TO], are VB keywords
    ''' escaped so they can be member names. The brackets are not part of the name, and the XML text
    ''' is the bare two letters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum CountryType2

        AF

        AL

        DE

        AD

        AO

        AI

        AQ

        AG

        SA

        DZ

        AR

        AM

        AW

        AU

        AT

        AZ

        BS

        BH

        BD

        BB

        BE

        BZ

        BJ

        BM

        BY

        BO

        BA

        BW

        BV

        BR

        BN

        BG

        BF

        BI

        BT

        CV

        KY

        KH

        CM

        CA

        CF

        CC

        CO

        KM

        CG

        CD

        CK

        KP

        KR

        CI

        CR

        HR

        CU

        TD

        CZ

        CL

        CN

        CY

        CW

        DK

        DM

        [DO]

        EC

        EG

        AE

        ER

        SK

        SI

        ES

        US

        EE

        ET

        FO

        PH

        FI

        FJ

        FR

        GA

        GM

        GE

        GS

        GH

        GI

        GD

        GR

        GL

        GU

        GT

        GG

        GN

        GQ

        GW

        GY

        HT

        HM

        HN

        HK

        HU

        [IN]

        ID

        IR

        IQ

        IE

        IM

        [IS]

        IL

        IT

        JM

        JP

        JE

        JO

        KZ

        KE

        KG

        KI

        KW

        LA

        LS

        LV

        LB

        LR

        LY

        LI

        LT

        LU

        XG

        MO

        MK

        MG

        MY

        MW

        MV

        ML

        MT

        FK

        MP

        MA

        MH

        MU

        MR

        YT

        UM

        MX

        FM

        MD

        MC

        MN

        [ME]

        MS

        MZ

        MM

        NA

        NR

        CX

        NP

        NI

        NE

        NG

        NU

        NF

        NO

        NC

        NZ

        IO

        OM

        NL

        BQ

        PK

        PW

        PA

        PG

        PY

        PE

        PN

        PF

        PL

        PT

        PR

        QA

        GB

        RW

        RO

        RU

        SB

        SV

        WS

        [AS]

        KN

        SM

        SX

        PM

        VC

        SH

        LC

        ST

        SN

        RS

        SC

        SL

        SG

        SY

        SO

        LK

        SZ

        ZA

        SD

        SS

        SE

        CH

        SR

        TH

        TW

        TZ

        TJ

        PS

        TF

        TL

        TG

        TK

        [TO]

        TT

        TN

        TC

        TM

        TR

        TV

        UA

        UG

        UY

        UZ

        VU

        VA

        VE

        VN

        VG

        VI

        WF

        YE

        DJ

        ZM

        ZW

        QU

        XB

        XU

        XN
    End Enum

    ' CuponType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum CuponType

        S

        N
    End Enum

    ' DatosInmuebleType: from 225_CyrinexExpertisBusinessSIIPagosR/src/Reference.vb
    ''' <summary>
    ''' Holds SituacionInmueble and ReferenciaCatastral as received; the reference is kept as a
    ''' plain string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DatosInmuebleType

        Private situacionInmuebleField As SituacionInmuebleType

        Private referenciaCatastralField As String

        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set
                Me.situacionInmuebleField = value
            End Set
        End Property

        Public Property ReferenciaCatastral() As String
            Get
                Return Me.referenciaCatastralField
            End Get
            Set
                Me.referenciaCatastralField = value
            End Set
        End Property
    End Class

    ' DatosPagoCobroType: from 225_CyrinexExpertisBusinessSIIPagosR/src/Reference.vb
    ''' <summary>
    ''' One payment: date, amount, means and account-or-means string. Medio has no Specified flag,
    ''' so it is always written, as its zero value when not set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DatosPagoCobroType

        Private fechaField As String

        Private importeField As String

        Private medioField As MedioPagoType

        Private cuenta_O_MedioField As String

        ''' <summary>
        ''' Sent verbatim; the date format is whatever the caller put in the string.
        ''' </summary>
        Public Property Fecha() As String
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property

        ''' <summary>
        ''' The amount travels exactly as this string holds it, since no numeric formatting is
        ''' applied here. A string built under a culture that uses a comma as the decimal separator
        ''' is sent with the comma.
        ''' </summary>
        Public Property Importe() As String
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property

        Public Property Medio() As MedioPagoType
            Get
                Return Me.medioField
            End Get
            Set
                Me.medioField = value
            End Set
        End Property

        Public Property Cuenta_O_Medio() As String
            Get
                Return Me.cuenta_O_MedioField
            End Get
            Set
                Me.cuenta_O_MedioField = value
            End Set
        End Property
    End Class

    ' DatosPresentacion2Type: from 225_CyrinexExpertisBusinessSIIPagosR/src/Reference.vb
    ''' <summary>
    ''' Submission details returned with each record: submitter NIF, timestamp and CSV, all kept as
    ''' the strings received, with no parsing here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DatosPresentacion2Type

        Private nIFPresentadorField As String

        Private timestampPresentacionField As String

        Private cSVField As String

        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set
                Me.nIFPresentadorField = value
            End Set
        End Property

        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set
                Me.timestampPresentacionField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class

    ' DesgloseRectificacionType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DesgloseRectificacionType

        ''' <summary>
        ''' Held as text, each corrected figure keeps whatever sign and scale the reply carried. A
        ''' leading minus stays part of the string.
        ''' </summary>
        Private baseRectificadaField As String

        Private cuotaRectificadaField As String

        Private cuotaRecargoRectificadoField As String

        '''<remarks/>
        Public Property BaseRectificada() As String
            Get
                Return Me.baseRectificadaField
            End Get
            Set
                Me.baseRectificadaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRectificada() As String
            Get
                Return Me.cuotaRectificadaField
            End Get
            Set
                Me.cuotaRectificadaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me.cuotaRecargoRectificadoField
            End Get
            Set
                Me.cuotaRecargoRectificadoField = value
            End Set
        End Property
    End Class

    ' EmitidaPorTercerosType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum EmitidaPorTercerosType

        S

        N
    End Enum

    ' EstadoCuadreType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum EstadoCuadreType

        <System.Xml.Serialization.XmlEnumAttribute("1")> _
        Item1

        <System.Xml.Serialization.XmlEnumAttribute("2")> _
        Item2

        <System.Xml.Serialization.XmlEnumAttribute("3")> _
        Item3

        <System.Xml.Serialization.XmlEnumAttribute("4")> _
        Item4

        <System.Xml.Serialization.XmlEnumAttribute("5")> _
        Item5
    End Enum

    ' EstadoRegistroSIIType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    ''' <summary>
    ''' This has the same three members in the same order as EstadoRegistroSIIType1. A numeric cast
    ''' between them maps Correcta to Correcta only while both orders stay as they are; converting
    ''' by name does not depend on order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum EstadoRegistroSIIType

        Correcta

        AceptadaConErrores

        Anulada
    End Enum

    ' EstadoRegistroType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    ''' <summary>
    ''' Correcto and Incorrecto also occur in EstadoEnvioType, with matching numbers 0 and 2, but
    ''' the middle members differ by name. Converting by name fails for AceptadoConErrores.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Enum EstadoRegistroType

        Correcto

        AceptadoConErrores

        Incorrecto
    End Enum

    ' FacturaARType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum FacturaARType

        S

        N
    End Enum

    ' FacturaModificadaType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum FacturaModificadaType

        S

        N
    End Enum

    ' IDFacturaRecibidaNombreBCType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.2.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaNombreBCType

        Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ' IDFacturaRecibidaNombreBCTypeIDEmisorFactura: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.2.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        ''' <summary>
        ''' NombreRazon is written before the NIF or IDOtro element chosen by Item.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' A String here is written as a NIF element and an IDOtroType as IDOtro. On read, the
        ''' element name decides which type comes back, so test with TypeOf before casting. Any
        ''' other type throws when serialized.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ' IDOtroType: from 225_CyrinexExpertisBusinessSIIPagosR/src/Reference.vb
    ''' <summary>
    ''' Identifier other than a NIF. The country is optional through CodigoPaisSpecified; IDType has
    ''' no Specified companion, so it is always written, as its zero value when never set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDOtroType

        Private codigoPaisField As CountryType2

        Private codigoPaisFieldSpecified As Boolean

        Private iDTypeField As PersonaFisicaJuridicaIDTypeType

        Private idField As String

        Public Property CodigoPais() As CountryType2
            Get
                Return Me.codigoPaisField
            End Get
            Set
                Me.codigoPaisField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer writes CodigoPais only when this is True. Setting CodigoPais alone leaves
        ''' it False, and the country is omitted. When reading a response, it becomes True only if
        ''' the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CodigoPaisSpecified() As Boolean
            Get
                Return Me.codigoPaisFieldSpecified
            End Get
            Set
                Me.codigoPaisFieldSpecified = value
            End Set
        End Property

        Public Property IDType() As PersonaFisicaJuridicaIDTypeType
            Get
                Return Me.iDTypeField
            End Get
            Set
                Me.iDTypeField = value
            End Set
        End Property

        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class

    ' IdOperacionesTrascendenciaTributariaType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' The XML text runs from "01" to "16", while the numeric values run from 0 to 15: Item10
        ''' is 9.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("01")> _
        Item01

        <System.Xml.Serialization.XmlEnumAttribute("02")> _
        Item02

        <System.Xml.Serialization.XmlEnumAttribute("03")> _
        Item03

        <System.Xml.Serialization.XmlEnumAttribute("04")> _
        Item04

        <System.Xml.Serialization.XmlEnumAttribute("05")> _
        Item05

        <System.Xml.Serialization.XmlEnumAttribute("06")> _
        Item06

        <System.Xml.Serialization.XmlEnumAttribute("07")> _
        Item07

        <System.Xml.Serialization.XmlEnumAttribute("08")> _
        Item08

        <System.Xml.Serialization.XmlEnumAttribute("09")> _
        Item09

        <System.Xml.Serialization.XmlEnumAttribute("10")> _
        Item10

        <System.Xml.Serialization.XmlEnumAttribute("11")> _
        Item11

        <System.Xml.Serialization.XmlEnumAttribute("12")> _
        Item12

        <System.Xml.Serialization.XmlEnumAttribute("13")> _
        Item13

        <System.Xml.Serialization.XmlEnumAttribute("14")> _
        Item14

        <System.Xml.Serialization.XmlEnumAttribute("15")> _
        Item15

        <System.Xml.Serialization.XmlEnumAttribute("16")> _
        Item16
    End Enum

    ' IndicadorPaginacionType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    ''' <summary>
    ''' This type is in the RespuestaConsultaLR namespace, so it is only read from query answers; S
    ''' is 0, so an unset variable reads as S.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum IndicadorPaginacionType

        S

        N
    End Enum

    ' LRPagosEmitidasType: from 225_CyrinexExpertisBusinessSIIPagosR/src/Reference.vb
    ''' <summary>
    ''' One invoice key paired with the payments reported for it; each entry of RegistroLRPagos is
    ''' one of these.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
    Public Class LRPagosEmitidasType

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private pagosField() As DatosPagoCobroType

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized inside a Pagos wrapper holding one Pago element per entry; a Nothing array
        ''' omits the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Pago", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
            "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd", IsNullable:=false)>  _
        Public Property Pagos() As DatosPagoCobroType()
            Get
                Return Me.pagosField
            End Get
            Set
                Me.pagosField = value
            End Set
        End Property
    End Class

    ' MacrodatoType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum MacrodatoType

        S

        N
    End Enum

    ' OperacionIntracomunitariaTypeClaveDeclarado: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    ''' <summary>
    ''' AnonymousType means the XML type is declared inline inside an element of
    ''' SuministroInformacion.xsd and has no name of its own in the schema.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum OperacionIntracomunitariaTypeClaveDeclarado

        D = 0

        R = 1
    End Enum

    ' OperacionIntracomunitariaTypeTipoOperacion: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum OperacionIntracomunitariaTypeTipoOperacion

        A = 0

        B = 1
    End Enum

    ' PersonaFisicaJuridicaESType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.6.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class PersonaFisicaJuridicaESType

        ''' <summary>
        ''' NIFRepresentante is a separate member from NIF, so a representative's number never
        ''' replaces the holder's own NIF here.
        ''' </summary>
        Private nombreRazonField As String

        Private nIFRepresentanteField As String

        Private nIFField As String

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property

        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set
                Me.nIFRepresentanteField = value
            End Set
        End Property

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class

    ' PersonaFisicaJuridicaIDTypeType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    ''' <summary>
    ''' Codes start at "02", so Item02 is numerically 0 and is also the value of an unset variable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum PersonaFisicaJuridicaIDTypeType

        <System.Xml.Serialization.XmlEnumAttribute("02")> _
        Item02

        <System.Xml.Serialization.XmlEnumAttribute("03")> _
        Item03

        <System.Xml.Serialization.XmlEnumAttribute("04")> _
        Item04

        <System.Xml.Serialization.XmlEnumAttribute("05")> _
        Item05

        <System.Xml.Serialization.XmlEnumAttribute("06")> _
        Item06

        <System.Xml.Serialization.XmlEnumAttribute("07")> _
        Item07
    End Enum

    ' PersonaFisicaJuridicaType: from 225_CyrinexExpertisBusinessSIIPagosR/src/Reference.vb
    ''' <summary>
    ''' Party with a name, an optional representative NIF, and an identifier in Item that is either
    ''' NIF or IDOtro.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaType

        Private nombreRazonField As String

        Private nIFRepresentanteField As String

        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property

        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set
                Me.nIFRepresentanteField = value
            End Set
        End Property

        ''' <summary>
        ''' Same choice as the invoice issuer: String becomes NIF, IDOtroType becomes IDOtro, and
        ''' any other type fails serialization.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ' PersonaFisicaJuridicaUnicaESType: from 225_CyrinexExpertisBusinessSIIPagosR/src/Reference.vb
    ''' <summary>
    ''' A party identified only by NIF, with no IDOtro alternative.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaUnicaESType

        Private nombreRazonField As String

        Private nIFField As String

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class

    ' RegPrevioGGEEoREDEMEoCompetenciaType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum RegPrevioGGEEoREDEMEoCompetenciaType

        S

        N
    End Enum

    ' RegistroRespuestaConsultaCobrosType: from 225_CyrinexExpertisBusinessSIIPagosR/src/Reference.vb
    ''' <summary>
    ''' Same shape as the payment query record, with the payment data under DatosCobro instead of
    ''' DatosPago.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaCobrosType

        Private datosCobroField As DatosPagoCobroType

        Private datosPresentacionField As DatosPresentacion2Type

        Public Property DatosCobro() As DatosPagoCobroType
            Get
                Return Me.datosCobroField
            End Get
            Set
                Me.datosCobroField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaInmueblesAdicionalesType: from 225_CyrinexExpertisBusinessSIIPagosR/src/Reference.vb
    ''' <summary>
    ''' Pairs the DatosInmueblesAdicionales block with the submission details returned for it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaInmueblesAdicionalesType

        Private datosInmueblesAdicionalesField As DatosInmuebleType

        Private datosPresentacionField As DatosPresentacion2Type

        Public Property DatosInmueblesAdicionales() As DatosInmuebleType
            Get
                Return Me.datosInmueblesAdicionalesField
            End Get
            Set
                Me.datosInmueblesAdicionalesField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaPagosType: from 225_CyrinexExpertisBusinessSIIPagosR/src/Reference.vb
    ''' <summary>
    ''' One registered payment returned by a query, paired with the details of its submission.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaPagosType

        Private datosPagoField As DatosPagoCobroType

        Private datosPresentacionField As DatosPresentacion2Type

        Public Property DatosPago() As DatosPagoCobroType
            Get
                Return Me.datosPagoField
            End Get
            Set
                Me.datosPagoField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ' RespuestaLRPagosRecibidasType: from 084_CyrinexExpertisBusinessSII/src/PagosRecibidos/gipuzkoa/RespuestaLRPagosRecibidasType.vb
    ''' <summary>
    ''' Adds per-line results after the inherited CSV, DatosPresentacion, Cabecera and EstadoEnvio
    ''' elements.
    ''' </summary>
    <System.SerializableAttribute(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRPagosRecibidasType
        Inherits RespuestaCobrosPagosType

        Private respuestaLineaField() As RespuestaRecibidaPagoType

        ''' <summary>
        ''' Each result is a repeated RespuestaLinea element with no wrapper. The array is Nothing when
        ''' the reply contains no lines, so test it before iterating.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaPagoType())
                Me.respuestaLineaField = Value
            End Set
        End Property
    End Class

    ' RespuestaOperacionesSegurosType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.6.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosType

        ''' <summary>
        ''' Not a withdrawal line. Along with the fields the withdrawal lines share, it carries
        ''' ClaveOperacion and RegistroDuplicado.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Stays Nothing unless the answer includes this element.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Text, not a number; parse before comparing, and allow for Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' ResultadoConsultaType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum ResultadoConsultaType

        ConDatos

        SinDatos
        ' The SII screens' (055) name for a query that returned records.
        <System.Xml.Serialization.XmlIgnore()> Correcta = ConDatos
    End Enum

    ' SimplificadaCualificadaType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum SimplificadaCualificadaType

        S

        N
    End Enum

    ' SujetaPrestacionTypeNoExenta: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.2.vb
    ''' <summary>
    ''' Inline schema type for the NoExenta element inside SujetaPrestacionType. Its class name
    ''' never appears in the XML.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SujetaPrestacionTypeNoExenta

        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType

        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set
                Me.tipoNoExentaField = value
            End Set
        End Property

        ''' <summary>
        ''' Items are DetalleIVA elements of the shorter DetalleIVAEmitidaPrestacionType. The array
        ''' is Nothing when the wrapper is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ' SujetaTypeNoExenta: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.2.vb
    ''' <summary>
    ''' Inline schema type for the NoExenta element inside SujetaType. Its class name never appears
    ''' in the XML.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SujetaTypeNoExenta

        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        Private desgloseIVAField() As DetalleIVAEmitidaType

        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set
                Me.tipoNoExentaField = value
            End Set
        End Property

        ''' <summary>
        ''' Items are DetalleIVA elements inside a DesgloseIVA wrapper. The array is Nothing when
        ''' the wrapper is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ' SuministroLRPagosRecibidas: from 225_CyrinexExpertisBusinessSIIPagosR/src/Reference.vb
    ''' <summary>
    ''' Request body for SuministroLRPagosRecibidas. AnonymousType means the schema declares it
    ''' inline under its element, so the element name comes from the parameter attribute on the
    ''' service method, not from this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
    Public Class SuministroLRPagosRecibidas
        Inherits SuministroInformacionCobrosPagos

        Private registroLRPagosField() As LRPagosEmitidasType

        ''' <summary>
        ''' Serialized as a sequence of RegistroLRPagos elements with no wrapping element; a Nothing
        ''' or empty array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRPagos")>  _
        Public Property RegistroLRPagos() As LRPagosEmitidasType()
            Get
                Return Me.registroLRPagosField
            End Get
            Set
                Me.registroLRPagosField = value
            End Set
        End Property
    End Class

    ' TipoPeriodoType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    ''' <summary>
    ''' The XML text comes from the XmlEnum attribute, not the member name: Item0A is written as
    ''' "0A" and Item1T as "1T". A variable of this type that is never set holds 0, which is Item01,
    ''' and is written as "01".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum TipoPeriodoType

        <System.Xml.Serialization.XmlEnumAttribute("01")> _
        Item01

        <System.Xml.Serialization.XmlEnumAttribute("02")> _
        Item02

        <System.Xml.Serialization.XmlEnumAttribute("03")> _
        Item03

        <System.Xml.Serialization.XmlEnumAttribute("04")> _
        Item04

        <System.Xml.Serialization.XmlEnumAttribute("05")> _
        Item05

        <System.Xml.Serialization.XmlEnumAttribute("06")> _
        Item06

        <System.Xml.Serialization.XmlEnumAttribute("07")> _
        Item07

        <System.Xml.Serialization.XmlEnumAttribute("08")> _
        Item08

        <System.Xml.Serialization.XmlEnumAttribute("09")> _
        Item09

        <System.Xml.Serialization.XmlEnumAttribute("10")> _
        Item10

        <System.Xml.Serialization.XmlEnumAttribute("11")> _
        Item11

        <System.Xml.Serialization.XmlEnumAttribute("12")> _
        Item12

        <System.Xml.Serialization.XmlEnumAttribute("0A")> _
        Item0A

        <System.Xml.Serialization.XmlEnumAttribute("1T")> _
        Item1T

        <System.Xml.Serialization.XmlEnumAttribute("2T")> _
        Item2T

        <System.Xml.Serialization.XmlEnumAttribute("3T")> _
        Item3T

        <System.Xml.Serialization.XmlEnumAttribute("4T")> _
        Item4T
    End Enum

    ' VariosDestinatariosType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    ''' <summary>
    ''' S is 0 here and in the other S/N types in this file, so a variable left unset is written as
    ''' "S", not "N".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum VariosDestinatariosType

        S

        N
    End Enum

    ' VersionSiiType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum VersionSiiType

        ''' <summary>
        ''' This is the only member, so every value of this type is written as "1.1".
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("1.1")> _
        Item11
    End Enum

    ' MedioPagoType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    ''' <summary>
    ''' The XML text is the two-digit code from the attribute; an unset variable is written as "01".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum MedioPagoType

        <System.Xml.Serialization.XmlEnumAttribute("01")> _
        Item01

        <System.Xml.Serialization.XmlEnumAttribute("02")> _
        Item02

        <System.Xml.Serialization.XmlEnumAttribute("03")> _
        Item03

        <System.Xml.Serialization.XmlEnumAttribute("04")> _
        Item04

        <System.Xml.Serialization.XmlEnumAttribute("05")> _
        Item05
    End Enum

    ' RegistroDuplicadoType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class RegistroDuplicadoType

        ''' <summary>
        ''' Describes the earlier record that a response line collides with. It is bound to the
        ''' SuministroInformacion.xsd namespace, unlike the response types around it. Its child
        ''' elements are read in that namespace, so changing the namespace would leave
        ''' EstadoRegistro and the error fields unset.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' Typed as EstadoRegistroSIIType, which is a separate type from the EstadoRegistroType
        ''' used on response lines.
        ''' </summary>
        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Declared as String because the element is xs:integer, which has no size limit.
        ''' XmlSerializer refuses DataType "integer" on Integer or Long and throws when the
        ''' serializer is built. Leading zeros and values beyond Long range survive intact; compare
        ''' codes as text or parse them with a range check.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

    ' RespuestaCobrosPagosType: from 084_CyrinexExpertisBusinessSII/src/PagosRecibidos/gipuzkoa/RespuestaCobrosPagosType.vb
    ''' <summary>
    ''' Base of the payments and collections submission replies. The two XmlInclude entries let
    ''' RespuestaLRPagosRecibidasType and RespuestaLRCobrosEmitidasType be read and written as
    ''' xsi:type wherever this type is declared. A subclass that is not listed cannot go through
    ''' this base type.
    ''' </summary>
    <System.SerializableAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRPagosRecibidasType)), System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRCobrosEmitidasType))> _
    Public Class RespuestaCobrosPagosType

        ''' <summary>
        ''' Kept as the raw text of the reply; Nothing when there is no CSV element.
        ''' </summary>
        Private cSVField As String

        Private datosPresentacionField As DatosPresentacionType

        Private cabeceraField As CabeceraSiiCobrosPagos

        Private estadoEnvioField As EstadoEnvioType

        ''' <summary>
        ''' Element order follows declaration order: CSV, DatosPresentacion, Cabecera, EstadoEnvio,
        ''' and then whatever members the subclass adds.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = Value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacionType)
                Me.datosPresentacionField = Value
            End Set
        End Property

        Public Property Cabecera() As CabeceraSiiCobrosPagos
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiCobrosPagos)
                Me.cabeceraField = Value
            End Set
        End Property

        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set(ByVal value As EstadoEnvioType)
                Me.estadoEnvioField = Value
            End Set
        End Property
    End Class

    ' RespuestaOperacionesSegurosTypePeriodoLiquidacion: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
        "ciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion

        ''' <summary>
        ''' Holds a settlement year and period. The class maps an anonymous schema type
        ''' (AnonymousType:=true), so its name never appears in the XML. It is not interchangeable
        ''' with the three other PeriodoLiquidacion classes, even though their members are
        ''' identical.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' Kept as text, so the year stays exactly as received, leading zeros included. Parse it
        ''' where a number is needed.
        ''' </summary>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ' SituacionInmuebleType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum SituacionInmuebleType

        ''' <summary>
        ''' The XML text is the digit from the attribute, while the numbers start at 0: Item1 is 0
        ''' and Item4 is 3.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("1")> _
        Item1

        <System.Xml.Serialization.XmlEnumAttribute("2")> _
        Item2

        <System.Xml.Serialization.XmlEnumAttribute("3")> _
        Item3

        <System.Xml.Serialization.XmlEnumAttribute("4")> _
        Item4
    End Enum

    ' SuministroInformacionCobrosPagos: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/Reference.vb
    ''' <summary>
    ''' Shared base for the submission request, holding only the header. The header element is
    ''' qualified by this type's namespace, not by the derived request's.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SuministroInformacionCobrosPagos

        Private cabeceraField As CabeceraSiiCobrosPagos

        Public Property Cabecera() As CabeceraSiiCobrosPagos
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ' TipoOperacionSujetaNoExentaType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    ''' <summary>
    ''' The explicit values fix only the numbers; the XML text is still S1, S2 or S3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum TipoOperacionSujetaNoExentaType

        S1 = 0

        S2 = 1

        S3 = 2
    End Enum

    ' EstadoEnvioType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Enum EstadoEnvioType

        Correcto

        ParcialmenteCorrecto

        Incorrecto
    End Enum

    ' RespuestaLRCobrosEmitidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/Reference.vb
    ''' <summary>
    ''' Reply to a submission. This type and its base sit in a namespace other than the one on the
    ''' return element in siiService, and their child elements are matched against this namespace.
    ''' Elements in any other namespace are skipped and the members stay Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class RespuestaLRCobrosEmitidasType
        Inherits RespuestaCobrosPagosType

        Private respuestaLineaField() As RespuestaExpedidaCobroType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaExpedidaCobroType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

End Namespace
