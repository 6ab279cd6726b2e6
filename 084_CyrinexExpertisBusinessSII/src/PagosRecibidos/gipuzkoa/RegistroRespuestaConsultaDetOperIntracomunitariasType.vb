' Defines RegistroRespuestaConsultaDetOperIntracomunitariasType and the two classes beneath it.
' The record holds an IDFacturaComunitariaType identifier, a RespuestaDetOperIntracomunitariaType
' that pairs a counterpart with an OperacionIntracomunitariaType, a DatosPresentacion2Type and an
' EstadoFactura2Type. The record and RespuestaDetOperIntracomunitariaType share one XML namespace
' while OperacionIntracomunitariaType uses another, so the DetOperIntracomunitarias element is
' qualified differently from its children. OperacionIntracomunitariaType has the file's only
' Specified flag, which XmlSerializer reads to decide whether RegPrevioGGEEoREDEMEoCompetencia is
' written at all.
Option Compare Text
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace PagosRecibidos.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RespuestaDetOperIntracomunitariaType

    ''' <summary>
    ''' Contraparte and DetOperIntracomunitarias are independent: nothing here requires both to be
    ''' set, and either one left as Nothing is simply omitted.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    Private detOperIntracomunitariasField As OperacionIntracomunitariaType

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
        Get
            Return Me.detOperIntracomunitariasField
        End Get
        Set(ByVal value As OperacionIntracomunitariaType)
            Me.detOperIntracomunitariasField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Public Class OperacionIntracomunitariaType

    ''' <summary>
    ''' TipoOperacion, ClaveDeclarado and EstadoMiembro have no matching Specified flag, so no
    ''' Specified switch decides whether they are written.
    ''' </summary>
    Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

    Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

    Private estadoMiembroField As CountryMiembroType

    ''' <summary>
    ''' This member and the five that follow take whatever text is assigned; the setters enforce no
    ''' length or format.
    ''' </summary>
    Private plazoOperacionField As String

    Private descripcionBienesField As String

    Private direccionOperadorField As String

    Private facturasODocumentacionField As String

    Private refExternaField As String

    Private numRegistroAcuerdoFacturacionField As String

    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

    ''' <summary>
    ''' Backing flag for RegPrevioGGEEoREDEMEoCompetenciaSpecified. A Boolean field starts False, so
    ''' a new object writes no RegPrevioGGEEoREDEMEoCompetencia element until the flag is set.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

    '''<remarks/>
    Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
        Get
            Return Me.tipoOperacionField
        End Get
        Set(ByVal value As OperacionIntracomunitariaTypeTipoOperacion)
            Me.tipoOperacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
        Get
            Return Me.claveDeclaradoField
        End Get
        Set(ByVal value As OperacionIntracomunitariaTypeClaveDeclarado)
            Me.claveDeclaradoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoMiembro() As CountryMiembroType
        Get
            Return Me.estadoMiembroField
        End Get
        Set(ByVal value As CountryMiembroType)
            Me.estadoMiembroField = value
        End Set
    End Property

    '''<remarks/>
    Public Property PlazoOperacion() As String
        Get
            Return Me.plazoOperacionField
        End Get
        Set(ByVal value As String)
            Me.plazoOperacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DescripcionBienes() As String
        Get
            Return Me.descripcionBienesField
        End Get
        Set(ByVal value As String)
            Me.descripcionBienesField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DireccionOperador() As String
        Get
            Return Me.direccionOperadorField
        End Get
        Set(ByVal value As String)
            Me.direccionOperadorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FacturasODocumentacion() As String
        Get
            Return Me.facturasODocumentacionField
        End Get
        Set(ByVal value As String)
            Me.facturasODocumentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set(ByVal value As String)
            Me.refExternaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumRegistroAcuerdoFacturacion() As String
        Get
            Return Me.numRegistroAcuerdoFacturacionField
        End Get
        Set(ByVal value As String)
            Me.numRegistroAcuerdoFacturacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.entidadSucedidaField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
            Me.entidadSucedidaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
        Get
            Return Me.regPrevioGGEEoREDEMEoCompetenciaField
        End Get
        Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
            ' Assigning a value here does not raise the flag.
            ' RegPrevioGGEEoREDEMEoCompetenciaSpecified must also be set to True, or the value is
            ' dropped when the object is serialized.
            Me.regPrevioGGEEoREDEMEoCompetenciaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
        Get
            ' XmlIgnore keeps the flag itself out of the XML. XmlSerializer pairs it with
            ' RegPrevioGGEEoREDEMEoCompetencia by name and sets it to True on reading when that
            ' element is present, so after deserialization it shows whether the value came from
            ' the input or is only a default.
            Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

    ''' <summary>
    ''' Same four-member layout as RegistroRespuestaConsultaBienesType, except that the second
    ''' member holds RespuestaDetOperIntracomunitariaType. Both records use IDFacturaComunitariaType
    ''' and EstadoFactura2Type.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType

    Private datosPresentacionField As DatosPresentacion2Type

    Private estadoFacturaField As EstadoFactura2Type

    '''<remarks/>
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
        Get
            Return Me.datosDetOperIntracomunitariasField
        End Get
        Set(ByVal value As RespuestaDetOperIntracomunitariaType)
            Me.datosDetOperIntracomunitariasField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
            Me.datosPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoFactura() As EstadoFactura2Type
        Get
            Return Me.estadoFacturaField
        End Get
        Set(ByVal value As EstadoFactura2Type)
            Me.estadoFacturaField = value
        End Set
    End Property
End Class
End Namespace
