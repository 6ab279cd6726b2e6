' A query filter for received invoices, serialized in the ConsultaLR namespace after the members
' inherited from RegistroSii. It mirrors LRFiltroEmitidasType but has no Contraparte criterion and
' uses IDFacturaConsulta1Type for the invoice. FacturaModificada and EstadoCuadre are written only
' when their Specified flags are True. Its ClavePaginacion is an IDFacturaRecibidaNombreBCType,
' the same type LRBajaRecibidasType uses as IDFactura.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas

#Region " Recibidas "

  <SerializableAttribute(), _
   DebuggerStepThroughAttribute(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
  Public Class LRFiltroRecibidasType
    Inherits RegistroSii

    ''' <summary>
    ''' Uses IDFacturaConsulta1Type, whereas the issued-invoice filter uses IDFacturaConsulta2Type,
    ''' so identifiers are not assignable between the two filters.
    ''' </summary>
    Private iDFacturaField As IDFacturaConsulta1Type

    ''' <summary>
    ''' Shares RangoFechaPresentacionType with FechaCuadre; each is serialized as its own element.
    ''' </summary>
    Private fechaPresentacionField As RangoFechaPresentacionType

    Private fechaCuadreField As RangoFechaPresentacionType

    ''' <summary>
    ''' Written only when FacturaModificadaSpecified is True; the setter does not raise that flag.
    ''' </summary>
    Private facturaModificadaField As FacturaModificadaType

    ''' <summary>
    ''' Backing flag for FacturaModificadaSpecified. It is True after deserialization only if the
    ''' FacturaModificada element was read.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean

    ''' <summary>
    ''' Written only when EstadoCuadreSpecified is True; the setter does not raise that flag.
    ''' </summary>
    Private estadoCuadreField As EstadoCuadreType

    ''' <summary>
    ''' Backing flag for EstadoCuadreSpecified. It is True after deserialization only if the
    ''' EstadoCuadre element was read.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean

    ''' <summary>
    ''' Paging key sharing its type with LRBajaRecibidasType.IDFactura.
    ''' </summary>
    Private clavePaginacionField As IDFacturaRecibidaNombreBCType

    '''<summary>
    '''Obtiene o establece el valor IDFactura.
    '''</summary>
    Public Property IDFactura() As IDFacturaConsulta1Type
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaConsulta1Type)
        Me.iDFacturaField = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor FechaPresentacion.
    '''</summary>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
      Get
        Return Me.fechaPresentacionField
      End Get
      Set(ByVal value As RangoFechaPresentacionType)
        Me.fechaPresentacionField = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor FechaCuadre.
    '''</summary>
    Public Property FechaCuadre() As RangoFechaPresentacionType
      Get
        Return Me.fechaCuadreField
      End Get
      Set(ByVal value As RangoFechaPresentacionType)
        Me.fechaCuadreField = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor FacturaModificada.
    '''</summary>
    Public Property FacturaModificada() As FacturaModificadaType
      Get
        Return Me.facturaModificadaField
      End Get
      Set(ByVal value As FacturaModificadaType)
        Me.facturaModificadaField = value
      End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag out of the XML. The serializer finds it by the Specified suffix on
    ''' FacturaModificada, so renaming either property breaks the pairing.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    Public Property FacturaModificadaSpecified() As Boolean
      Get
        Return Me.facturaModificadaFieldSpecified
      End Get
      Set(ByVal value As Boolean)
        Me.facturaModificadaFieldSpecified = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor EstadoCuadre.
    '''</summary>
    Public Property EstadoCuadre() As EstadoCuadreType
      Get
        Return Me.estadoCuadreField
      End Get
      Set(ByVal value As EstadoCuadreType)
        Me.estadoCuadreField = value
      End Set
    End Property

    ''' <summary>
    ''' Paired by name with EstadoCuadre; False omits that element.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    Public Property EstadoCuadreSpecified() As Boolean
      Get
        Return Me.estadoCuadreFieldSpecified
      End Get
      Set(ByVal value As Boolean)
        Me.estadoCuadreFieldSpecified = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor ClavePaginacion.
    '''</summary>
    Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
      Get
        Return Me.clavePaginacionField
      End Get
      Set(ByVal value As IDFacturaRecibidaNombreBCType)
        Me.clavePaginacionField = value
      End Set
    End Property
  End Class

#End Region

End Namespace
