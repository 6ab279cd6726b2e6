' Defines the XML data types and asynchronous-completion types that this namespace's web-service
' calls exchange. The enums and the one record class carry XmlSerializer attributes that fix
' element names, XML namespaces and the exact text each enum member is written and read as, so
' changing an attribute changes the wire format even when no code changes. Each CompletedEventArgs
' class keeps the object array an asynchronous call produced and returns its first element through
' a typed Result property, which first rethrows any recorded error or cancellation. Each delegate
' gives one asynchronous operation a handler signature that takes the matching args class.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Lornezo.Business.SII.OpTrascendenciaTributaria.araba
    
    ''' <summary>
    ''' Adds a list of RegistroLRBajaOperacionesSeguros records to whatever
    ''' SuministroInformacionBaja already serializes. AnonymousType marks it as an inline schema
    ''' type, so it maps to an element in the SuministroLR schema namespace rather than to a named
    ''' XML type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class BajaLROperacionesSeguros
        Inherits SuministroInformacionBaja
        
        ''' <summary>
        ''' Backing array for the records. Nothing and an empty array both serialize as no record
        ''' elements at all.
        ''' </summary>
        Private registroLRBajaOperacionesSegurosField() As LRBajaRegistroLROperacionesSegurosType
        
        ''' <summary>
        ''' XmlElement on an array property writes each item as a sibling element of this name
        ''' directly inside the parent, with no wrapping element. On read, the repeated elements are
        ''' gathered back into one array in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaOperacionesSeguros")>  _
        Public Property RegistroLRBajaOperacionesSeguros() As LRBajaRegistroLROperacionesSegurosType()
            Get
                ' Hands out the stored array itself, so changing its items through the returned
                ' reference changes this object's content.
                Return Me.registroLRBajaOperacionesSegurosField
            End Get
            Set
                ' Keeps the caller's array reference without copying it, so later edits the caller
                ' makes to that array are still seen here at serialization time.
                Me.registroLRBajaOperacionesSegurosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of an asynchronous SuministroLRCobrosMetalico call, passed to
    ''' SuministroLRCobrosMetalicoCompletedEventHandler. The base class exposes Error, Cancelled and
    ''' UserState. This class adds only the typed reply, which is RespuestaLRIMetalicoType here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SuministroLRCobrosMetalicoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw values produced by the call. Only index 0 is ever read, so any further elements are
        ''' ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create these; event handlers receive them
        ''' rather than build them. The exception, the cancelled flag and the caller's userState go
        ''' to the base constructor unchanged.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RespuestaLRIMetalicoType
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when it was cancelled. A handler should test Error and
                ' Cancelled first if it must not throw here.
                Me.RaiseExceptionIfNecessary
                ' With no error and no cancellation, results must hold at least one element of the
                ' reply type. A different object type makes CType throw InvalidCastException.
                Return CType(Me.results(0),RespuestaLRIMetalicoType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern as the Suministro args above, paired with
    ''' AnulacionLRCobrosMetalicoCompletedEventHandler. The reply type here is the baja response,
    ''' RespuestaLRBajaIMetalicoType, not the suministro one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AnulacionLRCobrosMetalicoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading this is the point where a failed or cancelled call surfaces as an exception.
        ''' Reading Error instead does not throw.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaLRBajaIMetalicoType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RespuestaLRBajaIMetalicoType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the reply of a ConsultaLRCobrosMetalico call. The reply type,
    ''' RespuestaConsultaLRCobrosMetalicoType, differs from both the suministro and baja replies of
    ''' the same group.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaLRCobrosMetalicoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws before any cast when the call failed or was cancelled, so a returned value is
        ''' always a real reply object or Nothing taken from results(0).
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaConsultaLRCobrosMetalicoType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RespuestaConsultaLRCobrosMetalicoType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Agencias-viajes counterpart of the suministro args, delivered through
    ''' SuministroLRAgenciasViajesCompletedEventHandler with a RespuestaLRAgenciasViajesType reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SuministroLRAgenciasViajesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Each read re-runs the error check and the cast. Store the value in a local if a handler
        ''' uses it repeatedly.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaLRAgenciasViajesType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RespuestaLRAgenciasViajesType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for AnulacionLRAgenciasViajes. The reply is
    ''' RespuestaLRBajaAgenciasViajesType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AnulacionLRAgenciasViajesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Index 0 is assumed to hold the reply. An empty results array on a successful call would
        ''' throw IndexOutOfRangeException here.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaLRBajaAgenciasViajesType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RespuestaLRBajaAgenciasViajesType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for ConsultaLRAgenciasViajes, whose reply is
    ''' RespuestaConsultaLRAgenciasViajesType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaLRAgenciasViajesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' UserState from the base class identifies which request this result belongs to when
        ''' several calls are in flight with different state objects.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaConsultaLRAgenciasViajesType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RespuestaConsultaLRAgenciasViajesType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for SuministroLROperacionesSeguros, carrying a
    ''' RespuestaLROperacionesSegurosType reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SuministroLROperacionesSegurosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RespuestaLROperacionesSegurosType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RespuestaLROperacionesSegurosType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for AnulacionLROperacionesSeguros. The reply type is
    ''' RespuestaLRBajaOperacionesSegurosType, matching the baja request shape defined at the top of
    ''' the file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AnulacionLROperacionesSegurosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RespuestaLRBajaOperacionesSegurosType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RespuestaLRBajaOperacionesSegurosType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for ConsultaLROperacionesSeguros, with a
    ''' RespuestaConsultaLROperacionesSegurosType reply. This closes the set of nine: three
    ''' operations for each of three record groups.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaLROperacionesSegurosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RespuestaConsultaLROperacionesSegurosType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RespuestaConsultaLROperacionesSegurosType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for the AnulacionLRAgenciasViajes completion event. Sender is the object
    ''' raising it, and e carries the outcome and the typed reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub AnulacionLRAgenciasViajesCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLRAgenciasViajesCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for AnulacionLRCobrosMetalico completion. It must be paired with the
    ''' matching args class, since each delegate accepts only its own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub AnulacionLRCobrosMetalicoCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLRCobrosMetalicoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for AnulacionLROperacionesSeguros completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub AnulacionLROperacionesSegurosCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLROperacionesSegurosCompletedEventArgs)
    
    ''' <summary>
    ''' Members serialize as their own names, E1 to E6, in the SuministroInformacion schema
    ''' namespace. Their integer values run from 0 to 5, so E1 is 0, and a field of this type left
    ''' unset already holds E1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum CausaExencionType
        E1
        E2
        E3
        E4
        E5
        E6
    End Enum
    
    ''' <summary>
    ''' Two codes written as the text A or B. Text matching no member makes XmlSerializer fail to
    ''' deserialize the document.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum ClaveOperacionType
        A
        B
    End Enum
    
    ''' <summary>
    ''' Member names skip A2 and A3, but integer values still run without gaps. A4 is 2 and A6 is 4,
    ''' so never treat the integer as the code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum ClaveTipoComunicacionType
        A0
        A1
        A4
        A5
        A6
    End Enum
    
    ''' <summary>
    ''' Declaration order is not alphabetical: F1 through R5 take values 0 to 6, and F3 through LC
    ''' take 7 to 11. Sorting by value therefore groups the R codes between F2 and F3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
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
    
    ''' <summary>
    ''' Mixes two letter codes with a third member, whose XML text is set by the attribute below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum ClaveTipoRectificativaType
        S
        I
        ''' <summary>
        ''' Item serializes as a text of one space character, not as the word Item. Reading a
        ''' one-space value yields this member.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute(" ")>  _
        Item
    End Enum
    
    ''' <summary>
    ''' Two-value S/N flag written as the member name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum CompletaSinDestinatarioType
        S
        N
    End Enum
    
    ''' <summary>
    ''' Handler signature for ConsultaLRAgenciasViajes completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ConsultaLRAgenciasViajesCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRAgenciasViajesCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for ConsultaLRCobrosMetalico completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ConsultaLRCobrosMetalicoCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRCobrosMetalicoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for ConsultaLROperacionesSeguros completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ConsultaLROperacionesSegurosCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLROperacionesSegurosCompletedEventArgs)
    
    ''' <summary>
    ''' Two-letter codes written as their member names. They overlap CountryType2 but with different
    ''' integer values: DE is 0 here and 2 there, and AT is 1 here and 14 there. Convert between the
    ''' two by name, for example via ToString and Enum.Parse, never by casting the integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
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
    
    ''' <summary>
    ''' Longer list of two-letter codes in the same schema namespace. XML text is the member name,
    ''' and adding or reordering members shifts every later integer value without changing the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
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
        ''' <summary>
        ''' Brackets escape a Visual Basic keyword. The serialized text is DO, without brackets.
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
        ''' Bracketed because In is a keyword, and it serializes as IN.
        ''' </summary>
        [IN]
        ID
        IR
        IQ
        IE
        IM
        ''' <summary>
        ''' Bracketed because Is is a keyword, and it serializes as IS.
        ''' </summary>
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
        ''' <summary>
        ''' Bracketed because Me is a keyword, and it serializes as ME.
        ''' </summary>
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
        ''' <summary>
        ''' Bracketed because As is a keyword, and it serializes as AS.
        ''' </summary>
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
        ''' <summary>
        ''' Bracketed because To is a keyword, and it serializes as TO.
        ''' </summary>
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
    ''' S/N flag. Like the other flag enums, an unset field holds S, because S is the first member
    ''' and has the value 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum CuponType
        S
        N
    End Enum
    
    ''' <summary>
    ''' S/N flag serialized by member name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum EmitidaPorTercerosType
        S
        N
    End Enum
    
    ''' <summary>
    ''' Members are named Item1 to Item5 only because identifiers cannot start with a digit. The
    ''' XmlEnum texts 1 to 5 are what appear in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum EstadoCuadreType
        ''' <summary>
        ''' Integer value 0 but XML text 1, so the enum's integer is always one less than the code
        ''' it writes.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        <System.Xml.Serialization.XmlEnumAttribute("3")>  _
        Item3
        <System.Xml.Serialization.XmlEnumAttribute("4")>  _
        Item4
        <System.Xml.Serialization.XmlEnumAttribute("5")>  _
        Item5
    End Enum
    
    ''' <summary>
    ''' Document-level status in the RespuestaSuministro namespace, read from replies rather than
    ''' sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Enum EstadoEnvioType
        Correcto
        ParcialmenteCorrecto
        Incorrecto
    End Enum
    
    ''' <summary>
    ''' Record status in the SuministroInformacion namespace. EstadoRegistroSIIType1 below has the
    ''' same members and values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum EstadoRegistroSIIType
        Correcta
        AceptadaConErrores
        Anulada
    End Enum
    
    ''' <summary>
    ''' TypeName keeps the XML type name EstadoRegistroSIIType while the namespace differs. The 1
    ''' suffix only avoids a clash of .NET names, and since both declare Correcta,
    ''' AceptadaConErrores and Anulada as 0, 1 and 2, an integer cast between them keeps the
    ''' meaning.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="EstadoRegistroSIIType", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Enum EstadoRegistroSIIType1
        Correcta
        AceptadaConErrores
        Anulada
    End Enum
    
    ''' <summary>
    ''' Per-record status in replies. Its masculine member names differ from
    ''' EstadoRegistroSIIType's, so a comparison by name across the two fails except for the shared
    ''' third member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Enum EstadoRegistroType
        Correcto
        AceptadoConErrores
        Incorrecto
    End Enum
    
    ''' <summary>
    ''' S/N flag in the RespuestaConsultaLR namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Enum FacturaARType
        S
        N
    End Enum
    
    ''' <summary>
    ''' S/N flag in the SuministroInformacion namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum FacturaModificadaType
        S
        N
    End Enum
    
    ''' <summary>
    ''' Sixteen two-digit codes. Each member's integer value is its code minus one, for example
    ''' Item16 is 15 and writes 16.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum IdOperacionesTrascendenciaTributariaType
        ''' <summary>
        ''' Leading zero is kept in the XML text 01, which an integer conversion would lose.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("01")>  _
        Item01
        <System.Xml.Serialization.XmlEnumAttribute("02")>  _
        Item02
        <System.Xml.Serialization.XmlEnumAttribute("03")>  _
        Item03
        <System.Xml.Serialization.XmlEnumAttribute("04")>  _
        Item04
        <System.Xml.Serialization.XmlEnumAttribute("05")>  _
        Item05
        <System.Xml.Serialization.XmlEnumAttribute("06")>  _
        Item06
        <System.Xml.Serialization.XmlEnumAttribute("07")>  _
        Item07
        <System.Xml.Serialization.XmlEnumAttribute("08")>  _
        Item08
        <System.Xml.Serialization.XmlEnumAttribute("09")>  _
        Item09
        <System.Xml.Serialization.XmlEnumAttribute("10")>  _
        Item10
        <System.Xml.Serialization.XmlEnumAttribute("11")>  _
        Item11
        <System.Xml.Serialization.XmlEnumAttribute("12")>  _
        Item12
        <System.Xml.Serialization.XmlEnumAttribute("13")>  _
        Item13
        <System.Xml.Serialization.XmlEnumAttribute("14")>  _
        Item14
        <System.Xml.Serialization.XmlEnumAttribute("15")>  _
        Item15
        <System.Xml.Serialization.XmlEnumAttribute("16")>  _
        Item16
    End Enum
    
    ''' <summary>
    ''' S/N flag read from query replies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Enum IndicadorPaginacionType
        S
        N
    End Enum
    
    ''' <summary>
    ''' S/N flag written by member name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum MacrodatoType
        S
        N
    End Enum
    
    ''' <summary>
    ''' Five two-digit codes with the same naming scheme. Item05 has integer value 4 and writes 05.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum MedioPagoType
        ''' <summary>
        ''' XML text is 01 while the integer value is 0.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("01")>  _
        Item01
        <System.Xml.Serialization.XmlEnumAttribute("02")>  _
        Item02
        <System.Xml.Serialization.XmlEnumAttribute("03")>  _
        Item03
        <System.Xml.Serialization.XmlEnumAttribute("04")>  _
        Item04
        <System.Xml.Serialization.XmlEnumAttribute("05")>  _
        Item05
    End Enum
    
    ''' <summary>
    ''' Anonymous inline schema type holding the two codes D and R.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum OperacionIntracomunitariaTypeClaveDeclarado
        D
        R
    End Enum
    
    ''' <summary>
    ''' Anonymous inline schema type with two codes, A and B. It is a separate type from
    ''' ClaveOperacionType even though the texts match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum OperacionIntracomunitariaTypeTipoOperacion
        A
        B
    End Enum
    
    ''' <summary>
    ''' Codes start at 02, not 01, so Item02 has integer value 0 and Item07 has value 5.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum PersonaFisicaJuridicaIDTypeType
        ''' <summary>
        ''' Writes 02. Nothing in this enum writes 01.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("02")>  _
        Item02
        <System.Xml.Serialization.XmlEnumAttribute("03")>  _
        Item03
        <System.Xml.Serialization.XmlEnumAttribute("04")>  _
        Item04
        <System.Xml.Serialization.XmlEnumAttribute("05")>  _
        Item05
        <System.Xml.Serialization.XmlEnumAttribute("06")>  _
        Item06
        <System.Xml.Serialization.XmlEnumAttribute("07")>  _
        Item07
    End Enum
    
    ''' <summary>
    ''' S/N flag written by member name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum RegPrevioGGEEoREDEMEoCompetenciaType
        S
        N
    End Enum
    
    ''' <summary>
    ''' Written as ConDatos or SinDatos in query replies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Enum ResultadoConsultaType
        ConDatos
        SinDatos
    End Enum
    
    ''' <summary>
    ''' S/N flag written by member name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum SimplificadaCualificadaType
        S
        N
    End Enum
    
    ''' <summary>
    ''' Four one-digit codes. Item1 is 0 and writes 1, and Item4 is 3 and writes 4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum SituacionInmuebleType
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        <System.Xml.Serialization.XmlEnumAttribute("3")>  _
        Item3
        <System.Xml.Serialization.XmlEnumAttribute("4")>  _
        Item4
    End Enum
    
    ''' <summary>
    ''' Handler signature for SuministroLRAgenciasViajes completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SuministroLRAgenciasViajesCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRAgenciasViajesCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for SuministroLRCobrosMetalico completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SuministroLRCobrosMetalicoCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRCobrosMetalicoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for SuministroLROperacionesSeguros completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub SuministroLROperacionesSegurosCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLROperacionesSegurosCompletedEventArgs)
    
    ''' <summary>
    ''' Three codes, S1 to S3, with integer values 0 to 2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum TipoOperacionSujetaNoExentaType
        S1
        S2
        S3
    End Enum
    
    ''' <summary>
    ''' Seventeen codes: twelve two-digit ones, then 0A and the four T codes. Integer values
    ''' continue without gaps, so Item0A is 12 and Item4T is 16.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum TipoPeriodoType
        <System.Xml.Serialization.XmlEnumAttribute("01")>  _
        Item01
        <System.Xml.Serialization.XmlEnumAttribute("02")>  _
        Item02
        <System.Xml.Serialization.XmlEnumAttribute("03")>  _
        Item03
        <System.Xml.Serialization.XmlEnumAttribute("04")>  _
        Item04
        <System.Xml.Serialization.XmlEnumAttribute("05")>  _
        Item05
        <System.Xml.Serialization.XmlEnumAttribute("06")>  _
        Item06
        <System.Xml.Serialization.XmlEnumAttribute("07")>  _
        Item07
        <System.Xml.Serialization.XmlEnumAttribute("08")>  _
        Item08
        <System.Xml.Serialization.XmlEnumAttribute("09")>  _
        Item09
        <System.Xml.Serialization.XmlEnumAttribute("10")>  _
        Item10
        <System.Xml.Serialization.XmlEnumAttribute("11")>  _
        Item11
        <System.Xml.Serialization.XmlEnumAttribute("12")>  _
        Item12
        ''' <summary>
        ''' Text 0A cannot be a .NET identifier, so the member name is prefixed with Item and the
        ''' attribute restores the exact text.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("0A")>  _
        Item0A
        <System.Xml.Serialization.XmlEnumAttribute("1T")>  _
        Item1T
        <System.Xml.Serialization.XmlEnumAttribute("2T")>  _
        Item2T
        <System.Xml.Serialization.XmlEnumAttribute("3T")>  _
        Item3T
        <System.Xml.Serialization.XmlEnumAttribute("4T")>  _
        Item4T
    End Enum
End Namespace
