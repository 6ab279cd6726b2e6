' Describes one result line of a reply in the RespuestaSuministro.xsd namespace, in a form
' XmlSerializer can read and write. RespuestaAgenciasViajesType holds the line's status fields. It
' points to a RespuestaAgenciasViajesTypePeriodoLiquidacion object for the year and period, so
' deserializing builds a small object graph: the outer line, the nested period, the counterparty
' and an optional RegistroDuplicadoType. Each property only reads or replaces its private field,
' with no checks, so a new instance has every reference at Nothing until the serializer or a
' caller fills it. Option Compare Text would make string = and Like case-insensitive, but nothing
' here compares strings.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaAgenciasViajesType

    ''' <summary>
    ''' When this is Nothing, no PeriodoLiquidacion element is written on serialization; otherwise
    ''' the nested object is written in place.
    ''' </summary>
    Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion

    Private contraparteField As PersonaFisicaJuridicaType

    Private estadoRegistroField As EstadoRegistroType

    ''' <summary>
    ''' Held as text even though the XML element is typed xsd:integer, so the code passes through
    ''' without being parsed into a number in this class.
    ''' </summary>
    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Private cSVField As String

    ''' <summary>
    ''' Stays Nothing unless the reply carries a RegistroDuplicado element; that element has its own
    ''' state, code and description, apart from the ones above.
    ''' </summary>
    Private registroDuplicadoField As RegistroDuplicadoType

    '''<remarks/>
    Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesTypePeriodoLiquidacion
      Get
        Return Me.periodoLiquidacionField
      End Get
      Set(ByVal value As RespuestaAgenciasViajesTypePeriodoLiquidacion)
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
  Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion

    ''' <summary>
    ''' The class maps to the inline anonymous type of the PeriodoLiquidacion element, not to a
    ''' named schema type; the year stays a string, so its text is kept exactly as read.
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

End Namespace
