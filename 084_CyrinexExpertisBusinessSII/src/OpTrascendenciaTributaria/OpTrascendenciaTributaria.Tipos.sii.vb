Option Strict Off
Option Explicit On

' Types of the SII web-service contract (OpTrascendenciaTributaria) that the proxies and the program's classes of this
' namespace use; taken from the web-reference copies of the same contract in the SII parts.
Namespace OpTrascendenciaTributaria

    ' AnulacionLRAgenciasViajesCompletedEventHandler: from 159_Cyrinex/src/Lornezo/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' Handler for the AnulacionLRAgenciasViajes completion event. Reading e.Result throws if the
    ''' call failed or was cancelled, so check e.Error and e.Cancelled first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub AnulacionLRAgenciasViajesCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLRAgenciasViajesCompletedEventArgs)

    ' AnulacionLRCobrosMetalicoCompletedEventHandler: from 159_Cyrinex/src/Lornezo/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' Handler for the AnulacionLRCobrosMetalico completion event, with the same rule for e.Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub AnulacionLRCobrosMetalicoCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLRCobrosMetalicoCompletedEventArgs)

    ' AnulacionLROperacionesSegurosCompletedEventHandler: from 159_Cyrinex/src/Lornezo/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' Handler for the AnulacionLROperacionesSeguros completion event, with the same rule for
    ''' e.Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub AnulacionLROperacionesSegurosCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLROperacionesSegurosCompletedEventArgs)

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

    ' ClaveTipoComunicacionType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    ''' <summary>
    ''' An unset variable of this type holds 0, which is A0, and is written as "A0". Once
    ''' serialized, it cannot be told apart from a deliberate A0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum ClaveTipoComunicacionType

        A0

        A1

        A4

        A5

        A6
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

    ' ConsultaLRAgenciasViajesCompletedEventHandler: from 159_Cyrinex/src/Lornezo/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' Handler for the ConsultaLRAgenciasViajes completion event, with the same rule for e.Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ConsultaLRAgenciasViajesCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRAgenciasViajesCompletedEventArgs)

    ' ConsultaLRCobrosMetalicoCompletedEventHandler: from 159_Cyrinex/src/Lornezo/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ConsultaLRCobrosMetalicoCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRCobrosMetalicoCompletedEventArgs)

    ' ConsultaLROperacionesSegurosCompletedEventHandler: from 159_Cyrinex/src/Lornezo/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ConsultaLROperacionesSegurosCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLROperacionesSegurosCompletedEventArgs)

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

    ' EstadoEnvioType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Enum EstadoEnvioType

        Correcto

        ParcialmenteCorrecto

        Incorrecto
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

    ' EstadoRegistroSIIType1: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    ''' <summary>
    ''' The suffix 1 only separates this from EstadoRegistroSIIType. On the wire the type is still
    ''' named EstadoRegistroSIIType, but in the RespuestaConsultaLR namespace, so the two are
    ''' distinct XML types. A value read from a query answer has to be converted before it is used
    ''' where the other type is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="EstadoRegistroSIIType", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum EstadoRegistroSIIType1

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

    ' MacrodatoType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum MacrodatoType

        S

        N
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

    ' RegPrevioGGEEoREDEMEoCompetenciaType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum RegPrevioGGEEoREDEMEoCompetenciaType

        S

        N
    End Enum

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

    ' ResultadoConsultaType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum ResultadoConsultaType

        ConDatos

        SinDatos
        ' The SII screens' (055) name for a query that returned records.
        <System.Xml.Serialization.XmlIgnore()> ConsultaCorrecta = ConDatos
    End Enum

    ' SimplificadaCualificadaType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.9.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum SimplificadaCualificadaType

        S

        N
    End Enum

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

    ' SuministroLRAgenciasViajesCompletedEventHandler: from 159_Cyrinex/src/Lornezo/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' Handler for the SuministroLRAgenciasViajes completion event, with the same rule for
    ''' e.Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SuministroLRAgenciasViajesCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRAgenciasViajesCompletedEventArgs)

    ' SuministroLRCobrosMetalicoCompletedEventHandler: from 159_Cyrinex/src/Lornezo/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SuministroLRCobrosMetalicoCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRCobrosMetalicoCompletedEventArgs)

    ' SuministroLROperacionesSegurosCompletedEventHandler: from 159_Cyrinex/src/Lornezo/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SuministroLROperacionesSegurosCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLROperacionesSegurosCompletedEventArgs)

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

    ' DetalleIVAEmitidaPrestacionType: from 137_CyrinexExpertisBusinessSIIFactur/src/Reference.2.vb
    ''' <summary>
    ''' Has no TipoRecargoEquivalencia or CuotaRecargoEquivalencia members. If such elements appear
    ''' inside a services breakdown, they are ignored when read into this type.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DetalleIVAEmitidaPrestacionType

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

        ''' <summary>
        ''' Text value that is not converted or checked here. The same holds for BaseImponible and
        ''' CuotaRepercutida below.
        ''' </summary>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property

        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set
                Me.cuotaRepercutidaField = value
            End Set
        End Property
    End Class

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

    ' RespuestaExpedidaCobroType: from 084_CyrinexExpertisBusinessSII/src/PagosRecibidos/BaseXML_PagosRecibidos.xsd.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaExpedidaCobroType

        ''' <summary>
        ''' IDFactura uses IDFacturaExpedidaBCType, the same identifier type the cobros query
        ''' responses use. Otherwise the members and their order match RespuestaRecibidaPagoType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

End Namespace
