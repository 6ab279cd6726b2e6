' Declares the coded value sets that XmlSerializer uses to write and read the SII messages for the
' Gipuzkoa tax service's BienesInversion submission. It also declares the delegate type for the
' completion event of that submission when it runs asynchronously. Each enum is bound by XmlType
' to one of three schema namespaces: SuministroInformacion, RespuestaSuministro or
' RespuestaConsultaLR. A member gets its XML text from XmlEnum or, when that attribute is absent,
' from its own name, so both the member names and the attribute strings are part of the message
' format. There is no logic or shared state; the types only fix how .NET values map to XML text.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Lornezo.Business.SII.BienesInversion.gipuzkoa

    ''' <summary>
    ''' Item11 is the only member and so also the value 0, which means an unset field of this type
    ''' still serializes as "1.1".
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum VersionSiiType
        ''' <summary>
        ''' A VB identifier cannot start with a digit or contain a dot, so the member is named
        ''' Item11 and XmlEnum supplies the exact text "1.1" that is written and expected.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlEnumAttribute("1.1")>  _
        Item11
    End Enum

    ''' <summary>
    ''' The codes are the two-digit strings "01" through "16". XmlSerializer matches them exactly on
    ''' read, so text such as "1" or "17" cannot be deserialized into this enum and raises an error.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum IdOperacionesTrascendenciaTributariaType
        ''' <summary>
        ''' The leading zero exists only in the XmlEnum text. Item01 has the numeric value 0, so
        ''' CType(0, IdOperacionesTrascendenciaTributariaType) gives Item01, which serializes as
        ''' "01", and CType(15, ...) gives Item16.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlEnumAttribute("01")>  _
        Item01
        <Global.System.Xml.Serialization.XmlEnumAttribute("02")>  _
        Item02
        <Global.System.Xml.Serialization.XmlEnumAttribute("03")>  _
        Item03
        <Global.System.Xml.Serialization.XmlEnumAttribute("04")>  _
        Item04
        <Global.System.Xml.Serialization.XmlEnumAttribute("05")>  _
        Item05
        <Global.System.Xml.Serialization.XmlEnumAttribute("06")>  _
        Item06
        <Global.System.Xml.Serialization.XmlEnumAttribute("07")>  _
        Item07
        <Global.System.Xml.Serialization.XmlEnumAttribute("08")>  _
        Item08
        <Global.System.Xml.Serialization.XmlEnumAttribute("09")>  _
        Item09
        <Global.System.Xml.Serialization.XmlEnumAttribute("10")>  _
        Item10
        <Global.System.Xml.Serialization.XmlEnumAttribute("11")>  _
        Item11
        <Global.System.Xml.Serialization.XmlEnumAttribute("12")>  _
        Item12
        <Global.System.Xml.Serialization.XmlEnumAttribute("13")>  _
        Item13
        <Global.System.Xml.Serialization.XmlEnumAttribute("14")>  _
        Item14
        <Global.System.Xml.Serialization.XmlEnumAttribute("15")>  _
        Item15
        <Global.System.Xml.Serialization.XmlEnumAttribute("16")>  _
        Item16
    End Enum

    ''' <summary>
    ''' There are five codes, "01" to "05". As in the other numbered enums, each member's underlying
    ''' value is one less than its code, so Item05 holds 4.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum MedioPagoType
        <Global.System.Xml.Serialization.XmlEnumAttribute("01")>  _
        Item01
        <Global.System.Xml.Serialization.XmlEnumAttribute("02")>  _
        Item02
        <Global.System.Xml.Serialization.XmlEnumAttribute("03")>  _
        Item03
        <Global.System.Xml.Serialization.XmlEnumAttribute("04")>  _
        Item04
        <Global.System.Xml.Serialization.XmlEnumAttribute("05")>  _
        Item05
    End Enum

    ''' <summary>
    ''' Numeric codes "01"–"12" are mixed with "0A" and "1T"–"4T". Member order sets the underlying
    ''' values: Item12 is 11, Item0A is 12 and Item4T is 16. Any code that stores or compares these
    ''' as integers depends on this order.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum TipoPeriodoType
        <Global.System.Xml.Serialization.XmlEnumAttribute("01")>  _
        Item01
        <Global.System.Xml.Serialization.XmlEnumAttribute("02")>  _
        Item02
        <Global.System.Xml.Serialization.XmlEnumAttribute("03")>  _
        Item03
        <Global.System.Xml.Serialization.XmlEnumAttribute("04")>  _
        Item04
        <Global.System.Xml.Serialization.XmlEnumAttribute("05")>  _
        Item05
        <Global.System.Xml.Serialization.XmlEnumAttribute("06")>  _
        Item06
        <Global.System.Xml.Serialization.XmlEnumAttribute("07")>  _
        Item07
        <Global.System.Xml.Serialization.XmlEnumAttribute("08")>  _
        Item08
        <Global.System.Xml.Serialization.XmlEnumAttribute("09")>  _
        Item09
        <Global.System.Xml.Serialization.XmlEnumAttribute("10")>  _
        Item10
        <Global.System.Xml.Serialization.XmlEnumAttribute("11")>  _
        Item11
        <Global.System.Xml.Serialization.XmlEnumAttribute("12")>  _
        Item12
        ''' <summary>
        ''' The member name keeps the code's letters, so "0A" maps to Item0A. Matching on read is
        ''' exact text comparison, so "0a" would not match.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlEnumAttribute("0A")>  _
        Item0A
        <Global.System.Xml.Serialization.XmlEnumAttribute("1T")>  _
        Item1T
        <Global.System.Xml.Serialization.XmlEnumAttribute("2T")>  _
        Item2T
        <Global.System.Xml.Serialization.XmlEnumAttribute("3T")>  _
        Item3T
        <Global.System.Xml.Serialization.XmlEnumAttribute("4T")>  _
        Item4T
    End Enum

    ''' <summary>
    ''' The list starts at "02" and has no member for "01". Item02 is therefore the value 0, and it
    ''' is what an unset field of this type serializes as.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum PersonaFisicaJuridicaIDTypeType
        <Global.System.Xml.Serialization.XmlEnumAttribute("02")>  _
        Item02
        <Global.System.Xml.Serialization.XmlEnumAttribute("03")>  _
        Item03
        <Global.System.Xml.Serialization.XmlEnumAttribute("04")>  _
        Item04
        <Global.System.Xml.Serialization.XmlEnumAttribute("05")>  _
        Item05
        <Global.System.Xml.Serialization.XmlEnumAttribute("06")>  _
        Item06
        <Global.System.Xml.Serialization.XmlEnumAttribute("07")>  _
        Item07
    End Enum

    ''' <summary>
    ''' No member has XmlEnum, so each is written and read under its own name. These two-letter
    ''' names are the exact XML text and cannot be renamed without changing the messages.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum CountryType2
        ''' <summary>
        ''' As the first member, AF has the value 0, so it is what an uninitialized field of this
        ''' type holds and writes.
        ''' </summary>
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
        ''' <summary>
        ''' The brackets escape a VB keyword so it can be used as a member name. They are not part
        ''' of the name, so the value is still serialized as DO. IN, IS, ME, AS and TO below work
        ''' the same way.
        ''' </summary>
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
        ''' <summary>
        ''' Escaped like DO above; the XML text is IN.
        ''' </summary>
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

    ''' <summary>
    ''' The four codes "1"–"4" are written without zero padding, unlike the two-digit sets above.
    ''' Item1 is the value 0 and the default.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum SituacionInmuebleType
        <Global.System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        <Global.System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        <Global.System.Xml.Serialization.XmlEnumAttribute("3")>  _
        Item3
        <Global.System.Xml.Serialization.XmlEnumAttribute("4")>  _
        Item4
    End Enum

    ''' <summary>
    ''' With no XmlEnum, the names Correcta, AceptadaConErrores and Anulada are the XML text. The
    ''' same names appear again in EstadoRegistroSIIType1 for the RespuestaConsultaLR namespace.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum EstadoRegistroSIIType
        Correcta
        AceptadaConErrores
        Anulada
    End Enum

    ''' <summary>
    ''' This and several enums below have only the members S and N with no XmlEnum, so those names
    ''' are the XML text. Each is its own type matching its own XML type. S comes first and is the
    ''' value 0, so an unset field of any of these types writes S, not N.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum SimplificadaCualificadaType
        S
        N
    End Enum

    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum RegPrevioGGEEoREDEMEoCompetenciaType
        S
        N
    End Enum

    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum FacturaModificadaType
        S
        N
    End Enum

    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum VariosDestinatariosType
        S
        N
    End Enum

    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum EmitidaPorTercerosType
        S
        N
    End Enum

    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum CuponType
        S
        N
    End Enum

    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum MacrodatoType
        S
        N
    End Enum

    ''' <summary>
    ''' There is no XmlEnum, so S1, S2 and S3 are written as they stand. S1 is the value 0 and the
    ''' default.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum TipoOperacionSujetaNoExentaType
        S1
        S2
        S3
    End Enum

    ''' <summary>
    ''' AnonymousType:=True means the XML type is declared inline inside a schema element, not as a
    ''' named type, so no XML type name is tied to this enum. Only the member names A and B appear
    ''' in the XML.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum OperacionIntracomunitariaTypeTipoOperacion
        A
        B
    End Enum

    ''' <summary>
    ''' This type is also anonymous in the schema. D is the value 0 and what an unset field writes.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum OperacionIntracomunitariaTypeClaveDeclarado
        D
        R
    End Enum

    ''' <summary>
    ''' This enum belongs to the RespuestaSuministro namespace, unlike the SuministroInformacion
    ''' types above. The serializer accepts only these three member names as text.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum EstadoEnvioType
        Correcto
        ParcialmenteCorrecto
        Incorrecto
    End Enum

    ''' <summary>
    ''' It is in the same namespace as EstadoEnvioType and has similar names, but it is a separate
    ''' type. Incorrecto here and Incorrecto there are unrelated values, so compare each only
    ''' against its own enum.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum EstadoRegistroType
        Correcto
        AceptadoConErrores
        Incorrecto
    End Enum

    ''' <summary>
    ''' This is the first of the RespuestaConsultaLR types. S and N are again the literal text, with
    ''' S as the default value.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum IndicadorPaginacionType
        S
        N
    End Enum

    ''' <summary>
    ''' ConDatos is the value 0, so a field of this type that is never assigned reads as ConDatos,
    ''' not SinDatos.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum ResultadoConsultaType
        ConDatos
        SinDatos
    End Enum

    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum FacturaARType
        S
        N
    End Enum

    ''' <summary>
    ''' TypeName gives this enum the XML name EstadoRegistroSIIType in the RespuestaConsultaLR
    ''' namespace. The suffix 1 keeps its .NET name apart from EstadoRegistroSIIType above, which
    ''' has the same XML name in the SuministroInformacion namespace. The two are not
    ''' interchangeable in code even though their members match.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="EstadoRegistroSIIType", Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum EstadoRegistroSIIType1
        Correcta
        AceptadaConErrores
        Anulada
    End Enum

    ''' <summary>
    ''' The codes "1"–"5" are unpadded, and Item1 is the value 0. This enum is bound to
    ''' SuministroInformacion even though it follows the RespuestaConsultaLR types. The namespace in
    ''' XmlType, not the enum's place in the file, decides where the serializer expects it.
    ''' </summary>
    <Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum EstadoCuadreType
        <Global.System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        <Global.System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        <Global.System.Xml.Serialization.XmlEnumAttribute("3")>  _
        Item3
        <Global.System.Xml.Serialization.XmlEnumAttribute("4")>  _
        Item4
        <Global.System.Xml.Serialization.XmlEnumAttribute("5")>  _
        Item5
    End Enum

    ''' <summary>
    ''' This is the handler signature for the completion event of the asynchronous
    ''' SuministroLRBienesInversion call. The sender parameter is the object that raised the event,
    ''' and e is the SuministroLRBienesInversionCompletedEventArgs for that call. Any method
    ''' attached to the event must match this signature exactly.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SuministroLRBienesInversionCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRBienesInversionCompletedEventArgs)

End Namespace
