' Defines the part shared by every RespuestaLRBaja* reply list, plus the header and presenter
' types that part refers to. RespuestaComunBajaType holds the CSV, the presentation data, the
' header and the send state. Each derived class named in its XmlInclude attributes only adds a
' RespuestaLinea array, so code can handle any of them through the base type. The header chain
' runs from RespuestaComunBajaType.Cabecera to CabeceraSiiBaja, then from Titular to
' PersonaFisicaJuridicaESType. The helper types are mapped into the SuministroInformacion.xsd
' namespace, so their XML is qualified differently from the base class, which uses
' RespuestaSuministro.xsd.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas

  ''' <summary>
  ''' XmlSerializer accepts the subclasses named in these XmlInclude attributes when it meets them
  ''' through a RespuestaComunBajaType reference, and writes and reads them with xsi:type. A new
  ''' derived reply class must be added here, or serializing it through the base type raises
  ''' InvalidOperationException.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlInclude(GetType(RespuestaLRBajaBienesInversionType)), _
      XmlInclude(GetType(RespuestaLRBajaOperacionesSegurosType)), _
      XmlInclude(GetType(RespuestaLRBajaFRecibidasPagosType)), _
      XmlInclude(GetType(RespuestaLRBajaFEmitidasType)), _
      XmlInclude(GetType(RespuestaLRBajaFRecibidasType)), _
      XmlInclude(GetType(RespuestaLRBajaOComunitariasType)), _
      XmlInclude(GetType(RespuestaLRBajaIMetalicoType)), _
      XmlInclude(GetType(RespuestaLRBajaAgenciasViajesType)), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaComunBajaType

    ''' <summary>
    ''' Stored as given, with no format checks; when it is Nothing, the CSV element is left out of
    ''' the output.
    ''' </summary>
    Private cSVField As String

    ''' <summary>
    ''' Presentation data goes into the SuministroInformacion.xsd namespace through
    ''' DatosPresentacionType, unlike the fields declared directly on this base class.
    ''' </summary>
    Private datosPresentacionField As DatosPresentacionType

    ''' <summary>
    ''' Uses the same CabeceraSiiBaja type that SuministroInformacionBaja holds as its only member.
    ''' </summary>
    Private cabeceraField As CabeceraSiiBaja

    Private estadoEnvioField As EstadoEnvioType

    '''<remarks/>
    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(ByVal value As String)
        Me.cSVField = value
      End Set
    End Property

    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacionType
      Get
        Return Me.datosPresentacionField
      End Get
      Set(ByVal value As DatosPresentacionType)
        Me.datosPresentacionField = value
      End Set
    End Property

    '''<remarks/>
    Public Property Cabecera() As CabeceraSiiBaja
      Get
        Return Me.cabeceraField
      End Get
      Set(ByVal value As CabeceraSiiBaja)
        Me.cabeceraField = value
      End Set
    End Property

    '''<remarks/>
    Public Property EstadoEnvio() As EstadoEnvioType
      Get
        Return Me.estadoEnvioField
      End Get
      Set(ByVal value As EstadoEnvioType)
        Me.estadoEnvioField = value
      End Set
    End Property
  End Class

  '
  ' Clase DatosPresentacionType para no usar las del namespace RespuestaSuministro.xsd
  '
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
  Public Class DatosPresentacionType

    Private nIFPresentadorField As String

    ''' <summary>
    ''' Kept as a string, so no date parsing or time-zone conversion happens here; the value
    ''' round-trips as the exact text found in the XML.
    ''' </summary>
    Private timestampPresentacionField As String

    '''<remarks/>
    Public Property NIFPresentador() As String
      Get
        Return Me.nIFPresentadorField
      End Get
      Set(ByVal value As String)
        Me.nIFPresentadorField = value
      End Set
    End Property

    '''<remarks/>
    Public Property TimestampPresentacion() As String
      Get
        Return Me.timestampPresentacionField
      End Get
      Set(ByVal value As String)
        Me.timestampPresentacionField = value
      End Set
    End Property
  End Class

  ''' <remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
  Public Class CabeceraSiiBaja

    Private iDVersionSiiField As VersionSiiType

    ''' <summary>
    ''' Refers to the holder's identity; when it is left Nothing, no Titular element is written.
    ''' </summary>
    Private titularField As PersonaFisicaJuridicaESType

    ''' <remarks/>
    Public Property IDVersionSii() As VersionSiiType
      Get
        Return Me.iDVersionSiiField
      End Get
      Set(ByVal value As VersionSiiType)
        Me.iDVersionSiiField = Value
      End Set
    End Property

    ''' <remarks/>
    Public Property Titular() As PersonaFisicaJuridicaESType
      Get
        Return Me.titularField
      End Get
      Set(ByVal value As PersonaFisicaJuridicaESType)
        Me.titularField = Value
      End Set
    End Property
  End Class

  ''' <remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
  Public Class PersonaFisicaJuridicaESType

    Private nombreRazonField As String

    ''' <summary>
    ''' Optional alongside NIF; when it is Nothing, XmlSerializer writes no NIFRepresentante
    ''' element, so only the fields that are set appear.
    ''' </summary>
    Private nIFRepresentanteField As String

    Private nIFField As String

    ''' <remarks/>
    Public Property NombreRazon() As String
      Get
        Return Me.nombreRazonField
      End Get
      Set(ByVal value As String)
        Me.nombreRazonField = value
      End Set
    End Property

    ''' <remarks/>
    Public Property NIFRepresentante() As String
      Get
        Return Me.nIFRepresentanteField
      End Get
      Set(ByVal value As String)
        Me.nIFRepresentanteField = value
      End Set
    End Property

    ''' <remarks/>
    Public Property NIF() As String
      Get
        Return Me.nIFField
      End Get
      Set(ByVal value As String)
        Me.nIFField = value
      End Set
    End Property
  End Class

  '
  'Clase SuministroInformacionBaja para no usar la del namespace SuministroInformacion.xsd
  '
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
  Public Class SuministroInformacionBaja

    ''' <summary>
    ''' The header is the only content, so an instance serializes to a Cabecera element and nothing
    ''' else.
    ''' </summary>
    Private cabeceraField As CabeceraSiiBaja

    ''' <remarks/>
    Public Property Cabecera() As CabeceraSiiBaja
      Get
        Return Me.cabeceraField
      End Get
      Set(ByVal value As CabeceraSiiBaja)
        Me.cabeceraField = Value
      End Set
    End Property
  End Class
End Namespace
