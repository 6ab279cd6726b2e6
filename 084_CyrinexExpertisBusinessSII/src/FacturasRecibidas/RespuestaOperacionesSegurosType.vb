' Maps a result line that, like the other period-keyed lines, is identified by PeriodoLiquidacion
' and a counterparty, and also carries a ClaveOperacionType key. RespuestaOperacionesSegurosType
' owns a nested RespuestaOperacionesSegurosTypePeriodoLiquidacion and can refer to a
' RegistroDuplicadoType. RegistroDuplicadoType is defined here in the SuministroInformacion.xsd
' namespace and is also used by RespuestaAgenciasViajesType, RespuestaMetalicoType and
' RespuestaComunitariaType. All properties are plain field accessors, so nothing is validated,
' defaulted or copied when values are set.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaOperacionesSegurosType

    Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' This operation key sets this line type apart from the otherwise identical period-keyed
    ''' lines; it is stored as given.
    ''' </summary>
    Private claveOperacionField As ClaveOperacionType

    Private estadoRegistroField As EstadoRegistroType

    ''' <summary>
    ''' String holding an xsd:integer element, so this class does no numeric parse or overflow
    ''' check.
    ''' </summary>
    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Private cSVField As String

    ''' <summary>
    ''' Nothing unless a RegistroDuplicado element is read or a caller sets one; when it is Nothing,
    ''' none is written.
    ''' </summary>
    Private registroDuplicadoField As RegistroDuplicadoType

    '''<remarks/>
    Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosTypePeriodoLiquidacion
      Get
        Return Me.periodoLiquidacionField
      End Get
      Set(ByVal value As RespuestaOperacionesSegurosTypePeriodoLiquidacion)
        Me.periodoLiquidacionField = Value
      End Set
    End Property

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
      Get
        Return Me.contraparteField
      End Get
      Set(ByVal value As PersonaFisicaJuridicaType)
        Me.contraparteField = Value
      End Set
    End Property

    '''<remarks/>
    Public Property ClaveOperacion() As ClaveOperacionType
      Get
        Return Me.claveOperacionField
      End Get
      Set(ByVal value As ClaveOperacionType)
        Me.claveOperacionField = Value
      End Set
    End Property

    '''<remarks/>
    Public Property EstadoRegistro() As EstadoRegistroType
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroType)
        Me.estadoRegistroField = Value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
      Get
        Return Me.codigoErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorRegistroField = Value
      End Set
    End Property

    '''<remarks/>
    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = Value
      End Set
    End Property

    '''<remarks/>
    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(ByVal value As String)
        Me.cSVField = Value
      End Set
    End Property

    '''<remarks/>
    Public Property RegistroDuplicado() As RegistroDuplicadoType
      Get
        Return Me.registroDuplicadoField
      End Get
      Set(ByVal value As RegistroDuplicadoType)
        ' Assigns the reference directly, so afterwards the caller and this line share one
        ' RegistroDuplicadoType object.
        Me.registroDuplicadoField = Value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion

    ''' <summary>
    ''' Belongs to the inline anonymous type for PeriodoLiquidacion; Ejercicio is kept as a string,
    ''' so its text is preserved exactly.
    ''' </summary>
    Private ejercicioField As String

    Private periodoField As TipoPeriodoType

    '''<remarks/>
    Public Property Ejercicio() As String
      Get
        Return Me.ejercicioField
      End Get
      Set(ByVal value As String)
        Me.ejercicioField = Value
      End Set
    End Property

    '''<remarks/>
    Public Property Periodo() As TipoPeriodoType
      Get
        Return Me.periodoField
      End Get
      Set(ByVal value As TipoPeriodoType)
        Me.periodoField = Value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
  Public Class RegistroDuplicadoType

    ''' <summary>
    ''' State of the duplicated record, typed EstadoRegistroSIIType rather than the
    ''' EstadoRegistroType used by the line classes in this document.
    ''' </summary>
    Private estadoRegistroField As EstadoRegistroSIIType

    ''' <summary>
    ''' Kept as a string despite the xsd:integer element type, matching how the line classes store
    ''' their own error codes.
    ''' </summary>
    Private codigoErrorRegistroField As String

    ''' <summary>
    ''' Free-text description with no length limit enforced here.
    ''' </summary>
    Private descripcionErrorRegistroField As String

    '''<remarks/>
    Public Property EstadoRegistro() As EstadoRegistroSIIType
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroSIIType)
        Me.estadoRegistroField = Value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
      Get
        Return Me.codigoErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorRegistroField = Value
      End Set
    End Property

    '''<remarks/>
    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = Value
      End Set
    End Property
  End Class

End Namespace
