' Represents one result line in the RespuestaSuministro.xsd namespace that identifies its record
' by a PeriodoLiquidacion year and period plus a counterparty, not by an invoice key.
' RespuestaMetalicoType holds the status fields and a RespuestaMetalicoTypePeriodoLiquidacion
' object. Its shape matches RespuestaAgenciasViajesType field for field, but it is a separate
' class with no shared base, so one cannot stand in for the other. Each property only stores and
' returns its field, leaving Nothing wherever the XML or the caller supplies no value.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaMetalicoType

    Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion

    ''' <summary>
    ''' Counterparty for the line, held as a PersonaFisicaJuridicaType reference and omitted from
    ''' output when it is Nothing.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    Private estadoRegistroField As EstadoRegistroType

    ''' <summary>
    ''' Numeric in the schema (xsd:integer) but kept as a String, so the error code is never parsed
    ''' here.
    ''' </summary>
    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Private cSVField As String

    ''' <summary>
    ''' Optional duplicate-record details with their own state, code and description; Nothing unless
    ''' that element was present.
    ''' </summary>
    Private registroDuplicadoField As RegistroDuplicadoType

    '''<remarks/>
    Public Property PeriodoLiquidacion() As RespuestaMetalicoTypePeriodoLiquidacion
      Get
        Return Me.periodoLiquidacionField
      End Get
      Set(ByVal value As RespuestaMetalicoTypePeriodoLiquidacion)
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
  Public Class RespuestaMetalicoTypePeriodoLiquidacion

    ''' <summary>
    ''' Belongs to the anonymous inline type of the PeriodoLiquidacion element; the year is a
    ''' string, so the exact XML text round-trips unchanged.
    ''' </summary>
    Private ejercicioField As String

    ''' <summary>
    ''' The period is stored as a TipoPeriodoType value, the same field type the other period
    ''' classes in this document use.
    ''' </summary>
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
