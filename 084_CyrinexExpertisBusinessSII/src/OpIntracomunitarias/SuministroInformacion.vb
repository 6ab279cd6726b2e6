' Defines a header wrapper for XmlSerializer. SuministroInformacion carries a CabeceraSii, and
' CabeceraSii groups IDVersionSii, Titular and TipoComunicacion. The same CabeceraSii class
' appears as Cabecera on RespuestaComunAltaType, so requests and replies share one header shape.
' Both classes only store and return their fields.
Option Compare Text
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace OpIntracomunitarias

''' <summary>
''' Bound to a schema namespace distinct from the reply types, so its Cabecera element is qualified
''' with that namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
       "eat/ssii/fact/ws/SuministroInformacion.xsd")> Public Class SuministroInformacion

    ''' <summary>
    ''' Nothing omits the header when writing; the class sets no default.
    ''' </summary>
    Private cabeceraField As CabeceraSii

    '''<comentarios/>
    Public Property Cabecera() As CabeceraSii
        Get
            Return Me.cabeceraField
        End Get
        Set(ByVal value As CabeceraSii)
            Me.cabeceraField = Value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
       "eat/ssii/fact/ws/SuministroInformacion.xsd")> _
Public Class CabeceraSii

    Private iDVersionSiiField As VersionSiiType

    ''' <summary>
    ''' Titular is a PersonaFisicaJuridicaESType, a different type from the
    ''' PersonaFisicaJuridicaType used for Contraparte in the replies.
    ''' </summary>
    Private titularField As PersonaFisicaJuridicaESType

    ''' <summary>
    ''' Stored as given; no setter here checks it against the other header members.
    ''' </summary>
    Private tipoComunicacionField As ClaveTipoComunicacionType

    '''<comentarios/>
    Public Property IDVersionSii() As VersionSiiType
        Get
            Return Me.iDVersionSiiField
        End Get
        Set(ByVal value As VersionSiiType)
            Me.iDVersionSiiField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property Titular() As PersonaFisicaJuridicaESType
        Get
            Return Me.titularField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaESType)
            Me.titularField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property TipoComunicacion() As ClaveTipoComunicacionType
        Get
            Return Me.tipoComunicacionField
        End Get
        Set(ByVal value As ClaveTipoComunicacionType)
            Me.tipoComunicacionField = value
        End Set
    End Property
End Class

End Namespace
