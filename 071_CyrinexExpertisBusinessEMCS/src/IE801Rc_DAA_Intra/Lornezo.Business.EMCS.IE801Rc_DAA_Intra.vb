' Maps coded values of the schema namespace named on each enum to named members, and declares the
' completion-handler delegate for Ie801RcV32. XmlSerializer writes each member's XmlEnumAttribute
' string. The integer behind each member is only its declaration position, so the two usually
' differ. Any code that casts these enums to numbers, or turns XML digits into them, has to map
' through the member rather than treat the integer and the code as equal.
Option Explicit On
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE801Rc_DAA_Intra
    
    ''' <summary>
    ''' NoEspumoso is integer 0 but XML "1". Each later member follows the same off-by-one pattern,
    ''' up to the fifth member, which is integer 4 and XML "5".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi1/emcssw/tclV32.xsd")>  _
    Public Enum CategoryOfWineProduct
        
        ''' <summary>
        ''' The text, not the integer, is what reaches the XML. An unset field of this type writes
        ''' "1".
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        NoEspumoso
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Espumoso
        
        <System.Xml.Serialization.XmlEnumAttribute("3")>  _
        Aromatizado
        
        <System.Xml.Serialization.XmlEnumAttribute("4")>  _
        BebidaAromatizadaAVino
        
        <System.Xml.Serialization.XmlEnumAttribute("5")>  _
        CocktelAromatizadodeProductosVitivinicolas
    End Enum
    
    ''' <summary>
    ''' Declaration order and XML codes part ways here, because the "8" member is declared before
    ''' "6" and "7".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi1/emcssw/tclV32.xsd")>  _
    Public Enum DestinationTypeCode
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        DestinoNormal
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Interrumpido
        
        <System.Xml.Serialization.XmlEnumAttribute("3")>  _
        OperacionIniciadaModificadaConFin
        
        <System.Xml.Serialization.XmlEnumAttribute("4")>  _
        OperacionFinalizadaReenvioDeProductos
        
        <System.Xml.Serialization.XmlEnumAttribute("5")>  _
        RechazadoReenvioDeProductos
        
        ''' <summary>
        ''' This member is integer 5 yet serializes as "8". Moving it would renumber
        ''' RechazoDevolucion (now integer 6, XML "6") and RechazoDevolucionReenvioProductos (now
        ''' integer 7, XML "7").
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("8")>  _
        OperacionFinalizadaDevolucion
        
        <System.Xml.Serialization.XmlEnumAttribute("6")>  _
        RechazoDevolucion
        
        <System.Xml.Serialization.XmlEnumAttribute("7")>  _
        RechazoDevolucionReenvioProductos
    End Enum
    
    ''' <summary>
    ''' The only enum here whose integers match its XML text: Item0 is 0 and writes "0", and Item1
    ''' is 1 and writes "1".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi1/emcssw/tclV32.xsd")>  _
    Public Enum Flag
        
        <System.Xml.Serialization.XmlEnumAttribute("0")>  _
        Item0
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
    End Enum
    
    ''' <summary>
    ''' Sixteen members with XML strings of one to four digits. Their integers run from 0 to 15 by
    ''' declaration, so the "12" member is integer 4 and the "1234" member is integer 14.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi1/emcssw/tclV32.xsd")>  _
    Public Enum GuarantorTypeCode
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        GeneralATodaLaUE
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        TransportistaEnAduanaDeSalida
        
        <System.Xml.Serialization.XmlEnumAttribute("3")>  _
        Item3
        
        <System.Xml.Serialization.XmlEnumAttribute("4")>  _
        OperadorEnAduanaDeDestino
        
        <System.Xml.Serialization.XmlEnumAttribute("12")>  _
        TransportistaEnAduanaDeSalidaYGeneralATodaLaUE
        
        <System.Xml.Serialization.XmlEnumAttribute("13")>  _
        Item13
        
        <System.Xml.Serialization.XmlEnumAttribute("14")>  _
        Item14
        
        <System.Xml.Serialization.XmlEnumAttribute("23")>  _
        GeneralATodasLaUeYTransportista
        
        <System.Xml.Serialization.XmlEnumAttribute("24")>  _
        TransportistaEnAduanaDeSalidaYOperadorEnAduanaDeDestino
        
        <System.Xml.Serialization.XmlEnumAttribute("34")>  _
        GeneralATodasLaUeYOperadorEnAduanaDeDestino
        
        <System.Xml.Serialization.XmlEnumAttribute("123")>  _
        Item123
        
        <System.Xml.Serialization.XmlEnumAttribute("124")>  _
        Item124
        
        <System.Xml.Serialization.XmlEnumAttribute("134")>  _
        OperadorEnAduanaDeDestinoYGeneralATodasLaUe
        
        <System.Xml.Serialization.XmlEnumAttribute("234")>  _
        TransportistaEnAduanaDeSalidaYGeneralATodasLaUeYOperadorEnAduanaDeDestino
        
        <System.Xml.Serialization.XmlEnumAttribute("1234")>  _
        Item1234
        
        ''' <summary>
        ''' Declared last, so its integer is 15 even though its XML text is "5". An unset field of
        ''' this type writes "1", not this member.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("5")>  _
        NoGarantizado
    End Enum
    
    ''' <summary>
    ''' Handlers receive the raising object and an Ie801RcV32CompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub Ie801RcV32CompletedEventHandler(ByVal sender As System.Object, ByVal e As Ie801RcV32CompletedEventArgs)
    
    ''' <summary>
    ''' Item1 is integer 0 and writes "1"; Item2 is 1 and writes "2".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi1/emcssw/tclV32.xsd")>  _
    Public Enum OriginTypeCode
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
    End Enum
    
End Namespace
