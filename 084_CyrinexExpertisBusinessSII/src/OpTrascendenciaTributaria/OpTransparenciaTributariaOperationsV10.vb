Namespace OpTrascendenciaTributaria

#Region " Classes "

    ''' <summary>
    ''' Operación del servicio Web que se emplea para enviar al servicio Web de la Agencia Tributaria los
    ''' cobros en metálico.
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd"),  _
      System.Diagnostics.DebuggerStepThrough()>  _
    Public Class SuministroLRCobrosMetalico : Inherits SuministroInformacion
        ''' <summary>
        ''' Request body for cash collections. AnonymousType means the schema defines this type
        ''' inline, so it has no XML type name of its own and only appears as its element.
        ''' </summary>
        Private registroLRCobrosMetalicoField() As LRCobrosMetalicoType

        ''' <summary>
        '''Registro LR recibido
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRCobrosMetalico")> _
        Public Property RegistroLRCobrosMetalico() As LRCobrosMetalicoType()
            Get
                ' The class is marked DebuggerStepThrough, so the debugger steps over these
                ' accessors when stepping through code.
                Return Me.registroLRCobrosMetalicoField
            End Get
            Set(value As LRCobrosMetalicoType())
                ' Each array item is written as its own RegistroLRCobrosMetalico element, with no
                ' wrapper element around them. Nothing or an empty array writes no records at all.
                Me.registroLRCobrosMetalicoField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Tipo usado para informar de cobros en metálico
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.Diagnostics.DebuggerStepThrough(),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd"),  _
      System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LRCobrosMetalicoType : Inherits RegistroSii
        ''' <summary>
        ''' Relies on the implicit public parameterless constructor that XmlSerializer needs. Adding
        ''' a constructor with parameters removes that implicit one unless a parameterless one is
        ''' also declared.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        ''' <summary>
        ''' The amount is carried as text and written exactly as set. Number formatting and the
        ''' decimal separator are the caller's job, and nothing here checks them.
        ''' </summary>
        Private importeTotalField As String
        ''' <summary>
        ''' Uses the NIF-only identity type, so a successor entity cannot be given an IDOtro.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        ''' <summary>
        ''' No element Order is set, so keep the properties in the schema's sequence when adding or
        ''' moving one. Reordering them can change the order of elements in the XML.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
            End Set
        End Property
        ''' <summary>
        '''Datos de persona física o jurídica
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Permite identificar a personas físicas o jurídicas. 
    ''' </summary> 
    <System.SerializableAttribute(),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
      System.Diagnostics.DebuggerStepThrough(),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PersonaFisicaJuridicaType
        ''' <summary>
        ''' Child elements of this type use the SuministroInformacion.xsd namespace, while the
        ''' records that contain it use RespuestaConsultaLR.xsd. XmlSerializer compares namespace
        ''' URIs as exact strings, so an element in any other namespace is not bound and the
        ''' property stays Nothing.
        ''' </summary>
        Private nombreRazonField As String
        Private nIFRepresentanteField As String
        ''' <summary>
        ''' Holds either a String, written as an NIF element, or an IDOtroType, written as an IDOtro
        ''' element. XmlSerializer picks the element name from the runtime type of the value. Any
        ''' other type makes serialization fail with InvalidOperationException, and Nothing writes
        ''' neither element. When a message is read, whichever of the two elements is present
        ''' decides the type stored here, so test the type before casting.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor to build this type when reading a
        ''' response. Keep this one if another constructor is added.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        '''Razón social o Apellidos y nombre
        ''' </summary>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(value As String)
                Me.nombreRazonField = value
            End Set
        End Property
        ''' <summary>
        '''NIF del representante legal
        ''' </summary>
        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set(value As String)
                Me.nIFRepresentanteField = value
            End Set
        End Property
        ''' <summary>
        '''Bloque de identificación fiscal
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Permite identificar fiscalmente a los obligados tributarios en caso de no disponer de NIF 
    ''' </summary> 
    <System.SerializableAttribute(),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.Diagnostics.DebuggerStepThrough()>  _
    Public Class IDOtroType
        Private codigoPaisField As CountryType2
        ''' <summary>
        ''' Backing flag for the XmlSerializer "Specified" convention. While it is False, CodigoPais
        ''' is left out of the XML even if a value was set. When a message is read, the flag becomes
        ''' True only if the element was present. It starts False, so setting CodigoPais alone is
        ''' not enough to send it.
        ''' </summary>
        Private codigoPaisFieldSpecified As Boolean
        Private iDTypeField As PersonaFisicaJuridicaIDTypeType
        ''' <summary>
        ''' Text identifier written as given; nothing here checks it against IDType or CodigoPais.
        ''' </summary>
        Private idField As String
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''Código ISO 3166-1 alpha-2.
        ''' </summary>
        Public Property CodigoPais() As CountryType2
            Get
                Return Me.codigoPaisField
            End Get
            Set(value As CountryType2)
                Me.codigoPaisField = value
            End Set
        End Property
        ''' <summary>
        '''Indica si hay valor en el campo CodigoPaisSpecified
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CodigoPaisSpecified() As Boolean
            Get
                Return Me.codigoPaisFieldSpecified
            End Get
            Set(value As Boolean)
                Me.codigoPaisFieldSpecified = value
            End Set
        End Property
        ''' <summary>
        '''Tipo de identificación fiscal
        ''' </summary>
        Public Property IDType() As PersonaFisicaJuridicaIDTypeType
            Get
                Return Me.iDTypeField
            End Get
            Set(value As PersonaFisicaJuridicaIDTypeType)
                Me.iDTypeField = value
            End Set
        End Property
        ''' <summary>
        '''Identificación fiscal
        ''' </summary>
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set(value As String)
                Me.idField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo usado para descargar los pagos y cobros en metalico que se han registrado en el suministro inmediato
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
      System.Diagnostics.DebuggerStepThrough()>  _
    Public Class RegistroRespuestaConsultaPagosType
        ''' <summary>
        ''' DatosPagoCobroType is also used by RegistroRespuestaConsultaCobrosType, so a change to
        ''' it affects both payment and collection results.
        ''' </summary>
        Private datosPagoField As DatosPagoCobroType
        Private datosPresentacionField As DatosPresentacion2Type
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''Datos de pago
        ''' </summary>
        Public Property DatosPago() As DatosPagoCobroType
            Get
                Return Me.datosPagoField
            End Get
            Set(value As DatosPagoCobroType)
                Me.datosPagoField = value
            End Set
        End Property
        ''' <summary>
        '''Datos de presentacion del registro que se descarga
        ''' </summary>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Datos de pago/cobro
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.Diagnostics.DebuggerStepThrough()>  _
    Public Class DatosPagoCobroType
        ''' <summary>
        ''' Date and amount are plain strings that the serializer writes verbatim. Nothing in this
        ''' class checks their format or range.
        ''' </summary>
        Private fechaField As String
        Private importeField As String
        Private medioField As MedioPagoType
        Private cuenta_O_MedioField As String
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''Fecha del pago
        ''' </summary>
        Public Property Fecha() As String
            Get
                Return Me.fechaField
            End Get
            Set(value As String)
                Me.fechaField = value
            End Set
        End Property
        ''' <summary>
        '''Importe del pago
        ''' </summary>
        Public Property Importe() As String
            Get
                Return Me.importeField
            End Get
            Set(value As String)
                Me.importeField = value
            End Set
        End Property
        ''' <summary>
        '''Medio de pago
        ''' </summary>
        Public Property Medio() As MedioPagoType
            Get
                Return Me.medioField
            End Get
            Set(value As MedioPagoType)
                Me.medioField = value
            End Set
        End Property
        ''' <summary>
        '''Cuenta o medio en formato texto
        ''' </summary>
        Public Property Cuenta_O_Medio() As String
            Get
                Return Me.cuenta_O_MedioField
            End Get
            Set(value As String)
                Me.cuenta_O_MedioField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo de datos de presentación y su estado para facturas expedidas
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.Diagnostics.DebuggerStepThrough(),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Class DatosPresentacion2Type
        ''' <summary>
        ''' Shared by every query-result record in this file. A change here affects the presentation
        ''' data of payments, collections, properties, insurance, travel agencies, cash collections
        ''' and intra-community records alike.
        ''' </summary>
        Private nIFPresentadorField As String
        Private timestampPresentacionField As String
        Private cSVField As String

        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''NIF del presentador del mensaje (de quien firma electrónicamente o realiza la autenticación en el WS).
        ''' </summary>
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set(value As String)
                Me.nIFPresentadorField = value
            End Set
        End Property
        ''' <summary>
        '''Fecha y hora de recepción del mensaje. Formato XSD: AAAA-MM-DDThh:mm:ss
        ''' </summary>
        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set(value As String)
                Me.timestampPresentacionField = value
            End Set
        End Property
        ''' <summary>
        ''' Código Segudo de Verificación. Dato devuelto en la respuesta del WS (no requerido en el envío)
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo que define los elementos del registro de consulta de inmueble
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.Diagnostics.DebuggerStepThrough()>  _
    Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
        Private datosInmueblesAdicionalesField As DatosInmuebleType
        Private datosPresentacionField As DatosPresentacion2Type

        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''Bloque con los datos del inmueble
        ''' </summary>
        Public Property DatosInmueblesAdicionales() As DatosInmuebleType
            Get
                Return Me.datosInmueblesAdicionalesField
            End Get
            Set(value As DatosInmuebleType)
                Me.datosInmueblesAdicionalesField = value
            End Set
        End Property
        ''' <summary>
        '''Datos de presentación del registro
        ''' </summary>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Datos del inmueble
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
      System.Diagnostics.DebuggerStepThrough()>  _
    Public Class DatosInmuebleType
        Private situacionInmuebleField As SituacionInmuebleType
        Private referenciaCatastralField As String
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''Situación del inmueble
        ''' </summary>
        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set(value As SituacionInmuebleType)
                Me.situacionInmuebleField = value
            End Set
        End Property
        ''' <summary>
        '''Referencia catastral del inmueble
        ''' </summary>
        Public Property ReferenciaCatastral() As String
            Get
                Return Me.referenciaCatastralField
            End Get
            Set(value As String)
                Me.referenciaCatastralField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo usado para descargar los cobros que se han registrado en el suministro inmediato
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.Diagnostics.DebuggerStepThrough()>  _
    Public Class RegistroRespuestaConsultaCobrosType
        ''' <summary>
        ''' Same shape as the payment result; only the element name DatosCobro differs.
        ''' </summary>
        Private datosCobroField As DatosPagoCobroType
        Private datosPresentacionField As DatosPresentacion2Type
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''Datos de cobro
        ''' </summary>
        Public Property DatosCobro() As DatosPagoCobroType
            Get
                Return Me.datosCobroField
            End Get
            Set(value As DatosPagoCobroType)
                Me.datosCobroField = value
            End Set
        End Property
        ''' <summary>
        '''Datos de presentacion del registro que se descarga
        ''' </summary>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo usado para responder los datos de una Operación de Seguros.
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class RespuestaOperacionesSegurosType1
        ''' <summary>
        ''' The XmlType attribute fixes the schema type name as RespuestaOperacionesSegurosType, so
        ''' the class name can change without changing the XML. Unlike RespuestaCobrosMetalicoType,
        ''' it adds ClaveOperacion between Contraparte and ImporteTotal.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Text amount, written verbatim; no number formatting or validation happens in this class.
        ''' </summary>
        Private importeTotalField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Permite identificar a personas físicas o jurídicas del ámbito fiscal español
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.Diagnostics.DebuggerStepThrough(),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Class PersonaFisicaJuridicaUnicaESType
        ''' <summary>
        ''' Unlike PersonaFisicaJuridicaType, this type has a plain NIF element and no IDOtro
        ''' choice, so it cannot carry a foreign identifier.
        ''' </summary>
        Private nombreRazonField As String
        Private nIFField As String
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''Razón social o Apellidos y nombre
        ''' </summary>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(value As String)
                Me.nombreRazonField = value
            End Set
        End Property
        ''' <summary>
        '''NIF 
        ''' </summary>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo usado para descargar las operaciones de seguros emitidos que se han registrado en el suministro inmediato
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.Diagnostics.DebuggerStepThrough(),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
      System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistroRespuestaConsultaOperacionesSegurosType
        ''' <summary>
        ''' Unlike the payment and collection results, this record also carries a state block,
        ''' EstadoOperacionesSeguros, of the shared EstadoFactura2Type.
        ''' </summary>
        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1
        Private datosPresentacionField As DatosPresentacion2Type
        Private estadoOperacionesSegurosField As EstadoFactura2Type
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''Datos de la Operación de Seguro
        ''' </summary>
        Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
            Get
                Return Me.datosOperacionesSegurosField
            End Get
            Set(value As RespuestaOperacionesSegurosType1)
                Me.datosOperacionesSegurosField = value
            End Set
        End Property
        ''' <summary>
        '''Datos de presentacion del registro que se descarga
        ''' </summary>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
        ''' <summary>
        ''' Estado del registro 
        ''' </summary>
        Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
            Get
                Return Me.estadoOperacionesSegurosField
            End Get
            Set(value As EstadoFactura2Type)
                Me.estadoOperacionesSegurosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo usado para devolver el estado de la factura
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
      System.Diagnostics.DebuggerStepThrough()>  _
    Public Class EstadoFactura2Type
        ''' <summary>
        ''' Shared as the state block of insurance, travel-agency, cash-collection and
        ''' intra-community results. Properties left as Nothing are simply absent from the XML.
        ''' </summary>
        Private timestampUltimaModificacionField As String
        Private estadoRegistroField As EstadoRegistroSIIType1
        ''' <summary>
        ''' Declared as xsd:integer in the schema but kept as a String, so error codes travel as
        ''' text with no numeric range limit. The DataType setting only tells the serializer the XML
        ''' type; callers still get and set text, not a number.
        ''' </summary>
        Private codigoErrorRegistroField As String
        Private descripcionErrorRegistroField As String
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''Marca de tiempo de última modificación del estado (AAAA-MM-DDThh:mm:ss)
        ''' </summary>
        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set(value As String)
                Me.timestampUltimaModificacionField = value
            End Set
        End Property
        ''' <summary>
        '''Estado del registro 
        ''' </summary>
        Public Property EstadoRegistro() As EstadoRegistroSIIType1
            Get
                Return Me.estadoRegistroField
            End Get
            Set(value As EstadoRegistroSIIType1)
                Me.estadoRegistroField = value
            End Set
        End Property
        ''' <summary>
        '''Código del error que corresponda al defecto encontrado
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        ''' <summary>
        '''Descripcion del error que corresponda al defecto encontrado
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo usado para descargar los registros de agencias de viajes registrados en el suministro inmediato
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.Diagnostics.DebuggerStepThrough()>  _
    Public Class RegistroRespuestaConsultaAgenciasViajesType
        ''' <summary>
        ''' Travel-agency records reuse RespuestaCobrosMetalicoType for their data. Any change to
        ''' that class also changes how these records are read.
        ''' </summary>
        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType
        Private datosPresentacionField As DatosPresentacion2Type
        Private estadoAgenciasViajesField As EstadoFactura2Type
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''Datos de la agencia de viajes
        ''' </summary>
        Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosAgenciasViajesField
            End Get
            Set(value As RespuestaCobrosMetalicoType)
                Me.datosAgenciasViajesField = value
            End Set
        End Property
        ''' <summary>
        '''Datos de presentacion del registro que se descarga
        ''' </summary>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
        ''' <summary>
        ''' Estado del registro 
        ''' </summary>
        Public Property EstadoAgenciasViajes() As EstadoFactura2Type
            Get
                Return Me.estadoAgenciasViajesField
            End Get
            Set(value As EstadoFactura2Type)
                Me.estadoAgenciasViajesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo Cobro en Metálico 
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.Diagnostics.DebuggerStepThrough()>  _
    Public Class RespuestaCobrosMetalicoType
        ''' <summary>
        ''' Shared by cash-collection and travel-agency query results, so changes must suit both
        ''' record kinds.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Text amount, read and written as the exact characters in the message.
        ''' </summary>
        Private importeTotalField As String
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Contraparte may identify the party either by NIF or by IDOtro through
        ''' PersonaFisicaJuridicaType.Item. A value left as Nothing is omitted from the XML rather
        ''' than written empty.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
            End Set
        End Property
        ''' <summary>
        '''Datos de persona física o jurídica
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo que define los elementos del registro de consulta de un Cobro en Metálico
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.Diagnostics.DebuggerStepThrough(),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
      System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistroRespuestaConsultaCobrosMetalicoType
        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType
        Private datosPresentacionField As DatosPresentacion2Type
        Private estadoCobroMetalicoField As EstadoFactura2Type
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''Datos del cobro en metalico
        ''' </summary>
        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosCobroMetalicoField
            End Get
            Set(value As RespuestaCobrosMetalicoType)
                Me.datosCobroMetalicoField = value
            End Set
        End Property
        ''' <summary>
        '''Datos de presentacion del registro que se descarga
        ''' </summary>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
        ''' <summary>
        ''' Estado del registro 
        ''' </summary>
        Public Property EstadoCobroMetalico() As EstadoFactura2Type
            Get
                Return Me.estadoCobroMetalicoField
            End Get
            Set(value As EstadoFactura2Type)
                Me.estadoCobroMetalicoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo usado para devolver los datos de una factura intracomunitaria consultada
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
      System.Diagnostics.DebuggerStepThrough()>  _
    Public Class RespuestaDetOperIntracomunitariaType
        ''' <summary>
        ''' Contraparte accepts an NIF or an IDOtro, while EntidadSucedida inside
        ''' DetOperIntracomunitarias accepts only an NIF.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        Private detOperIntracomunitariasField As OperacionIntracomunitariaType
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''Datos identificativos del operador intracomunitario con el que se realiza la operación.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
        ''' <summary>
        '''Datos específicos de la operación intracomunitaria
        ''' </summary>
        Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
            Get
                Return Me.detOperIntracomunitariasField
            End Get
            Set(value As OperacionIntracomunitariaType)
                Me.detOperIntracomunitariasField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo que define datos particulares de la factura intracomunitaria en el SII.
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.Diagnostics.DebuggerStepThrough(),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Class OperacionIntracomunitariaType
        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion
        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado
        Private estadoMiembroField As CountryMiembroType
        ''' <summary>
        ''' Period text in the shape described for ClaveDeclarado: a four-digit year, a slash, then
        ''' up to six alphanumeric characters for the quarter or month. It is stored and written as
        ''' given, and nothing here checks that shape.
        ''' </summary>
        Private plazoOperacionField As String
        Private descripcionBienesField As String
        Private direccionOperadorField As String
        Private facturasODocumentacionField As String
        Private refExternaField As String
        Private numRegistroAcuerdoFacturacionField As String
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''Tipo de operación intracomunitaria (I: Entrega Intracomunitaria o S: Exportaciones y otras operaciones no sujetas)
        ''' </summary>
        Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
            Get
                Return Me.tipoOperacionField
            End Get
            Set(value As OperacionIntracomunitariaTypeTipoOperacion)
                Me.tipoOperacionField = value
            End Set
        End Property
        ''' <summary>
        '''Código del tipo de operación intracomunitaria que se declara:
        '''A: Adquisiciones intracomunitarias de bienes y servicios, incluidos los servicios a los que se
        '''refiere el art. 70.dos,1º de la LIVA distintos de los que puedan adquirir conforme a las
        '''letras B) o E)
        '''B: Adquisiciones intracomunitarias de bienes que se realizan en virtud de los supuestos
        '''recogidos en la DA 3ª, apartado Seis de la LIVA.
        '''C: Adquisiciones intracomunitarias de bienes que se realizan en virtud de los supuestos
        '''recogidos en la DA 3ª, apartado Siete de la LIVA
        '''D: Adquisiciones intracomunitarias de bienes que se realizan en virtud de los supuestos
        '''recogidos en el artículo 25 de la LIVA.
        '''E: Adquisiciones intracomunitarias de bienes que correspondan con la categoría de entrega
        '''de bienes que, de resultar aplicables, determinarían las siguientes categorías específicas de
        '''entrega:
        '''- E1: Ventas a Distancia
        '''- E2: Entregas en el marco del procedimiento especial de las agencias de viaje
        '''- E3: Entregas de oro de inversión que gocen de exención
        '''- E4: Entregas de bienes usados, de objetos de arte, de antigüedades y de objetos de
        '''colección acogidas al régimen especial de bienes usados, objetos de arte, antigüedades y objetos de colección
        '''- E5: Entregas sucesivas en el marco de la expedición o transporte de los bienes con destino al Sujeto pasivo que efectúa la adquisición intracomunitaria
        '''Generalmente será un tercer país, pero podría ser otro estado miembro (utilizar la clave A
        '''para las adquisiciones intracomunitarias, en caso de entregas de bienes directas).
        '''- E6: Entregas de bienes en el marco de un transporte realizado desde un estado miembro distinto de España por cuenta del vendedor con destino al comprador
        '''identificado en España pero que no tiene la consideración de empresario o
        '''profesional o, que no actúa en calidad de tal.
        '''Cuando existan varias adquisiciones intracomunitarias de las recogidas en E1, E2, E3, E4, E5
        '''o E6 de bienes en el momento en el que se produzca una circunstancia de las establecidas
        '''en el artículo 13 e) del RIVA, se deberán agrupar en un mismo registro en el SII (adquisición
        '''intracomunitaria de bienes realizada en España). Se deberá indicar el plazo en el que
        '''no se han regularizado dichas adquisiciones (período de las cuatro cifras AAAA seguido del
        '''carácter barra “/” seguido del hasta seis caracteres alfanuméricos para indicar el trimestre o
        '''mes).
        '''S: Exportaciones o entregas de bienes u otras operaciones que no generan la obligación de
        '''emitir factura vía art. 3 del RFacturación y en el que el devengo del IVA se entienda
        '''producido en una fecha no coincidente con el de fecha del Documento.
        '''Los envíos de bienes en la modalidad IOSS se deberán incluir dentro del “registro global”
        '''(“S”).
        '''Se deberá indicar el plazo en el que no se han regularizado dichas entregas de bienes
        '''(período de las cuatro cifras AAAA seguido del carácter barra “/” seguido del hasta seis
        '''caracteres alfanuméricos para indicar el trimestre o mes).
        '''Entregas de servicios referentes a agentes de mediación gestionados mediante encargo bajo la
        '''modalidad MOSS (modalidad de Ventanilla Única no comunitaria) en las que se declaran las
        '''operaciones pendientes de regularizar (período de las cuatro cifras AAAA seguido del
        '''carácter barra “/” seguido del hasta seis caracteres alfanuméricos para indicar el trimestre o
        '''mes).
        '''Cuando existan varias prestaciones de servicios de mediación de las recogidas en el párrafo
        '''anterior de varios clientes en un mismo plazo que no se han regularizado, se agruparán en
        '''un mismo registro en el que figurará como Contraparte un cliente afecto a la actividad de
        '''mediación asociado a dicho plazo.
        ''' </summary>
        Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
            Get
                Return Me.claveDeclaradoField
            End Get
            Set(value As OperacionIntracomunitariaTypeClaveDeclarado)
                Me.claveDeclaradoField = value
            End Set
        End Property
        ''' <summary>
        '''Estado Miembro del enviador, intermediario, destinatario, proveedor o cliente.
        ''' </summary>
        Public Property EstadoMiembro() As CountryMiembroType
            Get
                Return Me.estadoMiembroField
            End Get
            Set(value As CountryMiembroType)
                Me.estadoMiembroField = value
            End Set
        End Property
        ''' <summary>
        '''Período en que se integran las operaciones registradas.
        ''' </summary>
        Public Property PlazoOperacion() As String
            Get
                Return Me.plazoOperacionField
            End Get
            Set(value As String)
                Me.plazoOperacionField = value
            End Set
        End Property
        ''' <summary>
        '''Descripción de los bienes (corresponde con el campo 2.2 de la declaración Intrastat)
        ''' </summary>
        Public Property DescripcionBienes() As String
            Get
                Return Me.descripcionBienesField
            End Get
            Set(value As String)
                Me.descripcionBienesField = value
            End Set
        End Property
        ''' <summary>
        '''Según BOE-B-1984-522 (capitulo 6)-declaración estadística de operaciones intracomunitarias
        ''' </summary>
        Public Property DireccionOperador() As String
            Get
                Return Me.direccionOperadorField
            End Get
            Set(value As String)
                Me.direccionOperadorField = value
            End Set
        End Property
        ''' <summary>
        '''Número de facturas o documentación
        ''' </summary>
        Public Property FacturasODocumentacion() As String
            Get
                Return Me.facturasODocumentacionField
            End Get
            Set(value As String)
                Me.facturasODocumentacionField = value
            End Set
        End Property
        ''' <summary>
        '''Referencia externa de la operación
        ''' </summary>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property
        ''' <summary>
        '''Número de registro de acuerdo de facturación propio
        ''' </summary>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(value As String)
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property
        ''' <summary>
        '''Datos de persona física o jurídica
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
        ''' <summary>
        ''' Written only when RegPrevioGGEEoREDEMEoCompetenciaSpecified is True. Reading a message
        ''' without this element leaves the field at its default and the flag False.
        ''' </summary>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps this flag itself out of the XML. The serializer only reads it to decide
        ''' whether RegPrevioGGEEoREDEMEoCompetencia is written. It starts False, so the value above
        ''' is dropped unless this flag is also set to True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo usado para descargar las facturas Intracomunitarias registradas en el Suministro Inmediato
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.Diagnostics.DebuggerStepThrough()>  _
    Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType
        ''' <summary>
        ''' Combines four blocks from two schemas. IDFactura and the state come from different
        ''' types, and each is omitted from the XML when left as Nothing.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType
        Private datosPresentacionField As DatosPresentacion2Type
        Private estadoFacturaField As EstadoFactura2Type
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''Identificador de la factura del operador comunitario
        ''' </summary>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property
        ''' <summary>
        '''Datos de la factura del operador intracomunitario
        ''' </summary>
        Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
            Get
                Return Me.datosDetOperIntracomunitariasField
            End Get
            Set(value As RespuestaDetOperIntracomunitariaType)
                Me.datosDetOperIntracomunitariasField = value
            End Set
        End Property
        ''' <summary>
        '''Datos de presentacion del registro que se descarga
        ''' </summary>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
        ''' <summary>
        '''Estado de la factura del operador intracomunitario
        ''' </summary>
        Public Property EstadoFactura() As EstadoFactura2Type
            Get
                Return Me.estadoFacturaField
            End Get
            Set(value As EstadoFactura2Type)
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo que define el identificador de una Factura emitida
    ''' por un Operador (Obligado Tributario) comunitario no nacional.
    ''' </summary> 
    <System.SerializableAttribute(),  _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.Diagnostics.DebuggerStepThrough()>  _
    Public Class IDFacturaComunitariaType
        ''' <summary>
        ''' No explicit constructor, so XmlSerializer uses the implicit public parameterless one.
        ''' Declaring a constructor with parameters would remove it and break reading responses.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
        Private numSerieFacturaEmisorField As String
        ''' <summary>
        ''' Date stored as text and written as given. The format in the summary is not enforced by
        ''' this class.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        ''' <summary>
        '''Identificación (incluyendo las IDOtro) del Operador (obligado tributario) comunitario no español.
        ''' </summary>
        Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(value As IDFacturaComunitariaTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        ''' <summary>
        '''Número de serie-factura del operador emisor de la factura emitida comunitario (NoHusoGT=4).
        ''' </summary>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        ''' <summary>
        '''Fecha de expedición de la factura del operador emisor de la factura emitida comunitario (NoHusoGT=4,5,6). Formato XSD: AAAA-MM-DD
        ''' </summary>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Identificación (incluyendo las IDOtro) del Operador (obligado tributario) comunitario no español.
    ''' </summary>
    <System.SerializableAttribute(),  _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
      System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
      System.ComponentModel.DesignerCategoryAttribute("code"),  _
      System.Diagnostics.DebuggerStepThrough()>  _
    Public Class IDFacturaComunitariaTypeIDEmisorFactura
        ''' <summary>
        ''' Inline (anonymous) schema type, so it only appears as the IDEmisorFactura element inside
        ''' IDFacturaComunitariaType.
        ''' </summary>
        Private nombreRazonField As String
        ''' <summary>
        ''' Same choice as the Item of PersonaFisicaJuridicaType. A String becomes NIF, an
        ''' IDOtroType becomes IDOtro, any other type fails at serialization, and Nothing leaves the
        ''' identifier out. After reading, check which of the two types arrived before casting.
        ''' </summary>
        Private itemField As Object
        ''' <summary>
        '''Apellidos y nombre / razón social
        ''' </summary>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(value As String)
                Me.nombreRazonField = value
            End Set
        End Property
        ''' <summary>
        '''Bloque de identificación fiscal
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
          System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

#End Region

End Namespace
